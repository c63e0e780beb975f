/*
 * Adds a second, Belviria-typed property object to the base load vehicle. The constructors,
 * setBaseProperties and the refresh fill it from the data layer or from a base object. The ID
 * constructor loads the Belviria object and then points base.Properties at it, so both views share
 * one object. setBaseProperties instead assigns the given base object and copies its values, which
 * leaves two separate objects. For that reason SetLoadID writes to both, while Save sends only the
 * Belviria object to the data layer.
 */
using System;
using Melsabex.RALDERIA.EltaVik.DA;

namespace Melsabex.RALDERIA.EltaVik.BO
{
    /// <summary>
    /// Load vehicle for Belviria loads, keeping a Belviria-typed property object alongside the base
    /// one.
    /// </summary>
    public class BelviriaLoadVehicle:LoadVehicle
    {
        #region Class Properties
        /// <summary>
        /// Hides the base Properties with the Belviria type. Whether this and base.Properties are
        /// one object depends on which setter or constructor ran last.
        /// </summary>
        new private Melsabex.RALDERIA.EltaVik.BusinessEntity.BelviriaLoadVehicle m_Properties;
        new public Melsabex.RALDERIA.EltaVik.BusinessEntity.BelviriaLoadVehicle Properties
        {
            get { return this.m_Properties; }
            // Setting through this property makes both references point at the same object, unlike
            // setBaseProperties below.
            set
            {
                this.m_Properties = value;
                base.Properties = m_Properties;
            }
        }
        #endregion
        #region Constructors
        /// <summary>
        /// The Belviria object starts empty and is not yet assigned to base.Properties. It stays
        /// separate until the Properties setter, the ID constructor or setBaseProperties runs.
        /// </summary>
        public BelviriaLoadVehicle(LoadVehicleType enumLoadVehicleType):base(enumLoadVehicleType)
        {
            m_Properties = new Melsabex.RALDERIA.EltaVik.BusinessEntity.BelviriaLoadVehicle();
        }

        public BelviriaLoadVehicle(int intLoadVehicleID,LoadVehicleType enumLoadVehicleType):this(enumLoadVehicleType)
        {
            Melsabex.RALDERIA.EltaVik.DA.LoadVehicle objLoadVehicleDA = new Melsabex.RALDERIA.EltaVik.DA.LoadVehicle();

            // Sets the ID first; the data layer then fills the object for that same ID.
            this.m_Properties.SetLoadVehicleID(intLoadVehicleID);
            objLoadVehicleDA.getObjectInfo(intLoadVehicleID, this.m_Properties);

            // Points base.Properties at the loaded Belviria object so both views share its values.
            base.Properties = m_Properties;
        }
        #endregion
        #region Public Functions
        /// <summary>
        /// After this call base.Properties is the given object and m_Properties holds a copy of its
        /// values, so later edits to one do not reach the other.
        /// </summary>
        public override void setBaseProperties(Melsabex.RALDERIA.EltaVik.BusinessEntity.LoadVehicle objLVBase)
        {
            base.Properties = objLVBase;
            this.m_Properties.createFromBase(objLVBase);

            // Only the ID is copied onto the Belviria object; the other fields come from
            // createFromBase above.
            if (objLVBase.LoadVehicleID != 0)
            {
                Melsabex.RALDERIA.EltaVik.DA.LoadVehicle objLVDA = new Melsabex.RALDERIA.EltaVik.DA.LoadVehicle();
                this.m_Properties.SetLoadVehicleID(objLVBase.LoadVehicleID);                
            }

        }
        /// <summary>
        /// Reloads only the Belviria object. base.Properties sees the new values only when it is
        /// the same object, as after the ID constructor or the Properties setter.
        /// </summary>
        public override void refreshLoadVehicleProperties()
        {
            Melsabex.RALDERIA.EltaVik.DA.LoadVehicle objLVDA = new Melsabex.RALDERIA.EltaVik.DA.LoadVehicle();

            // The ID is read from the Belviria object and written back to it before the reload by
            // that ID.
            m_Properties.SetLoadVehicleID(this.Properties.LoadVehicleID);
            objLVDA.getObjectInfo(this.Properties.LoadVehicleID, this.m_Properties);

        }
        public override void Arrive(DateTime dtActualArrival, EventLogItem objEventLogItem)
        {
                base.Arrive(dtActualArrival, objEventLogItem);
        }
        /// <summary>
        /// Sets AddToLoadValidated on the Belviria object before the base check runs, so the flag
        /// is already true when the base method is called.
        /// </summary>
        public override void validateAdditionToLoad(int intLoadID)
        {
            foreach (LoadVehicle objLV in this.findByVehicleID(this.innerVehicle.Properties.VehicleID))
            {
            }

            Properties.AddToLoadValidated = true;
            base.validateAdditionToLoad(intLoadID);

        }
        /// <summary>
        /// Writes the load ID to both property objects, because after setBaseProperties they can be
        /// separate instances.
        /// </summary>
        public override void SetLoadID(int intLoadID)
        {
            base.SetLoadID(intLoadID);
            this.m_Properties.SetLoadID(intLoadID);
        }
        public override void Save()
        {
            try
            {
                Melsabex.RALDERIA.EltaVik.DA.LoadVehicle objLoadVehicleDA = new Melsabex.RALDERIA.EltaVik.DA.LoadVehicle();
                //insert if new
                if (this.Properties.LoadVehicleID == 0)
                {
                    // Insert receives the Belviria object. The new ID reaches base.Properties only
                    // when the two share one object.
                    int intLoadVehicleID = objLoadVehicleDA.Insert(this.Properties);
                    // A returned ID of 0 or less leaves LoadVehicleID at 0, so the next Save
                    // attempts another insert.
                    if (intLoadVehicleID > 0)
                    {
                        //success
                        Properties.SetLoadVehicleID(intLoadVehicleID);
                    }
                }
                else
                    objLoadVehicleDA.Update(this.Properties);
            }
            catch (Exception)
            {
                throw;
            }
        }
        #endregion
    }
}

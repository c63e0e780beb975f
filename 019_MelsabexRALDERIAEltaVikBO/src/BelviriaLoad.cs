using System;
using System.Collections.Generic;
using Melsabex.RALDERIA.BO;
using Melsabex.RALDERIA.EltaVik.DA;
namespace Melsabex.RALDERIA.EltaVik.BO
{
    public class BelviriaLoad :Load
    {
        #region Class Properties
        /// <summary>
        /// Hides the base Properties with the Belviria entity type, so this class holds two
        /// references that must point at the same object.
        /// </summary>
        new private Melsabex.RALDERIA.EltaVik.BusinessEntity.BelviriaLoad m_Properties;
        new public Melsabex.RALDERIA.EltaVik.BusinessEntity.BelviriaLoad Properties
        {
            // Returns the Belviria-typed field and never reads base.Properties, so a direct
            // assignment to base.Properties is not seen here.
            get { return m_Properties; }
            set
            {
                m_Properties = value;
                // Keeps base.Properties on the same instance, so base Load methods and this class
                // read and write one set of values.
                base.Properties = m_Properties;
            }
        }
        #endregion
        #region Constructors
        public BelviriaLoad()
        {
            // Only this class's field is filled here; base.Properties keeps the separate object
            // created by the base constructor until the setter or setBaseProperties replaces it.
            m_Properties = new Melsabex.RALDERIA.EltaVik.BusinessEntity.BelviriaLoad();
        }
        public BelviriaLoad(int intLoadID)
            : this()
        {
            Melsabex.RALDERIA.EltaVik.DA.Load objLoadDA = new Melsabex.RALDERIA.EltaVik.DA.Load();
            // Fills only m_Properties, so base.Properties can differ from it after this
            // constructor.
            objLoadDA.getObjectInfo(intLoadID, m_Properties);
            this.populateLoadVehicleCollection();
        }
        #endregion
        #region Public Functions
        /// <summary>
        /// Rebuilds the collection from the database with BelviriaLoadVehicle items in place of the
        /// generic ones the base builds.
        /// </summary>
        protected override void populateLoadVehicleCollection()
        {
            // Both lists are cleared before the reload so rows already loaded are not listed
            // twice.
            this.List.Clear();
            base.List.Clear();
            System.Data.IDataReader objDataReader = new Melsabex.RALDERIA.EltaVik.DA.Load().getLoadVehicleList(Properties.LoadID);
            while (objDataReader.Read())
            {
                BelviriaLoadVehicle objLoadVehicle = new BelviriaLoadVehicle(Melsabex.Library.Extensions.ReplaceNull<int>(objDataReader, "fdLoadVehicleID"), LoadVehicleType.CLASSIC);
                // Contains also matches by LoadVehicleID, so a row returned twice by the reader is
                // added once.
                if (!Contains(objLoadVehicle))
                    this.List.Add(objLoadVehicle);
                if (!Contains(objLoadVehicle))
                    base.List.Add(objLoadVehicle);
            }
            // Disposed only after the loop, so an exception while reading leaves the reader open.
            objDataReader.Dispose();
        }
        /// <summary>
        /// Only an exact BelviriaLoadVehicle is accepted; subclasses fail the type check as well.
        /// </summary>
        public override int Add(LoadVehicle item)
        {
            //Make new object of the type of this collection for comparison in the next line
            BelviriaLoadVehicle compare = new BelviriaLoadVehicle(item.Type);

            //make sure item is novel type  
            Type compareType = (typeof(BelviriaLoadVehicle));
            // An exact type comparison, not "is", so a derived load vehicle type is refused.
            if (!item.GetType().Equals(compareType))
                throw new LoadVehicleAdditionValidationException(item.innerVehicle.Properties.VIN, 0, "May only add type BelviriaLoadVehicle to a Belviria Load.");

            //Validate LV addition to load
            if (item.Properties.AddToLoadValidated == false)
                item.validateAdditionToLoad(base.Properties.LoadID);

            //Add to Load if validated
            if (item.Properties.AddToLoadValidated == true)
                return base.Add(item);
            else
                throw new LoadVehicleAdditionValidationException(item.innerVehicle.Properties.VIN, 0, "Belviria LV could not be added to loadID: " + base.Properties.LoadID + " Did not pass Belviria specific validation");
        }
        /// <summary>
        /// Inserts when LoadID is 0, otherwise updates; it opens no transaction of its own, unlike
        /// the base Save.
        /// </summary>
        public override void Save()
        {
            Melsabex.RALDERIA.EltaVik.DA.Load objLoadDA = new Melsabex.RALDERIA.EltaVik.DA.Load();

            //insert if new
            if (Properties.LoadID == 0)
            {
                // The new key is written into both property objects, because base.Properties and
                // m_Properties can be separate instances.
                int intLoadID = objLoadDA.Insert(this.Properties);
                //success
                base.Properties.setLoadID(intLoadID);
                //Important do not remove, Because of 2 objects that are seperate instances of the same properties object we are only setting one
                this.m_Properties.setLoadID(intLoadID);
            }
            else
                objLoadDA.Update(this.Properties);

        }
        /// <summary>
        /// Casts every item to BelviriaLoadVehicle, so a list holding any other LoadVehicle type
        /// throws InvalidCastException here.
        /// </summary>
        public BelviriaLoadVehicle getByLoadVehicleID(int intLVID)
        {
            foreach (BelviriaLoadVehicle objBelviriaLVInner in this.List)
            {
                if (objBelviriaLVInner.Properties.LoadVehicleID.Equals(intLVID))
                    return objBelviriaLVInner;
            }
            return null;
        }
        /// <summary>
        /// A LoadID of 0 is a load not yet saved, so there are no vehicle rows to read and the
        /// collection is left as it is.
        /// </summary>
        public void setBaseProperties(Melsabex.RALDERIA.EltaVik.BusinessEntity.Load objLoadBaseProperties)
        {
            base.Properties = objLoadBaseProperties;
            // Copies the base values into the Belviria object instead of sharing it, so later
            // changes to one are not seen in the other.
            this.m_Properties.createFromBase(objLoadBaseProperties);

            if (objLoadBaseProperties.LoadID != 0)
            {
                this.populateLoadVehicleCollection();
            }
        }

        public override void refreshLoadProperties()
        {
            //wipe current values
            Melsabex.RALDERIA.EltaVik.DA.Load objLoadDA = new Melsabex.RALDERIA.EltaVik.DA.Load();
            // Reloads the Belviria fields first; the base refresh then reloads its own object and
            // rebuilds the vehicle list.
            objLoadDA.getObjectInfo(Properties.LoadID, m_Properties);
            base.refreshLoadProperties();
        }
        #endregion
    }
}

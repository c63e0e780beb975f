/*
 * Wraps a Vessel business entity held in m_objVessel and exposed as Properties, loading, saving
 * and deleting it through DA.Vessel. The constructors chain to the parameterless one so the entity
 * exists before a name or ID lookup fills it in place. Save chooses insert or update by whether
 * VesselID is zero, and SelectAll builds a VesselCollection by mapping each reader row into a
 * fresh entity.
 */
using System.Data;
using Melsabex.RALDERIA.EltaVik.BusinessEntity;
using Melsabex.RALDERIA.EltaVik.DA;
using System.Collections.Generic;
using Melsabex.Library;

namespace Melsabex.RALDERIA.EltaVik.BO
{
    public class Vessel
    {
        private Melsabex.RALDERIA.EltaVik.BusinessEntity.Vessel m_objVessel;

        public Melsabex.RALDERIA.EltaVik.BusinessEntity.Vessel Properties
        {
            get
            {
                return m_objVessel;
            }
            set
            {
                m_objVessel = value;
            }
        }
        public Vessel()
        {
            m_objVessel = new Melsabex.RALDERIA.EltaVik.BusinessEntity.Vessel();
        }
        /// <summary>
        /// Name is set first because setProperties looks the vessel up by that name into the same
        /// entity.
        /// </summary>
        public Vessel(string strName) : this()
        {
            this.Properties.Name = strName;
            setProperties();
        }
        /// <summary>
        /// The ID is stored on the entity before the lookup, which then fills the remaining fields
        /// into m_objVessel.
        /// </summary>
        public Vessel(int intVesselID) : this()
        {
            this.Properties.VesselID = intVesselID;
            Melsabex.RALDERIA.EltaVik.DA.Vessel objVessel = new Melsabex.RALDERIA.EltaVik.DA.Vessel();
            objVessel.getObjectInfo(this.Properties.VesselID, m_objVessel);
        }

        public int Save()
        {
            int nRow = 0;            
            Melsabex.RALDERIA.EltaVik.DA.Vessel objVessel = new Melsabex.RALDERIA.EltaVik.DA.Vessel();
            // A VesselID of zero marks a vessel not yet stored, so it is inserted; any other ID is
            // updated.
            if(this.Properties.VesselID == 0)
            {
                nRow = objVessel.Insert(Properties);
            }
            else
            {
                nRow = objVessel.Update(Properties);
            }
            return nRow;           
        }

        /// <summary>
        /// Calls the DA delete only when VesselID is non-zero.
        /// </summary>
        public int Delete()
        {
            int nRow = 0;            
            Melsabex.RALDERIA.EltaVik.DA.Vessel objVessel = new Melsabex.RALDERIA.EltaVik.DA.Vessel();
            if(this.Properties.VesselID != 0)
            {
                objVessel.Delete(Properties);
            }
            return nRow;
        }

        public static VesselCollection SelectAll()
        {            
            VesselCollection colVessel = new VesselCollection();
            using (IDataReader reader = Melsabex.RALDERIA.EltaVik.DA.Vessel.SelectAll())
            {
                while(reader.Read())
                {
                    Melsabex.RALDERIA.EltaVik.BusinessEntity.Vessel oVessel = new Melsabex.RALDERIA.EltaVik.BusinessEntity.Vessel();
                    // Each row gets its own entity, so list items never share one object.
                    Melsabex.RALDERIA.EltaVik.DA.Vessel.setPropertiesBasic(reader, oVessel);
                    colVessel.Add(oVessel);
                }
            }            
            return colVessel;
        }

        /// <summary>
        /// Static so deletability can be checked by ID without loading a vessel.
        /// </summary>
        public static bool CanBeDeleted(int intVesselID)
        {
            return Melsabex.RALDERIA.EltaVik.DA.Vessel.CanBeDeleted(intVesselID);
        }

        private void setProperties()
        {
            Melsabex.RALDERIA.EltaVik.DA.Vessel objVessel = new Melsabex.RALDERIA.EltaVik.DA.Vessel();
            objVessel.getObjectInfo(this.Properties.Name, m_objVessel);
        }
    }
    #region Collections
    /// <summary>
    /// A named List of Vessel entities with no members of its own beyond the constructor.
    /// </summary>
    public class VesselCollection : List<Melsabex.RALDERIA.EltaVik.BusinessEntity.Vessel>
    {
        public VesselCollection() : base()
        {
        }
    }    
    #endregion
}

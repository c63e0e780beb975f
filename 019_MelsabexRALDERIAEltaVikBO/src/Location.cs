/*
 * Wraps one location entity and loads it from the data layer at construction, by numeric ID, by
 * code plus customer, or by SPLC value. Every constructor runs the parameterless one first, so the
 * held entity exists before any of its fields is written. The remaining methods create a new
 * data-access object for each call and return its result unchanged. CurrentTime queries the
 * location's clock again on every read.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.Transactions;

using Melsabex.RALDERIA.EltaVik.BusinessEntity;
using Melsabex.RALDERIA.EltaVik.DA;
using Melsabex.Library;

namespace Melsabex.RALDERIA.EltaVik.BO
{
    public class Location
    {
        /// <summary>
        /// Held entity, created by the parameterless constructor and replaced only through the
        /// Properties setter; members that read it will fail if Properties is set to null.
        /// </summary>
        private Melsabex.RALDERIA.EltaVik.BusinessEntity.Location m_objLocation;

        public Melsabex.RALDERIA.EltaVik.BusinessEntity.Location Properties
        {
            get { return m_objLocation; }
            set { m_objLocation = value; }
        }

        public DateTime CurrentTime
        {
            get
            {
                // MinValue serves as the marker for "nothing read", which the check below tests.
                DateTime tempTime = DateTime.MinValue;
                using (IDataReader dr = (IDataReader)Melsabex.RALDERIA.DA.Location.FetchCurrentTime(this.Properties.LocationID, Melsabex.RALDERIA.DA.ResultSetType.FirehoseReadOnly))
                {
                    // If the reader returns several rows, each one overwrites tempTime, so the
                    // value from the last row wins.
                    while (dr.Read())
                    {
                        tempTime = dr.ReplaceNull<DateTime>("GMTDateFull");
                     }
                }
                // With no rows, or a value read that equals MinValue, the result falls back to the
                // local clock of this process, so callers never receive MinValue.
                if (tempTime == DateTime.MinValue)
                {
                    tempTime = DateTime.Now;
                }
                return tempTime;
            }
        }

        #region Construction
        public Location()
        {
            m_objLocation = new Melsabex.RALDERIA.EltaVik.BusinessEntity.Location();
        }

        /// <summary>
        /// Chaining to this() matters here: without it Properties would still be null when
        /// LocationID is assigned.
        /// </summary>
        public Location(int intLocationID) : this()
        {
            this.Properties.LocationID = intLocationID;
            setProperties();
        }

        [Obsolete("Retrieve Customer based Location Information using CustomerLocation object")]
        public Location(string strLocationCode, int intCustomerID) : this()
        {
            this.Properties.MelsabexLocationCode = strLocationCode;
            DA.Location objDA = new DA.Location();
            // The data layer gets the code from the argument, not from the entity field set two
            // lines above.
            objDA.getObjectProperties(m_objLocation,intCustomerID,strLocationCode);            
        }

        public Location(string splc)
            : this()
        {
            this.Properties.MelsabexSPLC = splc;
            DA.Location objDA = new DA.Location();
            objDA.getObjectProperties(m_objLocation,splc);     
        }
        #endregion

        #region Methods
        public bool isMelsabexYard()
        {
            // Both conditions are required: the type ID must be 2 and MelsabexSite must be set.
            // Either one alone returns false.
            if ((this.Properties.LocationTypeID == (int)Melsabex.RALDERIA.DA.EnumLocationType.Yard) && (this.Properties.MelsabexSite))
                return true;
            else
                return false;
        }

        /// <summary>
        /// Sends the whole held entity to the data layer and passes back its integer result as is.
        /// </summary>
        public int UpdateRegion()
        {
            DA.Location objDA = new DA.Location();
            return objDA.UpdateRegion(m_objLocation);
        }

        /// <summary>
        /// Works only from its arguments, not from the held entity, so it needs no loaded record.
        /// </summary>
        public string fetchCharacterLocationCodebyLocationIDandCustomerID(
                                 int intLength, int intLocationID, int intCustomerID)
        {
            DA.Location objDA = new DA.Location();
            return objDA.fetchCharacterLocationCodebyLengthLocationIDandCustomerID(intLength, intLocationID, intCustomerID);
        }

        /// <summary>
        /// Like the lookup above, this ignores the held entity and needs no loaded location.
        /// </summary>
        public int NextDestinationLocationIDGetByLocationIDRegionID(int locationID, int regionID)
        {
            DA.Location objL = new DA.Location();
            return objL.NextDestinationLocationIDGetByLocationIDRegionID(locationID, regionID);
        }
        #endregion

        /// <summary>
        /// Called only by the integer constructor, after LocationID has been set, because the
        /// lookup reads Properties.LocationID.
        /// </summary>
        private void setProperties()
        {
            DA.Location objDA = new DA.Location();
            
            // Get the current location
            objDA.getObjectProperties(Properties.LocationID, m_objLocation);
        }
    }
}

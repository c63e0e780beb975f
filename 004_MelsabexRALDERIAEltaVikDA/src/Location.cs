/*
 * Reads and updates location data in the RALDERIA database through stored procedures called via
 * SqlData. The getObjectProperties overloads put their lookup key into the inherited
 * m_htbSelectParams and open a data reader through a private Select helper, which checks that the
 * needed key is present. setBasicSelectProperties then copies the reader's columns onto a Location
 * business object. The location-code overload first resolves an ID and then reuses the by-ID path.
 * The remaining public methods clear the shared select table or build a local one, and either
 * return an open reader to the caller or read a single result value.
 */
using System;
using System.Collections;
using System.Data;
using Melsabex.Data;
using Melsabex.Library;
using Melsabex.RALDERIA.EltaVik.DA;
using Melsabex.RALDERIA.EltaVik.BusinessEntity;

namespace Melsabex.RALDERIA.EltaVik.DA
{
    /// <summary>
    /// Summary description for Location.
    /// </summary>
    public class Location : DABase
    {
        public Location() : base()
        {
        }

        /// <summary>
        /// Loads one location by ID. The key is added to the shared select table without clearing
        /// it first.
        /// </summary>
        public void getObjectProperties(int intLocationID, Melsabex.RALDERIA.EltaVik.BusinessEntity.Location objLocation)
        {
            m_htbSelectParams.Add("@LocationID", intLocationID);
            // setBasicSelectProperties also wraps the reader in its own using, so the reader is
            // closed before this block ends.
            using (IDataReader drdInfo = Select())
            {
                setBasicSelectProperties(drdInfo, objLocation);
            }
        }

        /// <summary>
        /// Loads a location by SPLC through SelectBySPLC, filling the object the same way as the
        /// by-ID overload.
        /// </summary>
        public void getObjectProperties(Melsabex.RALDERIA.EltaVik.BusinessEntity.Location objLocation, string splc)
        {
            m_htbSelectParams.Add("@SPLC", splc);
            using (IDataReader drdInfo = SelectBySPLC())
            {
                setBasicSelectProperties(drdInfo, objLocation);
            }
        }

        /// <summary>
        /// Resolves a location ID from a customer's location code, then fills the object through
        /// the by-ID overload. Any non-zero ID counts as found; with zero the object is left
        /// untouched.
        /// </summary>
        public void getObjectProperties(Melsabex.RALDERIA.EltaVik.BusinessEntity.Location objLocation, int intCustomerID, string strLocationCode)
        {
            m_htbSelectParams.Add("@LocationCode", strLocationCode);
            m_htbSelectParams.Add("@CustomerID", intCustomerID);
            int id = SelectByLocationCodeAndCustomerID();
            if (id != 0)
            {
                objLocation.LocationID = id;
                // The whole select table is passed to the procedure, so the code and customer keys
                // are removed before the by-ID call adds @LocationID.
                m_htbSelectParams.Clear();
                getObjectProperties(id, objLocation);
            }
        }
        /// <summary>
        /// Copies every column of each row the reader yields onto objLocation; with several rows
        /// the last row's values remain, and with none the object is unchanged.
        /// </summary>
        private void setBasicSelectProperties(IDataReader drdInfo, Melsabex.RALDERIA.EltaVik.BusinessEntity.Location objLocation)
        {
            using (drdInfo)
            {
                while (drdInfo.Read())
                {
                    objLocation.Active = drdInfo.ReplaceNull<bool>("fdActive");
                    objLocation.Address = drdInfo.ReplaceNull<string>("fdAddress");
                    objLocation.Address2 = drdInfo.ReplaceNull<string>("fdAddress2");
                    objLocation.Capacity = drdInfo.ReplaceNull<int>("fdCapacity");
                    objLocation.City = drdInfo.ReplaceNull<string>("fdCity");
                    objLocation.Contact = drdInfo.ReplaceNull<string>("fdContact");
                    objLocation.Country = drdInfo.ReplaceNull<string>("fdCountry");
                    objLocation.CountryID = drdInfo.ReplaceNull<int>("fdCountryID");
                    objLocation.Description = drdInfo.ReplaceNull<string>("fdDescription");
                    objLocation.Fax = drdInfo.ReplaceNull<string>("fdFax");
                    objLocation.IDMLocationID = drdInfo.ReplaceNull<int>("fdIDMLocationID");
                    objLocation.LocationID = drdInfo.ReplaceNull<int>("fdLocationID");
                    objLocation.LocationName = drdInfo.ReplaceNull<string>("fdLocationName");
                    objLocation.LocationTypeID = drdInfo.ReplaceNull<int>("fdLocationTypeID");
                    objLocation.PDTDestinationApplicationID = drdInfo.ReplaceNull<int>("fdPDTDestinationApplicationID");
                    objLocation.Phone = drdInfo.ReplaceNull<string>("fdPhone");
                    objLocation.PrivilegeID = drdInfo.ReplaceNull<int>("fdPrivilegeID");
                    objLocation.RegionID = drdInfo.ReplaceNull<int>("fdRegionID");
                    objLocation.SendEDI = drdInfo.ReplaceNull<bool>("fdSendEDI");
                    objLocation.State = drdInfo.ReplaceNull<string>("fdState");
                    objLocation.TimeZoneID = drdInfo.ReplaceNull<int>("fdTimeZoneID");
                    objLocation.UsePrebay = drdInfo.ReplaceNull<bool>("fdUsePreBay");
                    objLocation.MelsabexLocationCode = drdInfo.ReplaceNull<string>("fdMelsabexLocationCode");
                    objLocation.MelsabexLocationCodeShortcut = drdInfo.ReplaceNull<string>("fdMelsabexLocationCodeShortcut");
                    objLocation.MelsabexRampCode = drdInfo.ReplaceNull<string>("fdMelsabexRampCode");
                    objLocation.MelsabexSite = drdInfo.ReplaceNull<bool>("fdMelsabexSite");
                    objLocation.MelsabexSPLC = drdInfo.ReplaceNull<string>("fdMelsabexSPLC");
                    objLocation.ZIP = drdInfo.ReplaceNull<string>("fdZIP");
                }
            }
        }

        public int UpdateRegion(Melsabex.RALDERIA.EltaVik.BusinessEntity.Location objLocation)
        {
            m_htbUpdateParams.Add("@LocationID", objLocation.LocationID);
            m_htbUpdateParams.Add("@RegionID", objLocation.RegionID.ToDBNull());
            return UpdateRegion();
        }

        private IDataReader Select()
        {
            if (m_htbSelectParams.ContainsKey("@LocationID"))
            {
                // RETURN_DR is passed as the action option and the result is cast to IDataReader;
                // the caller must dispose it.
                return (IDataReader)SqlData.GetData("RALDERIA", "[dbo].[spLocationSelectByLocationID]", m_htbSelectParams, (int)SqlData.ACTION_OPTIONS.RETURN_DR, CommandType.StoredProcedure, "tbLocation");
            }
            else
            {
                throw new Exception("@LocationID must be set when calling the fetch by LocationID procedure");
            }
        }

        private IDataReader SelectBySPLC()
        {
            if (m_htbSelectParams.ContainsKey("@SPLC"))
            {
                return (IDataReader)SqlData.GetData("RALDERIA", "[dbo].[spLocationSelectBySPLC]", m_htbSelectParams, (int)SqlData.ACTION_OPTIONS.RETURN_DR, CommandType.StoredProcedure, "tbLocation");
            }
            else
            {
                throw new Exception("@LocationID must be set when calling the fetch by LocationID procedure");
            }
        }

        private int SelectByLocationCodeAndCustomerID()
        {
            // Both keys must be present. The procedure's @RETURN_VALUE is taken as the location
            // ID, and zero is treated by the caller as not found.
            if (m_htbSelectParams.ContainsKey("@LocationCode") && m_htbSelectParams.ContainsKey("@CustomerID"))
            {
                return (int)SqlData.RunSql("RALDERIA", "[dbo].[spLocationIDgetbyCustomerIDCustomerLocationCode]", m_htbSelectParams, CommandType.StoredProcedure)["@RETURN_VALUE"];
            }
            else
            {
                throw new Exception("@LocationCode and @CustomerID must be set when calling the fetch by Location Code and CustomerID procedure");
            }
        }

        private int UpdateRegion()
        {
            if (m_htbUpdateParams.ContainsKey("@LocationID") && m_htbUpdateParams.ContainsKey("@RegionID"))
            {
                return (int)SqlData.RunSql("RALDERIA", "[dbo].[spLocationUpdateRegion]", m_htbUpdateParams, CommandType.StoredProcedure)["@RETURN_VALUE"];
            }
            else
            {
                throw new Exception("@LocationID and @RegionID must be set when calling the UpdateRegion method");
            }
        }

        /// <summary>
        /// Returns an open reader that the caller must dispose. The location name is passed through
        /// ToDBNull with string.Empty as the extra argument.
        /// </summary>
        public IDataReader SelectDealerLocations(int intUserID, int intCustomerID, string strLoctionName)
        {
            m_htbSelectParams.Clear();
            m_htbSelectParams.Add("@UserID", intUserID);
            m_htbSelectParams.Add("@CustomerID", intCustomerID);
            m_htbSelectParams.Add("@LocationName", strLoctionName.ToDBNull(string.Empty));
            return SqlData.GetDataReader("RALDERIA", "[dbo].[spDealerLocationSelectByUserIDCustomerID]", m_htbSelectParams, CommandType.StoredProcedure);
        }

        public string fetchCharacterLocationCodebyLengthLocationIDandCustomerID(int intLength, int intLocationID, int intCustomerID)
        {
            m_htbSelectParams.Clear();
            m_htbSelectParams.Add("@Length", intLength);
            m_htbSelectParams.Add("@CustomerID", intCustomerID);
            m_htbSelectParams.Add("@LocationID", intLocationID);
            return (string)SqlData.RunSql("RALDERIA", "[dbo].[spCustomerLocationFetchbyLengthLocationIDandCustomerID]", m_htbSelectParams,
                CommandType.StoredProcedure)["@ReturnValue"];
        }
        /// <summary>
        /// strCustomerIDs is passed to the procedure as a single string, and the caller owns the
        /// returned reader.
        /// </summary>
        public IDataReader SelectByUserIDCustomerIDs(int intUserID, string strCustomerIDs, bool blnShowActiveOnly)
        {
            m_htbSelectParams.Clear();
            m_htbSelectParams.Add("@UserID", intUserID);
            m_htbSelectParams.Add("@CustomerIDs", strCustomerIDs);
            m_htbSelectParams.Add("@ShowActiveOnly", blnShowActiveOnly);
            return SqlData.GetDataReader("RALDERIA", "[dbo].[spLocationSelectByUserIDCustomerIDs]", m_htbSelectParams, CommandType.StoredProcedure);
        }
        /// <summary>
        /// Reads only the first row; when the procedure returns nothing, Properties keeps its
        /// previous values.
        /// </summary>
        public void FetchDealerLocationProperties(int intLocationID, int intManufacturerID, DealerLocation Properties)
        {
            m_htbSelectParams.Clear();
            m_htbSelectParams.Add("@LocationID", intLocationID);
            m_htbSelectParams.Add("@ManufacturerID", intManufacturerID);
            using (IDataReader drdData = SqlData.GetDataReader("RALDERIA", "[dbo].[spDealerLocationSelectByLocationIDManufacturerID]", m_htbSelectParams, CommandType.StoredProcedure))
            {
                if (drdData.Read())
                {
                    Properties.LocationID = drdData.ReplaceNull<int>("fdLocationID");
                    Properties.DealerCode = drdData.ReplaceNull<string>("fdDealerCode");
                    Properties.ManufacturerID = drdData.ReplaceNull<int>("fdManufacturerID");
                }
                drdData.Dispose();
            }
        }

        public int NextDestinationLocationIDGetByLocationIDRegionID(int locationID, int regionID)
        {
            Hashtable htb = new Hashtable();
            htb.Add("@LocationID", locationID);
            htb.Add("@RegionID", regionID);
            return (int)SqlData.RunSql("RALDERIA", "[dbo].[spNextDestinationLocationIDGetByLocationIDRegionID]", htb, CommandType.StoredProcedure)["@RETURN_VALUE"];
        }

    }
}

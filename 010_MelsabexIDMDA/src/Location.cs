/*
 * Looks up and adds location records. Most methods query IDM, while the login-right lookup queries
 * SECURITYMANAGER. Single IDs and flags come back as the procedure's @RETURN_VALUE unboxed to int,
 * and lists come back as DataSets. Every call builds a fresh Hashtable of @-named parameters, and
 * no state is shared.
 */
using System.Collections;
using Melsabex.Data;
using System.Data;

namespace Melsabex.IDM.DA
{
    public class Location
    {
        #region "Static Methods"
        
        /// <summary>
        /// The right code is fixed in the parameter table, so this lookup is always made for
        /// IDM_LOCATION_REPORT, whatever the caller wants.
        /// </summary>
        public static DataSet LocationGetByLoginRightCode(string userName, int companyID)
        {
            Hashtable parmList = new Hashtable();
            parmList.Add("@LoginName", userName);
            parmList.Add("@RightCode", "IDM_LOCATION_REPORT");
            parmList.Add("@CompanyID", companyID);
            return SqlData.GetDataSet("SECURITYMANAGER", "spLocationGetByLoginRightCode", parmList, CommandType.StoredProcedure, "");
        }

        public static int FetchLocationIDByDealerCodeCompanyID(string strDealerCode, int intCompanyID)
        {
            Hashtable parmList = new Hashtable();
            parmList.Add("@DealerCode", strDealerCode);
            parmList.Add("@CompanyID", intCompanyID);
            // Unboxing @RETURN_VALUE throws if the entry is null or not an int. The same holds for
            // every int-returning method in this class.
            return (int)SqlData.RunSql("IDM", "spLocationIDGetByDealerCodeCompanyID", parmList, CommandType.StoredProcedure)["@RETURN_VALUE"];
        }

        public static int FetchLocationIDBySPLCCompanyID(string strSPLC, int intCompanyID)
        {
            Hashtable parmList = new Hashtable();
            parmList.Add("@SPLC", strSPLC);
            parmList.Add("@CompanyID", intCompanyID);
            return (int)SqlData.RunSql("IDM", "spLocationIDGetBySPLCCompanyID", parmList, CommandType.StoredProcedure)["@RETURN_VALUE"];
        }

        public static int FetchLocationIDByPlantCodeCompanyID(string strPlantCode, int intCompanyID)
        {
            Hashtable parmList = new Hashtable();
            // The plant code is bound to @VINFactory. The routine
            // fnGetLocationIDByVINFactoryAndCompany is called with CommandType.StoredProcedure,
            // like the other calls here.
            parmList.Add("@VINFactory", strPlantCode);
            parmList.Add("@CompanyID", intCompanyID);
            return (int)SqlData.RunSql("IDM", "fnGetLocationIDByVINFactoryAndCompany", parmList, CommandType.StoredProcedure)["@RETURN_VALUE"];
        }

        public static DataSet GetLocationsByCompanyID(int intCompanyID)
        {
            Hashtable parmList = new Hashtable();
            parmList.Add("@CompanyID", intCompanyID);

            // This procedure name carries the dbo schema prefix, unlike the other calls in this
            // class.
            return SqlData.GetDataSet("IDM", "dbo.spLocationGetByCompanyIDHasInspections", parmList, CommandType.StoredProcedure, "");
        }

        public static int FetchEDIOnHoldFlagByLocationID(int locationID)
        {
            Hashtable parmList = new Hashtable();
            parmList.Add("@LocationID", locationID);

            // The flag is returned as an int, not a bool, so callers must compare it numerically.
            return (int)SqlData.RunSql("IDM", "spEDIOnHoldGetByLocationID", parmList, CommandType.StoredProcedure)["@RETURN_VALUE"];
        }
        /// <summary>
        /// Adds a location with role flags for rail EDI, site, yard, plant and dealer, and returns
        /// the procedure's return value as an int. All thirteen arguments go into the parameter
        /// table, whatever their values.
        /// </summary>
        public static int LocationAdd(
            int companyID
            , int siteID
            , int defaultCarrierID
            , bool railEDI
            , bool melsabexSite
            , bool yard
            , bool plant
            , bool dealer
            , string dealerCode
            , string locationCode
            , string SPLC
            , string locationName
            , bool sendEDI)
        {
            Hashtable parmList = new Hashtable();
            parmList.Add("@CompanyID", companyID);
            parmList.Add("@SiteID", siteID);
            parmList.Add("@DefaultCarrierID", defaultCarrierID);
            parmList.Add("@RailEDI", railEDI);
            parmList.Add("@MelsabexSite", melsabexSite);
            parmList.Add("@Yard", yard);
            parmList.Add("@Plant", plant);
            parmList.Add("@Dealer", dealer);
            parmList.Add("@DealerCode", dealerCode);
            parmList.Add("@LocationCode", locationCode);
            parmList.Add("@SPLC", SPLC);
            parmList.Add("@LocationName", locationName);
            parmList.Add("@SendEDI", sendEDI);

            return (int)SqlData.RunSql("IDM", "spLocationAdd", parmList, CommandType.StoredProcedure)["@RETURN_VALUE"];
        }
        #endregion
    }
}

/*
 * Creates and looks up vehicle header records by VIN, adds history entries, and checks a VIN
 * against the RALDERIA database. Every int-returning method takes the procedure's @RETURN_VALUE
 * and unboxes it, so a null or non-int value there throws. VINHistoryAdd takes a header ID, such
 * as one these lookups return, together with a possessor ID and a unit position.
 */
using System;
using System.Collections;

using Melsabex.Data;

namespace Melsabex.IDM.DA
{
    public class VIN
    {
        #region "Static Methods"
        public static int VINCheck(string strVINNumber)
        {
            Hashtable parmList = new Hashtable();
            parmList = new Hashtable();
            parmList.Add("@VIN", strVINNumber);

            // This check runs against the RALDERIA database, not IDM.
            return (int)SqlData.RunSql("RALDERIA", "spVINCheck", parmList, System.Data.CommandType.StoredProcedure)["@RETURN_VALUE"];
        }

        public static int VINHeaderAddByVIN(string strVIN, int intCompanyID, Boolean blnAddModel, string strDealerCode)
        {
            Hashtable parmList = new Hashtable();

            parmList.Add("@CompanyID", intCompanyID);
            parmList.Add("@VIN", strVIN);
            parmList.Add("@AddModel", blnAddModel);
            parmList.Add("@DealerCode", strDealerCode);

            return
                (int)SqlData.RunSql("IDM", "spVinHeaderAdd", parmList, System.Data.CommandType.StoredProcedure)["@RETURN_VALUE"];
        }

        public static int VINHeaderAddByVIN(string strVIN, int intCompanyID)
        {
            Hashtable parmList = new Hashtable();

            parmList.Add("@CompanyID", intCompanyID);
            parmList.Add("@VIN", strVIN);

            return
                (int)SqlData.RunSql("IDM", "spVinHeaderAdd", parmList, System.Data.CommandType.StoredProcedure)["@RETURN_VALUE"];

        }

        /// <summary>
        /// Writes a history entry linking header, possessor and unit position, and returns nothing
        /// to the caller.
        /// </summary>
        public static  void VINHistoryAdd(int intVINHeaderID, int intPossessorID, string strUnitPosition)
        {
            Hashtable parmList = new Hashtable();
            parmList = new Hashtable();
            parmList.Add("@VinHeaderID", intVINHeaderID);
            parmList.Add("@PossessorID", intPossessorID);
            parmList.Add("@UnitPosition", strUnitPosition);

            SqlData.RunSql("IDM", "spVinHistoryAdd", parmList, System.Data.CommandType.StoredProcedure);
        }

        /// <summary>
        /// Scopes the lookup by company, while GetVINHeaderIDByVIN calls a different routine that
        /// takes no company.
        /// </summary>
        public static int GetVINHeaderIDByVINCompanyID(string strVIN, int intCompanyID)
        {
            Hashtable parmList = new Hashtable();
            parmList = new Hashtable();
            parmList.Add("@VIN", strVIN);
            parmList.Add("@CompanyID", intCompanyID);

            return (int)SqlData.RunSql("IDM", "fnVINHeaderIDGetByVIN", parmList, System.Data.CommandType.StoredProcedure)["@RETURN_VALUE"];
        }

        public static int GetVINHeaderIDByVIN(string strVIN)
        {
            Hashtable parmList = new Hashtable();
            parmList = new Hashtable();
            parmList.Add("@VIN", strVIN);

            return (int)SqlData.RunSql("IDM", "fnVINHeaderIDGetByVINNoCompanyID", parmList, System.Data.CommandType.StoredProcedure)["@RETURN_VALUE"];
        }

        public static int GetDefaultCarrier(int intVINHeader)
        {
            Hashtable parmList = new Hashtable();
            parmList = new Hashtable();
            parmList.Add("@VINHeaderID", intVINHeader);

            return (int)SqlData.RunSql("IDM", "fnVINHeaderIDGetByVINNoCompanyID", parmList, System.Data.CommandType.StoredProcedure)["@RETURN_VALUE"];
        }

        #endregion
    }
}

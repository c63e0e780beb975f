/*
 * Wraps the stored procedures for recording vehicle damage inspections and staging them for EDI
 * export. Lookup methods turn text codes into int IDs through "IDM" procedures; most of them are
 * scoped by company. InspectionAdd and DamageAdd take such IDs to write inspection and damage
 * rows, and the Fetch and Check methods query for existing or earlier inspections. The export
 * group reads candidate records and tests whether a damage is already staged. It then inserts
 * staging and batch rows under the "EDIIDM" key and updates a sent flag through an "IDM"
 * procedure. Each method builds its own Hashtable and returns one entry of RunSql's result, a
 * DataSet or a data reader, so no state is shared between calls.
 */
using System;
using System.Collections;
using System.Data;
using Melsabex.Data;
using System.Data.SqlClient;

namespace Melsabex.IDM.DA
{

    public class Damage
    {
        #region GetByTableLookup
        /// <summary>
        /// This is the only lookup here that takes no company ID. The survey type text alone goes
        /// to fnSurveyTypeIDGetBySurveyType, which is run as a stored procedure, and its return
        /// value is unboxed to int.
        /// </summary>
        public static int SurveyTypeIDGetBySurveyType(String strSurveyType)
        {
            int intReturn;
            Hashtable arrParams;

            arrParams = new Hashtable();
            arrParams.Add("@SurveyType", strSurveyType);
            intReturn = (int)SqlData.RunSql("IDM", "fnSurveyTypeIDGetBySurveyType", arrParams, CommandType.StoredProcedure)["@RETURN_VALUE"];
            return intReturn;
        }
        /// <summary>
        /// Per-company lookup: the area text and company ID go to spDmgAreaIDGetByArea, and the int
        /// return value is the kind of ID that DamageAdd takes as intDmgAreaID.
        /// </summary>
        public static int DamageAreaIDGetByArea(String strArea, int intCompanyID)
        {
            int intReturn;
            Hashtable arrParams;

            arrParams = new Hashtable();
            arrParams.Add("@Area", strArea);
            arrParams.Add("@CompanyID", intCompanyID);
            intReturn = (int)SqlData.RunSql("IDM", "spDmgAreaIDGetByArea", arrParams, CommandType.StoredProcedure)["@RETURN_VALUE"];
            return intReturn;
        }
        /// <summary>
        /// Same pattern for the sub-area text, matching DamageAdd's intDmgAreaSubID.
        /// </summary>
        public static int DamageAreaSubIDGetByAreaSub(String strAreaSub, int intCompanyID)
        {
            int intReturn;
            Hashtable arrParams;

            arrParams = new Hashtable();
            arrParams.Add("@AreaSub", strAreaSub);
            arrParams.Add("@CompanyID", intCompanyID);
            intReturn = (int)SqlData.RunSql("IDM", "spDmgAreaSubIDGetByAreaSub", arrParams, CommandType.StoredProcedure)["@RETURN_VALUE"];
            return intReturn;
        }
        /// <summary>
        /// Same pattern for the damage type text, matching DamageAdd's intDmgTypeID.
        /// </summary>
        public static int DamageTypeIDGetByType(String strType, int intCompanyID)
        {
            int intReturn;
            Hashtable arrParams;

            arrParams = new Hashtable();
            arrParams.Add("@Type", strType);
            arrParams.Add("@CompanyID", intCompanyID);
            intReturn = (int)SqlData.RunSql("IDM", "spDmgTypeIDGetByType", arrParams, CommandType.StoredProcedure)["@RETURN_VALUE"];
            return intReturn;
        }
        /// <summary>
        /// Same pattern for the sub-type text, matching DamageAdd's intDmgTypeSubID.
        /// </summary>
        public static int DamageTypeSubIDGetByTypeSub(String strTypeSub, int intCompanyID)
        {
            int intReturn;
            Hashtable arrParams;

            arrParams = new Hashtable();
            arrParams.Add("@TypeSub", strTypeSub);
            arrParams.Add("@CompanyID", intCompanyID);
            intReturn = (int)SqlData.RunSql("IDM", "spDmgTypeSubIDGetByTypeSub", arrParams, CommandType.StoredProcedure)["@RETURN_VALUE"];
            return intReturn;
        }
        /// <summary>
        /// Same pattern for the severity text, matching DamageAdd's intDmgSeverityID.
        /// </summary>
        public static int DamageSeverityIDGetBySeverity(String strSeverity, int intCompanyID)
        {
            int intReturn;
            Hashtable arrParams;

            arrParams = new Hashtable();
            arrParams.Add("@Severity", strSeverity);
            arrParams.Add("@CompanyID", intCompanyID);
            intReturn = (int)SqlData.RunSql("IDM", "spDmgSeverityIDGetBySeverity", arrParams, CommandType.StoredProcedure)["@RETURN_VALUE"];
            return intReturn;
        }
        /// <summary>
        /// Same pattern for the sub-severity text, matching DamageAdd's intDmgSeveritySubID.
        /// </summary>
        public static int DamageSeveritySubIDGetBySeveritySub(String strSeveritySub, int intCompanyID)
        {
            int intReturn;
            Hashtable arrParams;

            arrParams = new Hashtable();
            arrParams.Add("@SeveritySub", strSeveritySub);
            arrParams.Add("@CompanyID", intCompanyID);
            intReturn = (int)SqlData.RunSql("IDM", "spDmgSeveritySubIDGetBySeveritySub", arrParams, CommandType.StoredProcedure)["@RETURN_VALUE"];
            return intReturn;
        }
        /// <summary>
        /// Same pattern for the cause text, matching DamageAdd's intDmgCauseID.
        /// </summary>
        public static int DamageCauseIDGetByCause(String strCause, int intCompanyID)
        {
            int intReturn;
            Hashtable arrParams;

            arrParams = new Hashtable();
            arrParams.Add("@Cause", strCause);
            arrParams.Add("@CompanyID", intCompanyID);
            intReturn = (int)SqlData.RunSql("IDM", "spDmgCauseIDGetByCause", arrParams, CommandType.StoredProcedure)["@RETURN_VALUE"];
            return intReturn;
        }
        /// <summary>
        /// Same pattern for the claim type text, matching DamageAdd's intDmgClaimTypeID.
        /// </summary>
        public static int DamageClaimTypeIDGetByClaimType(String strClaimType, int intCompanyID)
        {
            int intReturn;
            Hashtable arrParams;

            arrParams = new Hashtable();
            arrParams.Add("@ClaimType", strClaimType);
            arrParams.Add("@CompanyID", intCompanyID);
            intReturn = (int)SqlData.RunSql("IDM", "spDmgClaimTypeIDGetByClaimType", arrParams, CommandType.StoredProcedure)["@RETURN_VALUE"];
            return intReturn;
        }

        #endregion

        #region FetchExistingInspectionForLocation
        /// <summary>
        /// Sends location, VIN header, survey type and inspection date to
        /// spFetchExistingInspectionForSameLocation. Unlike the neighbouring checks, it sends no
        /// work date or shift.
        /// </summary>
        public static int FetchExistingInspectionForLocation(int intLocationID, int intVINHeaderID, int intSurveyTypeID, DateTime dtmInspectionDate)
        {
            int intReturn;
            Hashtable arrParams;

            arrParams = new Hashtable();
            arrParams.Add("@LocationID", intLocationID);
            arrParams.Add("@VinHeaderID", intVINHeaderID);
            arrParams.Add("@SurveyTypeID", intSurveyTypeID);
            arrParams.Add("@InspectionDate", dtmInspectionDate);
            intReturn = (int)SqlData.RunSql("IDM", "spFetchExistingInspectionForSameLocation", arrParams, CommandType.StoredProcedure)["@RETURN_VALUE"];
            return intReturn;
        }
        #endregion
        #region FetchInspectionTypeForReinspections
        /// <summary>
        /// Sends the widest set of keys among the fetch methods: location, VIN header, survey type,
        /// inspection date, work date and shift.
        /// </summary>
        public static String FetchInspectionTypeForReinspections(int intLocationID, int intVINHeaderID, int intSurveyTypeID, DateTime dtmInspectionDate, DateTime dtmWorkDate, int intShift)
        {
            String strReturn;
            Hashtable arrParams;

            arrParams = new Hashtable();
            arrParams.Add("@LocationID", intLocationID);
            arrParams.Add("@VinHeaderID", intVINHeaderID);
            arrParams.Add("@SurveyTypeID", intSurveyTypeID);
            arrParams.Add("@InspectionDate", dtmInspectionDate);
            arrParams.Add("@WorkDate", dtmWorkDate);
            arrParams.Add("@Shift", intShift);
            // Convert.ToString is used instead of a cast, so a null entry becomes an empty string
            // rather than throwing, and a boxed int such as 2 becomes "2".
            strReturn = Convert.ToString(SqlData.RunSql("IDM", "spFetchInspectionTypeForReinspections", arrParams, CommandType.StoredProcedure)["@RETURN_VALUE"]);
            return strReturn;
        }
        #endregion
        #region FetchPreviousInspectionWithin15Minutes
        /// <summary>
        /// Argument order differs from FetchInspectionTypeForReinspections: here the work date
        /// comes before the inspection date. The Hashtable is keyed by name, so the order of the
        /// Add calls does not matter. Swapping the two arguments at a call site, however, would
        /// send each date under the other's name.
        /// </summary>
        public static int FetchPreviousInspectionWithin15Minutes(int intLocationID, int intVINHeaderID, int intSurveyTypeID, DateTime dtmWorkDate, DateTime dtmInspectionDate)
        {
            int intReturn;
            Hashtable arrParams;

            arrParams = new Hashtable();
            arrParams.Add("@LocationID", intLocationID);
            arrParams.Add("@VinHeaderID", intVINHeaderID);
            arrParams.Add("@SurveyTypeID", intSurveyTypeID);
            arrParams.Add("@InspectionDate", dtmInspectionDate);
            arrParams.Add("@WorkDate", dtmWorkDate);
            intReturn = (int)SqlData.RunSql("IDM", "spCheckForPreviousInspection", arrParams, CommandType.StoredProcedure)["@RETURN_VALUE"];
            return intReturn;
        }
        #endregion
        #region FetchPreviousInspectionDetails
        /// <summary>
        /// Returns an open SqlDataReader rather than a scalar. The caller owns it and should
        /// dispose it, because an open reader keeps its connection busy until it is closed.
        /// </summary>
        public static SqlDataReader FetchPreviousInspectionDetails(int intLocationID, int intVINHeaderID, int intSurveyTypeID)
        {
            Hashtable arrParams;

            arrParams = new Hashtable();
            arrParams.Add("@LocationID", intLocationID);
            arrParams.Add("@VinHeaderID", intVINHeaderID);
            arrParams.Add("@SurveyTypeID", intSurveyTypeID);
            return SqlData.GetDataReader("IDM", "spFetchPreviousInspectionDetails", arrParams, CommandType.StoredProcedure);
        }
        #endregion

        #region InspectionAdd
        /// <summary>
        /// Writes one inspection from twenty values through spInsertInspection and returns the
        /// procedure's int result. Strings and the decimal damage cost are sent as given, without
        /// the ToDBNull conversion that the possessor insert applies.
        /// </summary>
        public static int InspectionAdd(int intVINHeaderID, int intLocationID, int intPossessorID, int intCarrierID, int intSurveyTypeID, int intAgencyID, String strInspectionType, String strInspector1, String strInspector2, String strInspector3,
       DateTime dtmWorkDate, String strBayLocation, String strComments, DateTime dtmInspectionDate, int intShift, bool blnBillable, decimal decTotalDamageCost, String strPDTSerial, String strPDTFileName, int intCustomerGroupID)
        {

            int intReturn;
            Hashtable arrParams;

            arrParams = new Hashtable();
            arrParams.Add("@VinHeaderID", intVINHeaderID);
            arrParams.Add("@LocationID", intLocationID);
            arrParams.Add("@PossessorID", intPossessorID);
            arrParams.Add("@CarrierID", intCarrierID);
            arrParams.Add("@SurveyTypeID", intSurveyTypeID);
            arrParams.Add("@AgencyID", intAgencyID);
            arrParams.Add("@InspectionType", strInspectionType);
            arrParams.Add("@Inspector1", strInspector1);
            arrParams.Add("@Inspector2", strInspector2);
            arrParams.Add("@Inspector3", strInspector3);
            arrParams.Add("@WorkDate", dtmWorkDate);
            arrParams.Add("@BayLocation", strBayLocation);
            arrParams.Add("@Comments", strComments);
            arrParams.Add("@InspectionDate", dtmInspectionDate);
            arrParams.Add("@Shift", intShift);
            arrParams.Add("@Billable", blnBillable);
            arrParams.Add("@TotalDamageCost", decTotalDamageCost);
            arrParams.Add("@PDTSerial", strPDTSerial);
            arrParams.Add("@PDTFileName", strPDTFileName);
            arrParams.Add("@CustomerGroupID", intCustomerGroupID);
            intReturn = (int)SqlData.RunSql("IDM", "spInsertInspection", arrParams, CommandType.StoredProcedure)["@RETURN_VALUE"];
            return intReturn;
        }
        /// <summary>
        /// Sends VIN header, location, both dates, inspection type, survey type, carrier and agency
        /// to spInspectionIDGetByVINHeaderID and returns the procedure's int result. Because the
        /// parameters are named, each argument must be passed in its own position, even where two
        /// share a type.
        /// </summary>
        public static int CheckForExistingInspection(int intVinHeaderID, int intLocationID, DateTime dtmWorkDate,
        DateTime dtmInspectionDate, String strInspectionType, int intSurveyTypeID, int intCarrierID, int intAgencyID)
        {
            int intReturn;
            Hashtable arrParams;

            arrParams = new Hashtable();
            arrParams.Add("@VinHeaderID", intVinHeaderID);
            arrParams.Add("@LocationID", intLocationID);
            arrParams.Add("@WorkDate", dtmWorkDate);
            arrParams.Add("@InspectionDate", dtmInspectionDate);
            arrParams.Add("@InspectionType", strInspectionType);
            arrParams.Add("@SurveyTypeID", intSurveyTypeID);
            arrParams.Add("@CarrierID", intCarrierID);
            arrParams.Add("@AgencyID", intAgencyID);
            intReturn = (int)SqlData.RunSql("IDM", "spInspectionIDGetByVINHeaderID", arrParams, CommandType.StoredProcedure)["@RETURN_VALUE"];
            return intReturn;
        }
        #endregion


        #region DamageAdd
        /// <summary>
        /// Writes one damage row through spDamageAdd. It takes an inspection ID, the eight lookup
        /// IDs, the VIN header again, PDT details and an EDI-sent flag. This method does no lookups
        /// itself, so callers pass IDs that are already resolved.
        /// </summary>
        public static int DamageAdd(int intInspectionID, int intDmgAreaID, int intDmgAreaSubID, int intDmgTypeID, int intDmgTypeSubID, int intDmgSeverityID,
        int intDmgSeveritySubID, int intDmgCauseID, int intDmgClaimTypeID, DateTime dtmEntryDate, String strCustom, String strComments, int intVinHeaderID,
        String strPDTSerial, String strPDTFileName, bool blnFlagEDIsent)
        {
            // Run stored procedure and retrieve returned data

            int intReturn;
            Hashtable arrParams;

            arrParams = new Hashtable();
            arrParams.Add("@InspectionID", intInspectionID);
            arrParams.Add("@DmgAreaID", intDmgAreaID);
            arrParams.Add("@DmgAreaSubID", intDmgAreaSubID);
            arrParams.Add("@DmgTypeID", intDmgTypeID);
            arrParams.Add("@DmgTypeSubID", intDmgTypeSubID);
            arrParams.Add("@DmgSeverityID", intDmgSeverityID);
            arrParams.Add("@DmgSeveritySubID", intDmgSeveritySubID);
            arrParams.Add("@DmgCauseID", intDmgCauseID);
            arrParams.Add("@DmgClaimTypeID", intDmgClaimTypeID);
            arrParams.Add("@EntryDate", dtmEntryDate);
            arrParams.Add("@Custom", strCustom);
            arrParams.Add("@Comments", strComments);
            arrParams.Add("@VinHeaderID", intVinHeaderID);
            arrParams.Add("@PDTSerial", strPDTSerial);
            arrParams.Add("@PDTFileName", strPDTFileName);
            arrParams.Add("@FlagEDISent", blnFlagEDIsent);
            intReturn = (int)SqlData.RunSql("IDM", "spDamageAdd", arrParams, CommandType.StoredProcedure)["@RETURN_VALUE"];
            return intReturn;
        }

        #endregion

        #region GetRecordsForEDIExport
        public static DataSet GetInspectionsForEDIExport()
        {
            // Null is passed for both the parameter table and the last argument, so the procedure
            // runs with no inputs and its selected rows come back as a DataSet.
            return SqlData.GetDataSet("IDM", "dbo.spGetRecordsForEDIExport", null, CommandType.StoredProcedure, null);
        }
        #endregion
        #region IsInspectionStaged
        /// <summary>
        /// Runs export.spIsInspectionStaged under "EDIIDM" with the identifying values that the
        /// staging inserts also send. The result is tested only against zero: 0 gives false, and
        /// any other value, for example 1 or -1, gives true.
        /// </summary>
        public static bool IsInspectionStaged(Int32 intDamageID, Int32 intVinHeaderID, Int32 intCarrierID, Int32 intLocationID, DateTime dtWorkDate, String strArea, String strType, String strSeverity)
        {
            Hashtable arrParams = new Hashtable();
            arrParams.Add("@DamageID", intDamageID);
            arrParams.Add("@VinHeaderID", intVinHeaderID);
            arrParams.Add("@CarrierID", intCarrierID);
            arrParams.Add("@LocationID", intLocationID);
            // The work date must be sent as the InsertStageInspection methods send it.
            arrParams.Add("@WorkDate", dtWorkDate);
            arrParams.Add("@Area", strArea);
            arrParams.Add("@Type", strType);
            arrParams.Add("@Severity", strSeverity);
            if ((int)SqlData.RunSql("EDIIDM", "export.spIsInspectionStaged", arrParams, CommandType.StoredProcedure)["@RETURN_VALUE"] == 0)
            {
               return false;
            }
            return true;
        }
        #endregion
        #region InsertStageInspection
        /// <summary>
        /// Writes a staging row under "EDIIDM" and returns the procedure's int result. It sends the
        /// values IsInspectionStaged checks, plus the inspection and company IDs.
        /// </summary>
        public static int InsertStageInspection(Int32 intDamageID, Int32 intInspectionID, Int32 intVinHeaderID, Int32 intCompanyID,
                                                 Int32 intLocationID, Int32 intCarrierID, DateTime dtWorkDate, String strArea, String strType, String strSeverity)
        {
            // Nine is only an initial capacity; Hashtable grows as needed, so the ten Add calls
            // below still succeed.
            Hashtable arrParams = new Hashtable(9);
            arrParams.Add("@DamageID", intDamageID);
            arrParams.Add("@InspectionID", intInspectionID);
            arrParams.Add("@VinHeaderID", intVinHeaderID);
            arrParams.Add("@CompanyID", intCompanyID);
            arrParams.Add("@LocationID", intLocationID);
            arrParams.Add("@CarrierID", intCarrierID);
            arrParams.Add("@WorkDate", dtWorkDate);
            arrParams.Add("@Area",strArea );
            arrParams.Add("@Type",strType );
            arrParams.Add("@Severity",strSeverity );
            int intRetval = (int)SqlData.RunSql("EDIIDM", "export.spInsertStageInspection", arrParams, CommandType.StoredProcedure)["@RETURN_VALUE"];

            return intRetval;
            
        }
        #endregion
        #region InsertStageInspectionDuplicate
        /// <summary>
        /// Takes the same inputs as InsertStageInspection but calls
        /// export.spInsertStageInspectionDuplicate, so the caller's choice of method decides which
        /// procedure handles the row.
        /// </summary>
        public static int InsertStageInspectionDuplicate(Int32 intDamageID, Int32 intInspectionID, Int32 intVinHeaderID, Int32 intCompanyID,
                                                 Int32 intLocationID, Int32 intCarrierID, DateTime dtWorkDate, String strArea, String strType, String strSeverity)
        {
            Hashtable arrParams = new Hashtable(9);
            arrParams.Add("@DamageID", intDamageID);
            arrParams.Add("@InspectionID", intInspectionID);
            arrParams.Add("@VinHeaderID", intVinHeaderID);
            arrParams.Add("@CompanyID", intCompanyID);
            arrParams.Add("@LocationID", intLocationID);
            arrParams.Add("@CarrierID", intCarrierID);
            arrParams.Add("@WorkDate", dtWorkDate);
            arrParams.Add("@Area", strArea);
            arrParams.Add("@Type", strType);
            arrParams.Add("@Severity", strSeverity);
            int intRetval = (int)SqlData.RunSql("EDIIDM", "export.spInsertStageInspectionDuplicate", arrParams, CommandType.StoredProcedure)["@RETURN_VALUE"];

            return intRetval;

        }
        #endregion
        #region InsertStageInspectionBatch
        public static int InsertStageInspectionBatch(Int32 intStageInspectionID, Int32 intPartnerID)
        {
            Hashtable arrParams = new Hashtable(2);
            arrParams.Add("@StageInspectionID", intStageInspectionID);
            arrParams.Add("@EDIPartnerID", intPartnerID);
            int intReturn = (int)SqlData.RunSql("EDIIDM", "export.spInsertStageInspectionBatch", arrParams, CommandType.StoredProcedure)["@RETURN_VALUE"];
            return intReturn;
        }
        #endregion
        #region UpdateDamageEDISent
        /// <summary>
        /// Sends only the damage ID to dbo.spDamageUpdateSentFlag under "IDM", not "EDIIDM" like
        /// the staging calls, and returns the procedure's int result.
        /// </summary>
        public static int UpdateDamageEDIDateSent(int intDamageID)
        {
            Hashtable arrParams = new Hashtable(1);
            arrParams.Add("@DamageID", intDamageID);
            int intReturn = (int)SqlData.RunSql("IDM", "dbo.spDamageUpdateSentFlag", arrParams, CommandType.StoredProcedure)["@RETURN_VALUE"];
            return intReturn;
           
        }
        #endregion     
    }
}

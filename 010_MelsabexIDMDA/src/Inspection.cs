/*
 * Asks the IDM database to create an inspection for a vehicle header held by a given possessor.
 * Flags choose whether origin and destination are checked, and a survey type ID is passed with
 * them. The short overload forwards to the full one, so both reach the same stored procedure.
 */
using System;
using System.Data;
using System.Collections;

using Melsabex.Library;
using Melsabex.Data;

namespace Melsabex.IDM.DA
{
    public class Inspection
    {
        #region Create
        public static void InspectionCreateByPossessorIDVinHeaderID(
            int intVINHeaderID
            , int intPossessorID
            , Boolean blnCheckOrigin
            , Boolean blnCheckDestination
            , int intSurveyTypeID)
        {
            // Carrier 0 and false fill the two parameters this overload lacks, so changing them
            // alters the behaviour of every caller of the short form.
            InspectionCreateByPossessorIDVinHeaderID(
                    intVINHeaderID
                    , intPossessorID
                    , blnCheckOrigin
                    , blnCheckDestination
                    , intSurveyTypeID
                    , 0
                    , false);
        }

        public static void InspectionCreateByPossessorIDVinHeaderID(
            int intVINHeaderID
            , int intPossessorID
            , Boolean blnCheckOrigin
            , Boolean blnCheckDestination
            , int intSurveyTypeID
            , int intCarrierID
            , Boolean blnFindExistingOriginRail
            )
        {
            Hashtable parmList = new Hashtable();
            parmList.Add("@PossessorID", intPossessorID);
            parmList.Add("@VinHeaderID", intVINHeaderID);
            parmList.Add("@CheckOrigin", blnCheckOrigin);
            parmList.Add("@CheckDest", blnCheckDestination);
            parmList.Add("@SurveyTypeID", intSurveyTypeID);
            parmList.Add("@CarrierID", intCarrierID);
            parmList.Add("@FindExistingOriginRail", blnFindExistingOriginRail);
            SqlData.RunSql("IDM", "spInspectionCreateByPossessorIDVinHeaderID", parmList, CommandType.StoredProcedure);
        }
        #endregion
    }
}

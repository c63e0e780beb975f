/*
 * Wraps the "IDM" stored procedures for carriers, possessors, vessels and VIN history as static
 * calls. Each method builds a fresh Hashtable keyed by the procedure's parameter names and passes
 * it to SqlData.RunSql as a stored-procedure call. It then either ignores the result or reads one
 * entry from it, usually "@RETURN_VALUE" unboxed to int, which throws unless that entry is a boxed
 * int. The class has no fields, so calls share no state in this code. FetchCurrentPossessor and
 * AddPossessor are overloads that differ in which procedure they call or which parameters they
 * send.
 */
using System;
using System.Collections;
using System.Data;
using Melsabex.Data;
using System.Data.SqlClient;
using Melsabex.Library;

namespace Melsabex.IDM.DA
{

	public class Carrier
	{

        #region CarrierAdd
        /// <summary>
        /// Sends the SCAC and EDI partner ID to spCarrierAdd and returns the procedure's int return
        /// value.
        /// </summary>
        public static int CarrierAdd(String strSCAC, int intEDIPartnerID)
        {
            // Run stored procedure and retrieve returned data
            int intReturn;
            Hashtable arrParams;

            arrParams = new Hashtable();
            arrParams.Add("@SCAC", strSCAC);
            arrParams.Add("@EDIPartnerID", intEDIPartnerID);

            intReturn = (int)SqlData.RunSql("IDM", "spCarrierAdd", arrParams, CommandType.StoredProcedure)["@RETURN_VALUE"];
            return intReturn;
        }
        #endregion

        #region FetchCurrentPossessor
        /// <summary>
        /// First of three overloads that look up a current possessor. This one narrows by departure
        /// date as well as both names and calls spFetchCurrentPossesorByDepartureDate. Each
        /// overload names its own procedure, so every name here must exist in the database exactly
        /// as written.
        /// </summary>
        public static int FetchCurrentPossessor(int intCompanyID, int intDestinationID, String strName1, String strName2, DateTime dtmDepartureDate)
        {
            // Run stored procedure and retrieve returned data
            int intReturn;
            Hashtable arrParams;

            arrParams = new Hashtable();
            arrParams.Add("@CompanyID", intCompanyID);
            arrParams.Add("@DestinationID", intDestinationID);
            arrParams.Add("@Name1", strName1);
            arrParams.Add("@Name2", strName2);
            arrParams.Add("@DepartureDate", dtmDepartureDate);

            intReturn = (int)SqlData.RunSql("IDM", "spFetchCurrentPossesorByDepartureDate", arrParams, CommandType.StoredProcedure)["@RETURN_VALUE"];
            return intReturn;
        }
        /// <summary>
        /// Same lookup without a departure date: company, destination and both names go to
        /// spFetchCurrentPossesor.
        /// </summary>
        public static int FetchCurrentPossessor(int intCompanyID, int intDestinationID, String strName1, String strName2)
        {
            // Run stored procedure and retrieve returned data
            int intReturn;
            Hashtable arrParams;

            arrParams = new Hashtable();
            arrParams.Add("@CompanyID", intCompanyID);
            arrParams.Add("@DestinationID", intDestinationID);
            arrParams.Add("@Name1", strName1);
            arrParams.Add("@Name2", strName2);

            intReturn = (int)SqlData.RunSql("IDM", "spFetchCurrentPossesor", arrParams, CommandType.StoredProcedure)["@RETURN_VALUE"];
            return intReturn;
        }
        /// <summary>
        /// Only Name1 is sent, with no Name2 or date, to a third procedure. If several possessors
        /// share a Name1, that procedure decides which one comes back, not this code.
        /// </summary>
        public static int FetchCurrentPossessor(int intCompanyID, int intDestinationID, String strName1)
        {
            // Run stored procedure and retrieve returned data
            int intReturn;
            Hashtable arrParams;

            arrParams = new Hashtable();
            arrParams.Add("@CompanyID", intCompanyID);
            arrParams.Add("@DestinationID", intDestinationID);
            arrParams.Add("@Name1", strName1);

            intReturn = (int)SqlData.RunSql("IDM", "spFetchCurrentPossessorByName1", arrParams, CommandType.StoredProcedure)["@RETURN_VALUE"];
            return intReturn;
        }
        /// <summary>
        /// Short form of the possessor insert. It sends nine values to spPossessorInsert exactly as
        /// given, with no ToDBNull conversion. The long overload calls the same procedure with more
        /// parameters, so this call works only if those extra parameters have defaults in the
        /// procedure.
        /// </summary>
        public static int AddPossessor(int intCompanyID, int intPossessorTypeID, int intOriginID, int intDestinationID, String strName1, String strName2, int intVesselID, DateTime dtmDepartureDate, bool blnEDIOnHold)
        {
            // Run stored procedure and retrieve returned data
            int intReturn;
            Hashtable arrParams;

            arrParams = new Hashtable();
            arrParams.Add("@CompanyID", intCompanyID);
            arrParams.Add("@PossessorTypeID", intPossessorTypeID);
            arrParams.Add("@OriginID", intOriginID);
            arrParams.Add("@DestinationID", intDestinationID);
            arrParams.Add("@Name1", strName1);
            arrParams.Add("@Name2", strName2);
            arrParams.Add("@VesselID", intVesselID);
            arrParams.Add("@DepartureDate", dtmDepartureDate);
            arrParams.Add("@EDIOnHold", blnEDIOnHold);

            intReturn = (int)SqlData.RunSql("IDM", "spPossessorInsert", arrParams, CommandType.StoredProcedure)["@RETURN_VALUE"];
            return intReturn;
        }

        public static int AddPossessor(int intCompanyID, int intPossessorTypeID, int intOriginID, int intDestinationID, String strModeIdentifier, String strTripNumber, int intVesselID, DateTime dtmDepartureDate, DateTime dtmArrivalDate, String strBOL, String strSecurement1, String strSecurement2, String strSecurement3, String strCustom1, String strCustom2, String strCustom3, String strCustom4, String strAgentOperator, String strOwner, String strStevedoreCompany, String strEmployeeComments, String strCustomerComments, bool blnRequestCLM, bool blnEDIOnHold, DateTime dtmETADate)
        {
            // Run stored procedure and retrieve returned data
            int intReturn;
            Hashtable arrParams;

            arrParams = new Hashtable();
            arrParams.Add("@CompanyID", intCompanyID);
            arrParams.Add("@PossessorTypeID", intPossessorTypeID);
            arrParams.Add("@OriginID", intOriginID);
            arrParams.Add("@DestinationID", intDestinationID);
            arrParams.Add("@Name1", strModeIdentifier);
            arrParams.Add("@Name2", strTripNumber);
            arrParams.Add("@VesselID", intVesselID);
            arrParams.Add("@DepartureDate", dtmDepartureDate);
            // Arrival date, the free-text fields and the ETA date pass through ToDBNull from
            // Melsabex.Library. The IDs, names, departure date and both flags do not, so those are
            // sent exactly as given.
            arrParams.Add("@ArrivalDate", dtmArrivalDate.ToDBNull());
            arrParams.Add("@BOL", strBOL.ToDBNull());
            arrParams.Add("@Securement1", strSecurement1.ToDBNull());
            arrParams.Add("@Securement2", strSecurement2.ToDBNull());
            arrParams.Add("@Securement3", strSecurement3.ToDBNull());
            arrParams.Add("@Custom1", strCustom1.ToDBNull());
            arrParams.Add("@Custom2", strCustom2.ToDBNull());
            arrParams.Add("@Custom3", strCustom3.ToDBNull());
            arrParams.Add("@Custom4", strCustom4.ToDBNull());
            arrParams.Add("@AgentOperator", strAgentOperator.ToDBNull());
            arrParams.Add("@Owner", strOwner.ToDBNull());
            arrParams.Add("@StevedoreCompany", strStevedoreCompany.ToDBNull());
            arrParams.Add("@EmployeeComments", strEmployeeComments.ToDBNull());
            arrParams.Add("@CustomerComments", strCustomerComments.ToDBNull());
            arrParams.Add("@RequestCLM", blnRequestCLM);
            arrParams.Add("@EDIOnHold", blnEDIOnHold);
            arrParams.Add("@ETADate", dtmETADate.ToDBNull());

            intReturn = (int)SqlData.RunSql("IDM", "spPossessorInsert", arrParams, CommandType.StoredProcedure)["@RETURN_VALUE"];
            return intReturn;
        }
        #endregion

        #region ExportRailPossessorPrestage
        /// <summary>
        /// Runs spExportRailPossessorPreStage for one company and possessor; the result of RunSql
        /// is not read.
        /// </summary>
        public static void ExportRailPossessorPreStage(int intCompanyID, int intPossessorID)
        {
            // Declare local variables
            Hashtable arrParams;

            // Run the stored procedure and return data
            arrParams = new Hashtable();
            arrParams.Add("@CompanyID", intCompanyID);
            arrParams.Add("@PossessorID", intPossessorID);
            SqlData.RunSql("IDM", "spExportRailPossessorPreStage", arrParams, CommandType.StoredProcedure);
        }
        #endregion
        #region GetCarrierSCACByInboundCarrierSCAC
        public static String GetCarrierSCACByInboundCarrierSCAC(int intEDIPartnerID, String strCarrierSCAC)
        {
            // Run stored procedure and retrieve returned data
            // Return Carrier SCAC
            string strReturn;
            Hashtable arrParams;

            arrParams = new Hashtable();
            arrParams.Add("@EDIPartnerID", intEDIPartnerID);
            arrParams.Add("@SCAC", strCarrierSCAC);

            // Unlike the other lookups, this reads the "@ReturnValue" entry rather than
            // "@RETURN_VALUE" and casts it to string. A reference cast of null gives null instead
            // of throwing, but any non-string value throws InvalidCastException.
            strReturn = (string)SqlData.RunSql("IDM", "spGetCarrierSCACByInboundCarrierSCAC", arrParams, CommandType.StoredProcedure)["@ReturnValue"];
            return strReturn;
        }
        #endregion
        #region GetCarrierIDBySCAC
        /// <summary>
        /// Argument order is SCAC first and partner ID second, the reverse of
        /// GetCarrierSCACByInboundCarrierSCAC, although both send the same two parameter names.
        /// </summary>
        public static int GetCarrierIDBySCAC(String strCarrierSCAC, int intEDIPartnerID)
        {
            // Run stored procedure and retrieve returned data

            int intReturn;
            Hashtable arrParams;

            arrParams = new Hashtable();
            arrParams.Add("@EDIPartnerID", intEDIPartnerID);
            arrParams.Add("@SCAC", strCarrierSCAC);

            intReturn = (int)SqlData.RunSql("IDM", "spCarrierIDGetBySCAC", arrParams, CommandType.StoredProcedure)["@RETURN_VALUE"];
            return intReturn;
        }
        #endregion
        #region VesselIDFetchByModeIdentifier

        /// <summary>
        /// Sends only the mode identifier to spVesselIDGetByModeIdentifier and passes the
        /// procedure's int return value back as the vessel ID.
        /// </summary>
        public static int VesselIDFetchByModeIdentifier(String strModeIdentifier)
        {
            // Run stored procedure and retrieve returned data

            int intReturn;
            Hashtable arrParams;

            arrParams = new Hashtable();
            arrParams.Add("@ModeIdentifier", strModeIdentifier);

            intReturn = (int)SqlData.RunSql("IDM", "spVesselIDGetByModeIdentifier", arrParams, CommandType.StoredProcedure)["@RETURN_VALUE"];
            return (intReturn);
        }
        #endregion

        #region VinHistoryAdd
        /// <summary>
        /// Sends a VIN header, a possessor and a unit position to spVinHistoryAdd.
        /// VinHistoryAddFromEDI takes the same three arguments and differs only in the procedure it
        /// calls, so choosing between them decides which procedure's rules apply.
        /// </summary>
        public static int VinHistoryAdd(int intVINHeaderID, int intPossessorID, String strUnitPosition)
        {

            // Run stored procedure and retrieve returned data
            int intReturn;
            Hashtable arrParams;

            arrParams = new Hashtable();
            arrParams.Add("@VinHeaderID", intVINHeaderID);
            arrParams.Add("@PossessorID", intPossessorID);
            arrParams.Add("@UnitPosition", strUnitPosition);

            intReturn = (int)SqlData.RunSql("IDM", "spVinHistoryAdd", arrParams, CommandType.StoredProcedure)["@RETURN_VALUE"];
            return intReturn;
        }
        #endregion

        #region PossessorUpdateTripNumber
        /// <summary>
        /// Sends a possessor ID and a new trip number to spUpdatePossessorTripNumber; no return
        /// value is read.
        /// </summary>
        public static void PossessorUpdateTripNumber(int intPossessorID, String strTripNumber)
        {
            Hashtable arrParams;

            arrParams = new Hashtable();
            arrParams.Add("@PossessorID", intPossessorID);
            arrParams.Add("@TripNumber", strTripNumber);

            SqlData.RunSql("IDM", "spUpdatePossessorTripNumber", arrParams, CommandType.StoredProcedure);
        }
        #endregion
        #region VinHistoryAddFromEDI
        /// <summary>
        /// Same three values as VinHistoryAdd, sent to spVinHistoryAddFromEDI instead.
        /// </summary>
        public static int VinHistoryAddFromEDI(int intVINHeaderID, int intPossessorID, String strUnitPosition)
        {

            // Run stored procedure and retrieve returned data
            int intReturn;
            Hashtable arrParams;

            arrParams = new Hashtable();
            arrParams.Add("@VinHeaderID", intVINHeaderID);
            arrParams.Add("@PossessorID", intPossessorID);
            arrParams.Add("@UnitPosition", strUnitPosition);

            intReturn = (int)SqlData.RunSql("IDM", "spVinHistoryAddFromEDI", arrParams, CommandType.StoredProcedure)["@RETURN_VALUE"];
            return intReturn;
        }
        #endregion
	}
}

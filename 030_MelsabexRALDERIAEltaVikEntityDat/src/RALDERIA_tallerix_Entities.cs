/*
 * Exposes database functions as typed methods on the context. Each method turns its C# arguments
 * into named ObjectParameters and runs the function through the base ExecuteFunction. The fetch
 * methods return rows of a per-function result type, the reject and sign-off methods return
 * nullable integers, and the update methods take a report ID, some text and a user ID. Every
 * argument follows the same rule: a value becomes a valued parameter, and null becomes a parameter
 * that carries only its type. Results are read through this context, so it has to stay undisposed
 * until they have been enumerated.
 */
namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    using System;
    using System.Data.Objects;
    using System.Data.Objects.DataClasses;
    using System.Data.EntityClient;
    using System.Xml.Serialization;
    
    public partial class RALDERIA_tallerix_Entities
    {
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.tallerix_sp21ReportMasterDetailsFetch_Result> tallerix_sp21ReportMasterDetailsFetch(Nullable<int> vehicleID, Nullable<int> inspectionID)
        {
            // The name VehicleID must match the parameter on the function import, because
            // parameters are bound by name and not by their position in the argument list.
            ObjectParameter vehicleIDParameter;
            if (vehicleID.HasValue)
            {
                vehicleIDParameter = new ObjectParameter("VehicleID", vehicleID);
            }
            else
            {
                // With no value, the parameter is created from its type alone, so the parameter
                // stays typed as int and passes null. For example, vehicleID = 7 gives VehicleID =
                // 7, and vehicleID = null gives a typed null VehicleID.
                vehicleIDParameter = new ObjectParameter("VehicleID", typeof(int));
            }
    
            // The second parameter follows the same value-or-typed-null rule, so a call can supply
            // both, either or neither of the two IDs.
            ObjectParameter inspectionIDParameter;
            if (inspectionID.HasValue)
            {
                inspectionIDParameter = new ObjectParameter("InspectionID", inspectionID);
            }
            else
            {
                inspectionIDParameter = new ObjectParameter("InspectionID", typeof(int));
            }
            // ExecuteFunction runs the function when called and returns a result that can be
            // enumerated only once; copy it to a list if the rows are needed more than once.
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.tallerix_sp21ReportMasterDetailsFetch_Result>("tallerix_sp21ReportMasterDetailsFetch", vehicleIDParameter, inspectionIDParameter);
        }

        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.tallerix_spCommentsFetchByReportID_Result> tallerix_spCommentsFetchByReportID(Nullable<int> report21ID)
        {
            // The key is named Report21ID here and in the other by-report fetch, sign-off and
            // reject methods, but ReportID in the update methods further down.
            ObjectParameter report21IDParameter;
            if (report21ID.HasValue)
            {
                report21IDParameter = new ObjectParameter("Report21ID", report21ID);
            }
            else
            {
                // A missing report ID is still sent, as a typed null, instead of the parameter
                // being left out.
                report21IDParameter = new ObjectParameter("Report21ID", typeof(int));
            }
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.tallerix_spCommentsFetchByReportID_Result>("tallerix_spCommentsFetchByReportID", report21IDParameter);
        }

        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.tallerix_spCommentsFetchByVehicleID_Result> tallerix_spCommentsFetchByVehicleID(Nullable<int> vehicleID)
        {
            // This comments fetch is keyed by vehicle instead of by report, and its rows have
            // their own result type, separate from the by-report comments result.
            ObjectParameter vehicleIDParameter;
            if (vehicleID.HasValue)
            {
                vehicleIDParameter = new ObjectParameter("VehicleID", vehicleID);
            }
            else
            {
                vehicleIDParameter = new ObjectParameter("VehicleID", typeof(int));
            }
            // The function name string must match the imported function exactly; any row shaping
            // is done by the database and the result type.
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.tallerix_spCommentsFetchByVehicleID_Result>("tallerix_spCommentsFetchByVehicleID", vehicleIDParameter);
        }

        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.tallerix_spInYardFetchByReportID_Result> tallerix_spInYardFetchByReportID(Nullable<int> report21ID)
        {
            // In-yard and on-board data each come from a separate function, although both take the
            // same single Report21ID argument.
            ObjectParameter report21IDParameter;
            if (report21ID.HasValue)
            {
                report21IDParameter = new ObjectParameter("Report21ID", report21ID);
            }
            else
            {
                report21IDParameter = new ObjectParameter("Report21ID", typeof(int));
            }
            // Rows map to the in-yard result type, and each row becomes one object as the result
            // is enumerated.
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.tallerix_spInYardFetchByReportID_Result>("tallerix_spInYardFetchByReportID", report21IDParameter);
        }

        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.tallerix_spOnBoardRailFetchByReportID_Result> tallerix_spOnBoardRailFetchByReportID(Nullable<int> report21ID)
        {
            // Same single-key pattern as the in-yard fetch: a value gives a valued parameter, null
            // gives a typed null.
            ObjectParameter report21IDParameter;
            if (report21ID.HasValue)
            {
                report21IDParameter = new ObjectParameter("Report21ID", report21ID);
            }
            else
            {
                report21IDParameter = new ObjectParameter("Report21ID", typeof(int));
            }
            // The returned rows come from the on-board function only; merging them with in-yard
            // data is left to the caller.
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.tallerix_spOnBoardRailFetchByReportID_Result>("tallerix_spOnBoardRailFetchByReportID", report21IDParameter);
        }

        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.tallerix_spLocationOffLoadCompanyFetch_Result> tallerix_spLocationOffLoadCompanyFetch()
        {
            // This function takes no arguments, so ExecuteFunction is called with the function
            // name alone and every row it returns is passed back.
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.tallerix_spLocationOffLoadCompanyFetch_Result>("tallerix_spLocationOffLoadCompanyFetch");
        }

        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.tallerix_spFetchPendingMelsabexSignOff_Result> tallerix_spFetchPendingMelsabexSignOff()
        {
            // Reports awaiting Melsabex sign-off come from a separate procedure from the general
            // pending list below. The two results have different row types and must not be merged.
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.tallerix_spFetchPendingMelsabexSignOff_Result>("tallerix_spFetchPendingMelsabexSignOff");
        }

        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.tallerix_spFetchPendingSignOff_Result> tallerix_spFetchPendingSignOff()
        {
            // This call has no parameters; the set of pending reports is chosen entirely on the
            // database side.
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.tallerix_spFetchPendingSignOff_Result>("tallerix_spFetchPendingSignOff");
        }

        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<Nullable<int>> tallerix_sp21ReportMasterMelsabexReject_EF(Nullable<int> report21ID, string signOffName, string comments)
        {
            // Reject returns a nullable int result, not entity rows, so callers read the value, or
            // null, from the first element of the result.
            ObjectParameter report21IDParameter;
            if (report21ID.HasValue)
            {
                report21IDParameter = new ObjectParameter("Report21ID", report21ID);
            }
            else
            {
                report21IDParameter = new ObjectParameter("Report21ID", typeof(int));
            }
    
            // Strings need no HasValue check; a null reference is the missing case and is sent as
            // a typed null string.
            ObjectParameter signOffNameParameter;
            if (signOffName != null)
            {
                signOffNameParameter = new ObjectParameter("SignOffName", signOffName);
            }
            else
            {
                // The typeof(string) form keeps the parameter declared even when no sign-off name
                // is given.
                signOffNameParameter = new ObjectParameter("SignOffName", typeof(string));
            }
    
            // Comments use the same null rule, so an empty string is sent as it is, while null
            // becomes a typed null.
            ObjectParameter commentsParameter;
            if (comments != null)
            {
                commentsParameter = new ObjectParameter("Comments", comments);
            }
            else
            {
                commentsParameter = new ObjectParameter("Comments", typeof(string));
            }
            // The three parameters are passed in the same order as the method arguments, and each
            // is bound by its name.
            return base.ExecuteFunction<Nullable<int>>("tallerix_sp21ReportMasterMelsabexReject_EF", report21IDParameter, signOffNameParameter, commentsParameter);
        }

        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<Nullable<int>> tallerix_sp21ReportMasterMelsabexSignOff_EF(Nullable<int> report21ID, string signOffName, string comments)
        {
            // Sign-off has the same signature and parameter names as reject; the two differ only
            // in the function they call.
            ObjectParameter report21IDParameter;
            if (report21ID.HasValue)
            {
                report21IDParameter = new ObjectParameter("Report21ID", report21ID);
            }
            else
            {
                report21IDParameter = new ObjectParameter("Report21ID", typeof(int));
            }
    
            // A sign-off name of null is still passed, as a typed null string, rather than causing
            // an exception here.
            ObjectParameter signOffNameParameter;
            if (signOffName != null)
            {
                signOffNameParameter = new ObjectParameter("SignOffName", signOffName);
            }
            else
            {
                signOffNameParameter = new ObjectParameter("SignOffName", typeof(string));
            }
    
            ObjectParameter commentsParameter;
            if (comments != null)
            {
                commentsParameter = new ObjectParameter("Comments", comments);
            }
            else
            {
                commentsParameter = new ObjectParameter("Comments", typeof(string));
            }
            // Like reject, this returns nullable integers; the result must be enumerated before
            // anything can be read from it.
            return base.ExecuteFunction<Nullable<int>>("tallerix_sp21ReportMasterMelsabexSignOff_EF", report21IDParameter, signOffNameParameter, commentsParameter);
        }

        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.tallerix_sp21ReportMasterUpdateInYardCommentsByID_Result> tallerix_sp21ReportMasterUpdateInYardCommentsByID(Nullable<int> reportID, string comments, Nullable<int> userID)
        {
            // The update methods take ReportID, not Report21ID; keep this name in step with the
            // function import or binding will fail.
            ObjectParameter reportIDParameter;
            if (reportID.HasValue)
            {
                reportIDParameter = new ObjectParameter("ReportID", reportID);
            }
            else
            {
                reportIDParameter = new ObjectParameter("ReportID", typeof(int));
            }
    
            // The comment text goes through unchanged; any length limit comes from the function's
            // parameter, not from this code.
            ObjectParameter commentsParameter;
            if (comments != null)
            {
                commentsParameter = new ObjectParameter("Comments", comments);
            }
            else
            {
                commentsParameter = new ObjectParameter("Comments", typeof(string));
            }
    
            // The user ID follows the nullable rule, so null passes a typed int null to the
            // function.
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(int));
            }
            // Even though it is an update, the call returns a typed result set that the caller has
            // to enumerate.
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.tallerix_sp21ReportMasterUpdateInYardCommentsByID_Result>("tallerix_sp21ReportMasterUpdateInYardCommentsByID", reportIDParameter, commentsParameter, userIDParameter);
        }

        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.tallerix_sp21ReportMasterUpdateLiabilityStatementByID_Result> tallerix_sp21ReportMasterUpdateLiabilityStatementByID(Nullable<int> reportID, string liabilityStatement, Nullable<int> userID)
        {
            ObjectParameter reportIDParameter;
            if (reportID.HasValue)
            {
                reportIDParameter = new ObjectParameter("ReportID", reportID);
            }
            else
            {
                reportIDParameter = new ObjectParameter("ReportID", typeof(int));
            }
    
            // The liability statement is the only text argument here and takes the place of
            // comments in the other update methods.
            ObjectParameter liabilityStatementParameter;
            if (liabilityStatement != null)
            {
                liabilityStatementParameter = new ObjectParameter("LiabilityStatement", liabilityStatement);
            }
            else
            {
                liabilityStatementParameter = new ObjectParameter("LiabilityStatement", typeof(string));
            }
    
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(int));
            }
            // Parameters are passed in report, statement, user order, matching the method
            // signature.
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.tallerix_sp21ReportMasterUpdateLiabilityStatementByID_Result>("tallerix_sp21ReportMasterUpdateLiabilityStatementByID", reportIDParameter, liabilityStatementParameter, userIDParameter);
        }

        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.tallerix_sp21ReportMasterUpdateOnBoardCommentsByID_Result> tallerix_sp21ReportMasterUpdateOnBoardCommentsByID(Nullable<int> reportID, string comments, Nullable<int> userID)
        {
            // The on-board update matches the in-yard update exactly except for the function it
            // calls and its result type.
            ObjectParameter reportIDParameter;
            if (reportID.HasValue)
            {
                reportIDParameter = new ObjectParameter("ReportID", reportID);
            }
            else
            {
                reportIDParameter = new ObjectParameter("ReportID", typeof(int));
            }
    
            ObjectParameter commentsParameter;
            if (comments != null)
            {
                commentsParameter = new ObjectParameter("Comments", comments);
            }
            else
            {
                commentsParameter = new ObjectParameter("Comments", typeof(string));
            }
    
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(int));
            }
            // The result type is specific to the on-board update and is not interchangeable with
            // the in-yard update's result.
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.tallerix_sp21ReportMasterUpdateOnBoardCommentsByID_Result>("tallerix_sp21ReportMasterUpdateOnBoardCommentsByID", reportIDParameter, commentsParameter, userIDParameter);
        }

        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.tallerix_sp21ReportMasterUpdatePictureCommentsByID_Result> tallerix_sp21ReportMasterUpdatePictureCommentsByID(Nullable<int> reportID, string comments, Nullable<int> userID)
        {
            // The picture-comments update is the last of the four update methods, all built on the
            // same report, text and user parameters.
            ObjectParameter reportIDParameter;
            if (reportID.HasValue)
            {
                reportIDParameter = new ObjectParameter("ReportID", reportID);
            }
            else
            {
                reportIDParameter = new ObjectParameter("ReportID", typeof(int));
            }
    
            ObjectParameter commentsParameter;
            if (comments != null)
            {
                commentsParameter = new ObjectParameter("Comments", comments);
            }
            else
            {
                // As with the other text arguments, a null comment becomes a typed null string
                // parameter.
                commentsParameter = new ObjectParameter("Comments", typeof(string));
            }
    
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(int));
            }
            // This runs the picture-comments function with all three parameters and returns its
            // typed result for the caller to enumerate.
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.tallerix_sp21ReportMasterUpdatePictureCommentsByID_Result>("tallerix_sp21ReportMasterUpdatePictureCommentsByID", reportIDParameter, commentsParameter, userIDParameter);
        }
    }
}

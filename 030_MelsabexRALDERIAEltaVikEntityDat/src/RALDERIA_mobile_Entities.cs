/*
 * Wraps a set of named database functions in typed methods on a context class, and fixes how every
 * instance of that context is set up. Each constructor forwards a connection and the shared
 * container name to the base context, then turns lazy loading on. Each query method builds one
 * ObjectParameter per argument, using a typed parameter with no value when the argument is null so
 * that the function still receives a null of the right type. It then passes the parameters, in the
 * order the method declares them, to the base ExecuteFunction under the function's exact name. The
 * methods share no state beyond the context itself, and the class imposes no order between them.
 * Each returns an ObjectResult for the caller to read through.
 */
using System;
using System.Data.EntityClient;
using System.Data.Objects;
using System.Data.Objects.DataClasses;
using Melsabex.RALDERIA;
using Melsabex.RALDERIA.EltaVik.Entity;

namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    /// <summary>
    /// Typed entry point to the mobile model: it holds the names used to open the model and has one
    /// method per mapped database function. The function name strings and parameter name strings in
    /// each method are matched at run time, not at compile time, so they must stay in step with the
    /// model's function import definitions.
    /// </summary>
    public class RALDERIA_mobile_Entities : BaseContext
    {
        /// <summary>
        /// Used as the connection argument by the parameterless constructor only. Its text is the
        /// same as ContainerName, but the two are separate constants, so changing one does not
        /// change the other.
        /// </summary>
        public const string ConnectionString = "RALDERIA_mobile_Entities";
        /// <summary>
        /// Default container name passed to every constructor's base call, so the bare function
        /// names given to ExecuteFunction below are resolved within this container.
        /// </summary>
        public const string ContainerName = "RALDERIA_mobile_Entities";

        #region Constructors

        /// <summary>
        /// Initialize a new RALDERIA_mobile_Entities object using the connection string found in the 'RALDERIA_mobile_Entities' section of the application configuration file.
        /// </summary>
        public RALDERIA_mobile_Entities()
            : base(ConnectionString, ContainerName)
        {
            // Runs in the body, after the base constructor has finished, so the setting holds from
            // the start of this instance's use. Each constructor repeats it, and a new constructor
            // needs the same line or lazy loading is left at whatever the base sets.
            ContextOptions.LazyLoadingEnabled = true;
        }

        /// <summary>
        /// Initialize a new RALDERIA_mobile_Entities object.
        /// </summary>
        public RALDERIA_mobile_Entities(string connectionString)
            : base(connectionString, ContainerName)
        {
            // The caller's string replaces the ConnectionString constant, but the container name
            // stays fixed, so the model it describes has to contain that container for the
            // function calls below to resolve.
            ContextOptions.LazyLoadingEnabled = true;
        }

        /// <summary>
        /// Initializes a new RALDERIA_mobile_Entities object using the connection information specified in the 'connection' parameter.
        /// </summary>
        public RALDERIA_mobile_Entities(EntityConnection connection)
            : base(connection, ContainerName)
        {
            // Takes an existing EntityConnection instead of a string. Lazy loading is enabled here
            // too, so all three constructors produce contexts with the same option.
            ContextOptions.LazyLoadingEnabled = true;
        }

        #endregion

        /// <summary>
        /// Calls the user activity insert function for a user and location pair and returns its
        /// single result column as nullable decimals. Example: (5, null) makes UserID carry the
        /// boxed int 5 and LocationID carry only the Int32 type, so the function receives 5 and a
        /// null.
        /// </summary>
        public ObjectResult<Nullable<global::System.Decimal>> mobile_spUserActivitySummaryLocationInsert(Nullable<global::System.Int32> userID, Nullable<global::System.Int32> locationID)
        {
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                // A nullable that has a value boxes to its plain int, so this parameter's type is
                // taken as Int32 from the value itself.
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                // The Type overload makes a parameter with no value. It still declares Int32, so
                // the call sends a typed null instead of leaving the argument out.
                userIDParameter = new ObjectParameter("UserID", typeof(global::System.Int32));
            }
    
            ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(global::System.Int32));
            }
            // The parameters follow the method's argument order, and the function name string must
            // match the function import exactly, or the call fails at run time.
            return base.ExecuteFunction<Nullable<global::System.Decimal>>("mobile_spUserActivitySummaryLocationInsert", userIDParameter, locationIDParameter);
        }

        /// <summary>
        /// Report over one user and a date range. Either date may be null and is then sent as a
        /// typed DateTime null. Nothing here checks that startDate comes before endDate; whatever
        /// pair is given is passed on as is.
        /// </summary>
        public ObjectResult<mobile_spRPTUserActivitySummaryLocation_Result> mobile_spRPTUserActivitySummaryLocation(Nullable<global::System.Int32> userID, Nullable<global::System.DateTime> startDate, Nullable<global::System.DateTime> endDate)
        {
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(global::System.Int32));
            }
    
            ObjectParameter startDateParameter;
            if (startDate.HasValue)
            {
                startDateParameter = new ObjectParameter("StartDate", startDate);
            }
            else
            {
                startDateParameter = new ObjectParameter("StartDate", typeof(global::System.DateTime));
            }
    
            ObjectParameter endDateParameter;
            if (endDate.HasValue)
            {
                endDateParameter = new ObjectParameter("EndDate", endDate);
            }
            else
            {
                endDateParameter = new ObjectParameter("EndDate", typeof(global::System.DateTime));
            }
            // Rows come back as mobile_spRPTUserActivitySummaryLocation_Result objects as the
            // result is enumerated. As with any ObjectResult, it can be enumerated only once, so
            // callers that need the rows twice should copy them into a list.
            return base.ExecuteFunction<mobile_spRPTUserActivitySummaryLocation_Result>("mobile_spRPTUserActivitySummaryLocation", userIDParameter, startDateParameter, endDateParameter);
        }

        /// <summary>
        /// Delete counterpart of mobile_spUserActivitySummaryLocationInsert, with the same two
        /// parameter names. It returns nullable ints rather than nullable decimals, so the two
        /// results cannot be handled as one type.
        /// </summary>
        public ObjectResult<Nullable<global::System.Int32>> mobile_spUserActivitySummaryLocationDeleteByUserIDLocationID(Nullable<global::System.Int32> userID, Nullable<global::System.Int32> locationID)
        {
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(global::System.Int32));
            }
    
            ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(global::System.Int32));
            }
            return base.ExecuteFunction<Nullable<global::System.Int32>>("mobile_spUserActivitySummaryLocationDeleteByUserIDLocationID", userIDParameter, locationIDParameter);
        }

        /// <summary>
        /// Fetch by a single user ID. A null userID still produces a parameter, so the function is
        /// always called with exactly one UserID argument.
        /// </summary>
        public ObjectResult<mobile_spUserActivitySummaryUserLocations_Result> mobile_spUserActivitySummaryUserLocations(Nullable<global::System.Int32> userID)
        {
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(global::System.Int32));
            }
            return base.ExecuteFunction<mobile_spUserActivitySummaryUserLocations_Result>("mobile_spUserActivitySummaryUserLocations", userIDParameter);
        }

        /// <summary>
        /// First of several lookups keyed by a VIN token string. Each one builds the same VINToken
        /// parameter and differs only in the function name and the result row type.
        /// </summary>
        public ObjectResult<mobile_spVINDetailsFetchByVINToken_Result> mobile_spVINDetailsFetchByVINToken(string vINToken)
        {
            ObjectParameter vINTokenParameter;
            // Only null takes the typed-null branch. An empty or whitespace string is a non-null
            // value and is sent exactly as given.
            if (vINToken != null)
            {
                vINTokenParameter = new ObjectParameter("VINToken", vINToken);
            }
            else
            {
                vINTokenParameter = new ObjectParameter("VINToken", typeof(string));
            }
            return base.ExecuteFunction<mobile_spVINDetailsFetchByVINToken_Result>("mobile_spVINDetailsFetchByVINToken", vINTokenParameter);
        }

        /// <summary>
        /// Same VINToken handling as mobile_spVINDetailsFetchByVINToken, but it calls the events
        /// function and returns its own row type.
        /// </summary>
        public ObjectResult<mobile_spVINDetailsFetchEventsByVINToken_Result> mobile_spVINDetailsFetchEventsByVINToken(string vINToken)
        {
            ObjectParameter vINTokenParameter;
            if (vINToken != null)
            {
                vINTokenParameter = new ObjectParameter("VINToken", vINToken);
            }
            else
            {
                vINTokenParameter = new ObjectParameter("VINToken", typeof(string));
            }
            return base.ExecuteFunction<mobile_spVINDetailsFetchEventsByVINToken_Result>("mobile_spVINDetailsFetchEventsByVINToken", vINTokenParameter);
        }

        /// <summary>
        /// Same VINToken handling again, against the work order function. The three token lookups
        /// are independent calls, and none of them depends on another having run first.
        /// </summary>
        public ObjectResult<mobile_spVINDetailsFetchWorkOrdersByVINToken_Result> mobile_spVINDetailsFetchWorkOrdersByVINToken(string vINToken)
        {
            ObjectParameter vINTokenParameter;
            if (vINToken != null)
            {
                vINTokenParameter = new ObjectParameter("VINToken", vINToken);
            }
            else
            {
                vINTokenParameter = new ObjectParameter("VINToken", typeof(string));
            }
            return base.ExecuteFunction<mobile_spVINDetailsFetchWorkOrdersByVINToken_Result>("mobile_spVINDetailsFetchWorkOrdersByVINToken", vINTokenParameter);
        }

        /// <summary>
        /// Same shape as the user activity delete above, but against the preferred location
        /// function. It too returns nullable ints.
        /// </summary>
        public ObjectResult<Nullable<global::System.Int32>> mobile_spUserPreferredLocationDeleteByUserIDLocationID(Nullable<global::System.Int32> userID, Nullable<global::System.Int32> locationID)
        {
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(global::System.Int32));
            }
    
            ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(global::System.Int32));
            }
            return base.ExecuteFunction<Nullable<global::System.Int32>>("mobile_spUserPreferredLocationDeleteByUserIDLocationID", userIDParameter, locationIDParameter);
        }

        /// <summary>
        /// Preferred location insert. Like every Insert method in this class, it returns a sequence
        /// of nullable decimals.
        /// </summary>
        public ObjectResult<Nullable<global::System.Decimal>> mobile_spUserPreferredLocationInsert(Nullable<global::System.Int32> userID, Nullable<global::System.Int32> locationID)
        {
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(global::System.Int32));
            }
    
            ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(global::System.Int32));
            }
            return base.ExecuteFunction<Nullable<global::System.Decimal>>("mobile_spUserPreferredLocationInsert", userIDParameter, locationIDParameter);
        }

        /// <summary>
        /// Fetches the preferred locations for one user. A null userID is passed through as a typed
        /// Int32 null rather than rejected here.
        /// </summary>
        public ObjectResult<mobile_spUserPreferredLocationsFetchByUserID_Result> mobile_spUserPreferredLocationsFetchByUserID(Nullable<global::System.Int32> userID)
        {
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(global::System.Int32));
            }
            return base.ExecuteFunction<mobile_spUserPreferredLocationsFetchByUserID_Result>("mobile_spUserPreferredLocationsFetchByUserID", userIDParameter);
        }

        /// <summary>
        /// Search taking a load ID, a VIN token and a user ID, any of which may be null. Each null
        /// becomes a typed null of its own declared type: Int32 for the two IDs and string for the
        /// token.
        /// </summary>
        public ObjectResult<mobile_spLoadSearch_Result> mobile_spLoadSearch(Nullable<global::System.Int32> loadID, string vINToken, Nullable<global::System.Int32> userID)
        {
            ObjectParameter loadIDParameter;
            if (loadID.HasValue)
            {
                loadIDParameter = new ObjectParameter("LoadID", loadID);
            }
            else
            {
                loadIDParameter = new ObjectParameter("LoadID", typeof(global::System.Int32));
            }
    
            ObjectParameter vINTokenParameter;
            if (vINToken != null)
            {
                vINTokenParameter = new ObjectParameter("VINToken", vINToken);
            }
            else
            {
                // The typed string null keeps the VINToken argument present even when the caller
                // searches by load ID or user ID alone.
                vINTokenParameter = new ObjectParameter("VINToken", typeof(string));
            }
    
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(global::System.Int32));
            }
            // The order is load, token, user, matching the method signature, not the alphabetical
            // order of the parameter names.
            return base.ExecuteFunction<mobile_spLoadSearch_Result>("mobile_spLoadSearch", loadIDParameter, vINTokenParameter, userIDParameter);
        }

        /// <summary>
        /// Five-argument report. excludeOutgates is a nullable bool, so besides true and false
        /// there is a third case, null, which is sent as a typed Boolean null.
        /// </summary>
        public ObjectResult<mobile_spRPTYardMorningReport_Result> mobile_spRPTYardMorningReport(Nullable<global::System.Int32> locationID, Nullable<global::System.DateTime> reportDate, Nullable<global::System.Int32> userID, Nullable<global::System.Int32> manufacturerID, Nullable<global::System.Boolean> excludeOutgates)
        {
            ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(global::System.Int32));
            }
    
            ObjectParameter reportDateParameter;
            if (reportDate.HasValue)
            {
                reportDateParameter = new ObjectParameter("ReportDate", reportDate);
            }
            else
            {
                reportDateParameter = new ObjectParameter("ReportDate", typeof(global::System.DateTime));
            }
    
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(global::System.Int32));
            }
    
            ObjectParameter manufacturerIDParameter;
            if (manufacturerID.HasValue)
            {
                manufacturerIDParameter = new ObjectParameter("ManufacturerID", manufacturerID);
            }
            else
            {
                manufacturerIDParameter = new ObjectParameter("ManufacturerID", typeof(global::System.Int32));
            }
    
            ObjectParameter excludeOutgatesParameter;
            if (excludeOutgates.HasValue)
            {
                // When set, the flag's boxed value is a plain bool, so the parameter is typed
                // Boolean from the value.
                excludeOutgatesParameter = new ObjectParameter("ExcludeOutgates", excludeOutgates);
            }
            else
            {
                excludeOutgatesParameter = new ObjectParameter("ExcludeOutgates", typeof(global::System.Boolean));
            }
            // All five parameters are passed in signature order: location, report date, user,
            // manufacturer, exclude flag.
            return base.ExecuteFunction<mobile_spRPTYardMorningReport_Result>("mobile_spRPTYardMorningReport", locationIDParameter, reportDateParameter, userIDParameter, manufacturerIDParameter, excludeOutgatesParameter);
        }

        /// <summary>
        /// Another VIN token lookup with the same null handling as the others. Only the function
        /// name and the result row type differ.
        /// </summary>
        public ObjectResult<mobile_spVINDetailsPrebayEventsByVINToken_Result> mobile_spVINDetailsPrebayEventsByVINToken(string vINToken)
        {
            ObjectParameter vINTokenParameter;
            if (vINToken != null)
            {
                vINTokenParameter = new ObjectParameter("VINToken", vINToken);
            }
            else
            {
                vINTokenParameter = new ObjectParameter("VINToken", typeof(string));
            }
            return base.ExecuteFunction<mobile_spVINDetailsPrebayEventsByVINToken_Result>("mobile_spVINDetailsPrebayEventsByVINToken", vINTokenParameter);
        }

        /// <summary>
        /// Looks up by the VIN string and a carrier ID. The parameter is named VIN, not VINToken,
        /// so this method is not interchangeable with the token-based methods even though both take
        /// a string.
        /// </summary>
        public ObjectResult<mobile_spLoadVehicleFetchMostRecentByVINCarrierID_Result> mobile_spLoadVehicleFetchMostRecentByVINCarrierID(string vIN, Nullable<global::System.Int32> carrierID)
        {
            ObjectParameter vINParameter;
            if (vIN != null)
            {
                // A non-null VIN, even an empty one, is sent as a value. Only null falls through
                // to the typed string null.
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
    
            ObjectParameter carrierIDParameter;
            if (carrierID.HasValue)
            {
                carrierIDParameter = new ObjectParameter("CarrierID", carrierID);
            }
            else
            {
                carrierIDParameter = new ObjectParameter("CarrierID", typeof(global::System.Int32));
            }
            return base.ExecuteFunction<mobile_spLoadVehicleFetchMostRecentByVINCarrierID_Result>("mobile_spLoadVehicleFetchMostRecentByVINCarrierID", vINParameter, carrierIDParameter);
        }

        /// <summary>
        /// Dashboard report over a date range and a user. The start parameter is named BeginDate
        /// here, not StartDate, so each method's parameter names must be kept as they are.
        /// </summary>
        public ObjectResult<mobile_spRPTDriveawayDashboard_Result> mobile_spRPTDriveawayDashboard(Nullable<global::System.DateTime> beginDate, Nullable<global::System.DateTime> endDate, Nullable<global::System.Int32> userID)
        {
            ObjectParameter beginDateParameter;
            if (beginDate.HasValue)
            {
                beginDateParameter = new ObjectParameter("BeginDate", beginDate);
            }
            else
            {
                beginDateParameter = new ObjectParameter("BeginDate", typeof(global::System.DateTime));
            }
    
            ObjectParameter endDateParameter;
            if (endDate.HasValue)
            {
                endDateParameter = new ObjectParameter("EndDate", endDate);
            }
            else
            {
                endDateParameter = new ObjectParameter("EndDate", typeof(global::System.DateTime));
            }
    
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(global::System.Int32));
            }
            // Parameters go in signature order: begin date, end date, user.
            return base.ExecuteFunction<mobile_spRPTDriveawayDashboard_Result>("mobile_spRPTDriveawayDashboard", beginDateParameter, endDateParameter, userIDParameter);
        }

        /// <summary>
        /// Six-argument dashboard query mixing ints, dates and a nullable bool. Each argument gets
        /// its own typed null when absent, so any combination of nulls still sends six parameters.
        /// </summary>
        public ObjectResult<mobile_spDriverProductivityDashboard_Result> mobile_spDriverProductivityDashboard(Nullable<global::System.Int32> userID, Nullable<global::System.Int32> locationID, Nullable<global::System.DateTime> dateRangeStart, Nullable<global::System.DateTime> dateRangeEnd, Nullable<global::System.Int32> eventID, Nullable<global::System.Boolean> showAllDrivers)
        {
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(global::System.Int32));
            }
    
            ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                // Three of this method's parameter names are written in lower camel case
                // (locationID, dateRangeStart, dateRangeEnd), while the rest are Pascal case. They
                // are sent exactly as written, so when editing, keep them matched to the names the
                // function import declares.
                locationIDParameter = new ObjectParameter("locationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("locationID", typeof(global::System.Int32));
            }
    
            ObjectParameter dateRangeStartParameter;
            if (dateRangeStart.HasValue)
            {
                dateRangeStartParameter = new ObjectParameter("dateRangeStart", dateRangeStart);
            }
            else
            {
                dateRangeStartParameter = new ObjectParameter("dateRangeStart", typeof(global::System.DateTime));
            }
    
            ObjectParameter dateRangeEndParameter;
            if (dateRangeEnd.HasValue)
            {
                dateRangeEndParameter = new ObjectParameter("dateRangeEnd", dateRangeEnd);
            }
            else
            {
                dateRangeEndParameter = new ObjectParameter("dateRangeEnd", typeof(global::System.DateTime));
            }
    
            ObjectParameter eventIDParameter;
            if (eventID.HasValue)
            {
                eventIDParameter = new ObjectParameter("EventID", eventID);
            }
            else
            {
                eventIDParameter = new ObjectParameter("EventID", typeof(global::System.Int32));
            }
    
            ObjectParameter showAllDriversParameter;
            if (showAllDrivers.HasValue)
            {
                // A null showAllDrivers is sent as a typed Boolean null, separate from an explicit
                // false.
                showAllDriversParameter = new ObjectParameter("ShowAllDrivers", showAllDrivers);
            }
            else
            {
                showAllDriversParameter = new ObjectParameter("ShowAllDrivers", typeof(global::System.Boolean));
            }
            // The six parameters are passed in signature order, starting with user and ending with
            // the show all drivers flag.
            return base.ExecuteFunction<mobile_spDriverProductivityDashboard_Result>("mobile_spDriverProductivityDashboard", userIDParameter, locationIDParameter, dateRangeStartParameter, dateRangeEndParameter, eventIDParameter, showAllDriversParameter);
        }

        /// <summary>
        /// Fetches rows for one location ID. A null location is passed through as a typed Int32
        /// null.
        /// </summary>
        public ObjectResult<mobile_spDriverLocationEventsFetchByLocationID_Result> mobile_spDriverLocationEventsFetchByLocationID(Nullable<global::System.Int32> locationID)
        {
            ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(global::System.Int32));
            }
            return base.ExecuteFunction<mobile_spDriverLocationEventsFetchByLocationID_Result>("mobile_spDriverLocationEventsFetchByLocationID", locationIDParameter);
        }

        /// <summary>
        /// The only method here with no arguments. It calls the function with an empty parameter
        /// list.
        /// </summary>
        public ObjectResult<mobile_spLANRERIAAuditFetchAllLocations_Result> mobile_spLANRERIAAuditFetchAllLocations()
        {
            return base.ExecuteFunction<mobile_spLANRERIAAuditFetchAllLocations_Result>("mobile_spLANRERIAAuditFetchAllLocations");
        }

        /// <summary>
        /// Fetch by location ID, using the same null handling as the other single-ID methods.
        /// </summary>
        public ObjectResult<mobile_spLANRERIAAuditTypeQuestionsFetchAllByLocationID_Result> mobile_spLANRERIAAuditTypeQuestionsFetchAllByLocationID(Nullable<global::System.Int32> locationID)
        {
            ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(global::System.Int32));
            }
            return base.ExecuteFunction<mobile_spLANRERIAAuditTypeQuestionsFetchAllByLocationID_Result>("mobile_spLANRERIAAuditTypeQuestionsFetchAllByLocationID", locationIDParameter);
        }

        /// <summary>
        /// Same single LocationID shape as the method above, against the audit types function.
        /// </summary>
        public ObjectResult<mobile_spLANRERIAAuditTypesFetchByLocationID_Result> mobile_spLANRERIAAuditTypesFetchByLocationID(Nullable<global::System.Int32> locationID)
        {
            ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(global::System.Int32));
            }
            return base.ExecuteFunction<mobile_spLANRERIAAuditTypesFetchByLocationID_Result>("mobile_spLANRERIAAuditTypesFetchByLocationID", locationIDParameter);
        }

        /// <summary>
        /// Inserts one answer under an audit header. The caller supplies the header ID, and nothing
        /// in this class links it to the result of mobile_spLANRERIAVehicleAuditHeaderInsert, so
        /// any order between the two calls is left to the caller.
        /// </summary>
        public ObjectResult<Nullable<global::System.Decimal>> mobile_spLANRERIAVehicleAuditDetailInsert(Nullable<global::System.Int32> lanreRiaVehicleAuditHeaderID, Nullable<global::System.Int32> questionID, string answer)
        {
            ObjectParameter lanreRiaVehicleAuditHeaderIDParameter;
            if (lanreRiaVehicleAuditHeaderID.HasValue)
            {
                // The C# argument is spelled lanreRiaVehicleAuditHeaderID, but the parameter sent
                // is named LANRERIAVehicleAuditHeaderID. Only the string affects the call.
                lanreRiaVehicleAuditHeaderIDParameter = new ObjectParameter("LANRERIAVehicleAuditHeaderID", lanreRiaVehicleAuditHeaderID);
            }
            else
            {
                lanreRiaVehicleAuditHeaderIDParameter = new ObjectParameter("LANRERIAVehicleAuditHeaderID", typeof(global::System.Int32));
            }
    
            ObjectParameter questionIDParameter;
            if (questionID.HasValue)
            {
                questionIDParameter = new ObjectParameter("QuestionID", questionID);
            }
            else
            {
                questionIDParameter = new ObjectParameter("QuestionID", typeof(global::System.Int32));
            }
    
            ObjectParameter answerParameter;
            // Answer is free text. Null becomes a typed string null, while an empty string is sent
            // as a value.
            if (answer != null)
            {
                answerParameter = new ObjectParameter("Answer", answer);
            }
            else
            {
                answerParameter = new ObjectParameter("Answer", typeof(string));
            }
            // Parameter order is header, question, answer, and the result is a nullable decimal
            // sequence like the other Insert methods.
            return base.ExecuteFunction<Nullable<global::System.Decimal>>("mobile_spLANRERIAVehicleAuditDetailInsert", lanreRiaVehicleAuditHeaderIDParameter, questionIDParameter, answerParameter);
        }

        /// <summary>
        /// Four-ID insert for an audit header. Any of the IDs may be null and is then sent as a
        /// typed Int32 null; nothing here requires a value.
        /// </summary>
        public ObjectResult<Nullable<global::System.Decimal>> mobile_spLANRERIAVehicleAuditHeaderInsert(Nullable<global::System.Int32> vehicleID, Nullable<global::System.Int32> locationID, Nullable<global::System.Int32> auditTypeID, Nullable<global::System.Int32> userID)
        {
            ObjectParameter vehicleIDParameter;
            if (vehicleID.HasValue)
            {
                vehicleIDParameter = new ObjectParameter("VehicleID", vehicleID);
            }
            else
            {
                vehicleIDParameter = new ObjectParameter("VehicleID", typeof(global::System.Int32));
            }
    
            ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(global::System.Int32));
            }
    
            ObjectParameter auditTypeIDParameter;
            if (auditTypeID.HasValue)
            {
                auditTypeIDParameter = new ObjectParameter("AuditTypeID", auditTypeID);
            }
            else
            {
                auditTypeIDParameter = new ObjectParameter("AuditTypeID", typeof(global::System.Int32));
            }
    
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(global::System.Int32));
            }
            // Parameters are passed in signature order: vehicle, location, audit type, user.
            return base.ExecuteFunction<Nullable<global::System.Decimal>>("mobile_spLANRERIAVehicleAuditHeaderInsert", vehicleIDParameter, locationIDParameter, auditTypeIDParameter, userIDParameter);
        }

        /// <summary>
        /// Audit location fetch filtered by one user ID, with the same typed-null handling for a
        /// missing ID.
        /// </summary>
        public ObjectResult<mobile_spLANRERIAAuditFetchAllLocationsByUserID_Result> mobile_spLANRERIAAuditFetchAllLocationsByUserID(Nullable<global::System.Int32> userID)
        {
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(global::System.Int32));
            }
            return base.ExecuteFunction<mobile_spLANRERIAAuditFetchAllLocationsByUserID_Result>("mobile_spLANRERIAAuditFetchAllLocationsByUserID", userIDParameter);
        }

        /// <summary>
        /// Yard monitor query by location and transportation mode. Both IDs are optional, and each
        /// one that is absent goes out as its own typed Int32 null.
        /// </summary>
        public ObjectResult<mobile_spCdMYardMonitorByLocationAndTransportationModeID_Result> mobile_spCdMYardMonitorByLocationAndTransportationModeID(Nullable<global::System.Int32> locationID, Nullable<global::System.Int32> transportationModeID)
        {
            ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(global::System.Int32));
            }
    
            ObjectParameter transportationModeIDParameter;
            if (transportationModeID.HasValue)
            {
                transportationModeIDParameter = new ObjectParameter("TransportationModeID", transportationModeID);
            }
            else
            {
                transportationModeIDParameter = new ObjectParameter("TransportationModeID", typeof(global::System.Int32));
            }
            // Both parameters are passed in signature order, location first, under the exact
            // function name.
            return base.ExecuteFunction<mobile_spCdMYardMonitorByLocationAndTransportationModeID_Result>("mobile_spCdMYardMonitorByLocationAndTransportationModeID", locationIDParameter, transportationModeIDParameter);
        }
    }
}

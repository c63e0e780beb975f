/*
 * Exposes stored-procedure function imports of the EDI export model as typed methods on this
 * partial context class, one method per function import. Each method turns its arguments into
 * ObjectParameter objects and passes them to the inherited ExecuteFunction under a fixed
 * function-import name. A supplied argument is sent as its value. A missing one becomes a
 * parameter that has a type but no value, so the procedure receives NULL. The methods keep no
 * state of their own and none calls another, so the order in which they run is left entirely to
 * their callers. Results come back as nullable integers, strings or generated result classes from
 * the Entity namespace.
 */
namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    using System;
    
    public partial class EDIFVSCMS_Export_Entities : BaseContext
    {
    
        /// <summary>
        /// Both string arguments use the null test found throughout the file. Any non-null value,
        /// including an empty string, is sent as it is, and only a null reference switches to the
        /// typed empty parameter.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spRailCarrierShipmentInformation404RailcarStageSelectEDIBatchIDByRailcarAndBOL(string railcar, string billOfLading)
        {
            // The type-only ObjectParameter constructor gives the parameter a string type but no
            // value, so Railcar arrives as NULL when railcar is null. The type is still needed
            // because a bare null carries nothing the framework could use to describe the
            // parameter.
            var railcarParameter = railcar != null ?
                new System.Data.Objects.ObjectParameter("Railcar", railcar) :
                new System.Data.Objects.ObjectParameter("Railcar", typeof(string));
    
            var billOfLadingParameter = billOfLading != null ?
                new System.Data.Objects.ObjectParameter("BillOfLading", billOfLading) :
                new System.Data.Objects.ObjectParameter("BillOfLading", typeof(string));
    
            // The function-import name must match the name declared in the model exactly, and the
            // parameter name strings above must match its parameter names. A mismatch on either
            // side shows up only at run time, not at compile time.
            return this.ExecuteFunction<Nullable<int>>("export_spRailCarrierShipmentInformation404RailcarStageSelectEDIBatchIDByRailcarAndBOL", railcarParameter, billOfLadingParameter);
        }
    
        /// <summary>
        /// The three nullable integers are tested independently, so any mix of supplied and missing
        /// values reaches the procedure. For example, (12, null, 5) sends EDIBatchID 12, LocationID
        /// NULL and ManufacturerID 5.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spR32BatchUnbatchedRecords(Nullable<int> eDIBatchID, Nullable<int> locationID, Nullable<int> manufacturerID)
        {
            // The Nullable<int> itself is passed as the value, which is only reached when HasValue
            // is true, so the stored value is a real integer in that branch.
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIBatchID", eDIBatchID) :
                new System.Data.Objects.ObjectParameter("EDIBatchID", typeof(int));
    
            var locationIDParameter = locationID.HasValue ?
                new System.Data.Objects.ObjectParameter("LocationID", locationID) :
                new System.Data.Objects.ObjectParameter("LocationID", typeof(int));
    
            var manufacturerIDParameter = manufacturerID.HasValue ?
                new System.Data.Objects.ObjectParameter("ManufacturerID", manufacturerID) :
                new System.Data.Objects.ObjectParameter("ManufacturerID", typeof(int));
    
            // The return is a sequence of nullable ints rather than one int. A caller wanting a
            // single value has to take the first element and handle both an empty sequence and a
            // null element.
            return this.ExecuteFunction<Nullable<int>>("export_spR32BatchUnbatchedRecords", eDIBatchIDParameter, locationIDParameter, manufacturerIDParameter);
        }
    
        /// <summary>
        /// Takes the same location and manufacturer filters as export_spR32BatchUnbatchedRecords
        /// but no batch ID, so both calls can be given identical filter values.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spR32CountUnbatchedRecords(Nullable<int> locationID, Nullable<int> manufacturerID)
        {
            var locationIDParameter = locationID.HasValue ?
                new System.Data.Objects.ObjectParameter("LocationID", locationID) :
                new System.Data.Objects.ObjectParameter("LocationID", typeof(int));
    
            var manufacturerIDParameter = manufacturerID.HasValue ?
                new System.Data.Objects.ObjectParameter("ManufacturerID", manufacturerID) :
                new System.Data.Objects.ObjectParameter("ManufacturerID", typeof(int));
    
            // As in every wrapper here, nothing is validated before the call, so a call with both
            // arguments null still executes the function import with two NULL parameters.
            return this.ExecuteFunction<Nullable<int>>("export_spR32CountUnbatchedRecords", locationIDParameter, manufacturerIDParameter);
        }
    
        /// <summary>
        /// A null eDIBatchID is not rejected here. The procedure still runs, with EDIBatchID set to
        /// NULL, and whatever it returns for that case is passed straight back.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spR32CountByEDIBatchID(Nullable<int> eDIBatchID)
        {
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIBatchID", eDIBatchID) :
                new System.Data.Objects.ObjectParameter("EDIBatchID", typeof(int));
    
            return this.ExecuteFunction<Nullable<int>>("export_spR32CountByEDIBatchID", eDIBatchIDParameter);
        }
    
        /// <summary>
        /// Unlike the integer-returning wrappers, this one materialises rows into the generated
        /// export_spR32LocationIDFetchUnbatched_Result class. The properties of that class have to
        /// line up with the columns the procedure returns.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spR32LocationIDFetchUnbatched_Result> export_spR32LocationIDFetchUnbatched(Nullable<int> eDIPartnerID)
        {
            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new System.Data.Objects.ObjectParameter("EDIPartnerID", typeof(int));
    
            // The ObjectResult wraps an open data reader. Enumerate it or dispose it before
            // issuing another command on the same connection, unless that connection allows
            // multiple active result sets.
            return this.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spR32LocationIDFetchUnbatched_Result>("export_spR32LocationIDFetchUnbatched", eDIPartnerIDParameter);
        }
    
        /// <summary>
        /// Builds its single parameter exactly as export_spR32CountByEDIBatchID does, with the same
        /// null behaviour; only the function-import name and the meaning of the returned integers
        /// differ.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spR32EDIBatchLocationIDXRefFetchLocationIDbyEDIBatchID(Nullable<int> eDIBatchID)
        {
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIBatchID", eDIBatchID) :
                new System.Data.Objects.ObjectParameter("EDIBatchID", typeof(int));
    
            return this.ExecuteFunction<Nullable<int>>("export_spR32EDIBatchLocationIDXRefFetchLocationIDbyEDIBatchID", eDIBatchIDParameter);
        }
    
        /// <summary>
        /// Has the same shape as export_spR32BatchUnbatchedRecords, but the third filter is an EDI
        /// partner ID instead of a manufacturer ID. Calls written for one therefore cannot be
        /// pointed at the other by changing the name alone.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spHold550BatchUnbatchedRecords(Nullable<int> eDIBatchID, Nullable<int> locationID, Nullable<int> eDIPartnerID)
        {
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIBatchID", eDIBatchID) :
                new System.Data.Objects.ObjectParameter("EDIBatchID", typeof(int));
    
            var locationIDParameter = locationID.HasValue ?
                new System.Data.Objects.ObjectParameter("LocationID", locationID) :
                new System.Data.Objects.ObjectParameter("LocationID", typeof(int));
    
            // The parameters are listed in signature order, batch then location then partner, and
            // that order is repeated in the ExecuteFunction call below.
            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new System.Data.Objects.ObjectParameter("EDIPartnerID", typeof(int));
    
            return this.ExecuteFunction<Nullable<int>>("export_spHold550BatchUnbatchedRecords", eDIBatchIDParameter, locationIDParameter, eDIPartnerIDParameter);
        }
    
        /// <summary>
        /// Mirrors export_spR32CountUnbatchedRecords with a partner ID in place of the manufacturer
        /// ID. For example, (3, null) sends LocationID 3 and EDIPartnerID NULL.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spHold550CountUnbatchedRecords(Nullable<int> locationID, Nullable<int> eDIPartnerID)
        {
            var locationIDParameter = locationID.HasValue ?
                new System.Data.Objects.ObjectParameter("LocationID", locationID) :
                new System.Data.Objects.ObjectParameter("LocationID", typeof(int));
    
            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new System.Data.Objects.ObjectParameter("EDIPartnerID", typeof(int));
    
            return this.ExecuteFunction<Nullable<int>>("export_spHold550CountUnbatchedRecords", locationIDParameter, eDIPartnerIDParameter);
        }
    
        /// <summary>
        /// The function-import name here contains HoldAdvice550 while its neighbours use Hold550.
        /// The string must stay exactly as written for the lookup in the model to succeed.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spHoldAdvice550CountByEDIBatchID(Nullable<int> eDIBatchID)
        {
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIBatchID", eDIBatchID) :
                new System.Data.Objects.ObjectParameter("EDIBatchID", typeof(int));
    
            return this.ExecuteFunction<Nullable<int>>("export_spHoldAdvice550CountByEDIBatchID", eDIBatchIDParameter);
        }
    
        /// <summary>
        /// None of the three IDs is checked. A call with all three null still executes the
        /// procedure with three NULL parameters, and the integers it yields are passed back
        /// unchanged.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spLANRERIAYardArrival2VPreStageInsert(Nullable<int> vehicleID, Nullable<int> vehicleEventID, Nullable<int> loadID)
        {
            var vehicleIDParameter = vehicleID.HasValue ?
                new System.Data.Objects.ObjectParameter("VehicleID", vehicleID) :
                new System.Data.Objects.ObjectParameter("VehicleID", typeof(int));
    
            var vehicleEventIDParameter = vehicleEventID.HasValue ?
                new System.Data.Objects.ObjectParameter("VehicleEventID", vehicleEventID) :
                new System.Data.Objects.ObjectParameter("VehicleEventID", typeof(int));
    
            var loadIDParameter = loadID.HasValue ?
                new System.Data.Objects.ObjectParameter("LoadID", loadID) :
                new System.Data.Objects.ObjectParameter("LoadID", typeof(int));
    
            return this.ExecuteFunction<Nullable<int>>("export_spLANRERIAYardArrival2VPreStageInsert", vehicleIDParameter, vehicleEventIDParameter, loadIDParameter);
        }
    
        /// <summary>
        /// maxRetryCount is forwarded untouched. A null sends NULL, and what zero, a negative
        /// number or NULL mean is decided only by the procedure, not by this wrapper.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spLANRERIAYardArrival2VPreStageSelectUnprocessed_Result> export_spLANRERIAYardArrival2VPreStageSelectUnprocessed(Nullable<int> maxRetryCount)
        {
            var maxRetryCountParameter = maxRetryCount.HasValue ?
                new System.Data.Objects.ObjectParameter("MaxRetryCount", maxRetryCount) :
                new System.Data.Objects.ObjectParameter("MaxRetryCount", typeof(int));
    
            // The rows are read into
            // export_spLANRERIAYardArrival2VPreStageSelectUnprocessed_Result objects. Because they
            // come from a live reader, copy them into a list if they must outlive the next command
            // on the connection.
            return this.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spLANRERIAYardArrival2VPreStageSelectUnprocessed_Result>("export_spLANRERIAYardArrival2VPreStageSelectUnprocessed", maxRetryCountParameter);
        }
    
        /// <summary>
        /// errorMessage is sent with no trimming and no length check. Long text goes to the
        /// ErrorMessage parameter exactly as the caller built it.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spLANRERIAYardArrival2VPreStageUpdateErrorMessage(Nullable<int> preStageID, string errorMessage)
        {
            var preStageIDParameter = preStageID.HasValue ?
                new System.Data.Objects.ObjectParameter("PreStageID", preStageID) :
                new System.Data.Objects.ObjectParameter("PreStageID", typeof(int));
    
            var errorMessageParameter = errorMessage != null ?
                new System.Data.Objects.ObjectParameter("ErrorMessage", errorMessage) :
                new System.Data.Objects.ObjectParameter("ErrorMessage", typeof(string));
    
            return this.ExecuteFunction<Nullable<int>>("export_spLANRERIAYardArrival2VPreStageUpdateErrorMessage", preStageIDParameter, errorMessageParameter);
        }
    
        /// <summary>
        /// Only the pre-stage ID is sent and no date is supplied from the application, so any date
        /// this call records has to come from the database side.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spLANRERIAYardArrival2VPreStageUpdateStageDate(Nullable<int> preStageID)
        {
            var preStageIDParameter = preStageID.HasValue ?
                new System.Data.Objects.ObjectParameter("PreStageID", preStageID) :
                new System.Data.Objects.ObjectParameter("PreStageID", typeof(int));
    
            return this.ExecuteFunction<Nullable<int>>("export_spLANRERIAYardArrival2VPreStageUpdateStageDate", preStageIDParameter);
        }
    
        /// <summary>
        /// The widest wrapper, with seventeen arguments, each converted on its own. Nothing here
        /// checks that related values agree, such as vIN with vehicleID or sCAC with carrierID, so
        /// callers must supply consistent ones.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spLANRERIAYardArrival2VStageInsert(Nullable<int> lanreRiaYardArrival2VPreStageID, Nullable<int> vehicleID, string vIN, string dealerCode, Nullable<int> vehicleEventID, Nullable<int> locationID, string sPLC, string rampCode, Nullable<System.DateTime> eventDate, string bayLocation, Nullable<int> carrierID, string sCAC, Nullable<int> loadID, string type, Nullable<int> eDIPartnerID, string locationCode, string productionStatusCode)
        {
            // The C# argument is spelled lanreRiaYardArrival2VPreStageID, but the name string is
            // LANRERIAYardArrival2VPreStageID. Only the string is seen by the model, so it is the
            // one that has to match.
            var lanreRiaYardArrival2VPreStageIDParameter = lanreRiaYardArrival2VPreStageID.HasValue ?
                new System.Data.Objects.ObjectParameter("LANRERIAYardArrival2VPreStageID", lanreRiaYardArrival2VPreStageID) :
                new System.Data.Objects.ObjectParameter("LANRERIAYardArrival2VPreStageID", typeof(int));
    
            var vehicleIDParameter = vehicleID.HasValue ?
                new System.Data.Objects.ObjectParameter("VehicleID", vehicleID) :
                new System.Data.Objects.ObjectParameter("VehicleID", typeof(int));
    
            // Model parameter names such as VIN, SPLC and SCAC differ in case from the C#
            // arguments, so search for the quoted string when tracing a value to the procedure.
            var vINParameter = vIN != null ?
                new System.Data.Objects.ObjectParameter("VIN", vIN) :
                new System.Data.Objects.ObjectParameter("VIN", typeof(string));
    
            var dealerCodeParameter = dealerCode != null ?
                new System.Data.Objects.ObjectParameter("DealerCode", dealerCode) :
                new System.Data.Objects.ObjectParameter("DealerCode", typeof(string));
    
            var vehicleEventIDParameter = vehicleEventID.HasValue ?
                new System.Data.Objects.ObjectParameter("VehicleEventID", vehicleEventID) :
                new System.Data.Objects.ObjectParameter("VehicleEventID", typeof(int));
    
            var locationIDParameter = locationID.HasValue ?
                new System.Data.Objects.ObjectParameter("LocationID", locationID) :
                new System.Data.Objects.ObjectParameter("LocationID", typeof(int));
    
            var sPLCParameter = sPLC != null ?
                new System.Data.Objects.ObjectParameter("SPLC", sPLC) :
                new System.Data.Objects.ObjectParameter("SPLC", typeof(string));
    
            var rampCodeParameter = rampCode != null ?
                new System.Data.Objects.ObjectParameter("RampCode", rampCode) :
                new System.Data.Objects.ObjectParameter("RampCode", typeof(string));
    
            // A missing eventDate is typed as System.DateTime with no value, so EventDate arrives
            // as NULL. A supplied date is passed as it is, with no time-zone or kind conversion
            // done here.
            var eventDateParameter = eventDate.HasValue ?
                new System.Data.Objects.ObjectParameter("EventDate", eventDate) :
                new System.Data.Objects.ObjectParameter("EventDate", typeof(System.DateTime));
    
            var bayLocationParameter = bayLocation != null ?
                new System.Data.Objects.ObjectParameter("BayLocation", bayLocation) :
                new System.Data.Objects.ObjectParameter("BayLocation", typeof(string));
    
            var carrierIDParameter = carrierID.HasValue ?
                new System.Data.Objects.ObjectParameter("CarrierID", carrierID) :
                new System.Data.Objects.ObjectParameter("CarrierID", typeof(int));
    
            var sCACParameter = sCAC != null ?
                new System.Data.Objects.ObjectParameter("SCAC", sCAC) :
                new System.Data.Objects.ObjectParameter("SCAC", typeof(string));
    
            var loadIDParameter = loadID.HasValue ?
                new System.Data.Objects.ObjectParameter("LoadID", loadID) :
                new System.Data.Objects.ObjectParameter("LoadID", typeof(int));
    
            // Empty strings for type, locationCode or productionStatusCode are sent as empty
            // strings. A caller that wants NULL in the database must pass null.
            var typeParameter = type != null ?
                new System.Data.Objects.ObjectParameter("Type", type) :
                new System.Data.Objects.ObjectParameter("Type", typeof(string));
    
            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new System.Data.Objects.ObjectParameter("EDIPartnerID", typeof(int));
    
            var locationCodeParameter = locationCode != null ?
                new System.Data.Objects.ObjectParameter("LocationCode", locationCode) :
                new System.Data.Objects.ObjectParameter("LocationCode", typeof(string));
    
            var productionStatusCodeParameter = productionStatusCode != null ?
                new System.Data.Objects.ObjectParameter("ProductionStatusCode", productionStatusCode) :
                new System.Data.Objects.ObjectParameter("ProductionStatusCode", typeof(string));
    
            // The seventeen parameters go to ExecuteFunction in signature order. Adding a
            // procedure parameter therefore means adding a C# argument, a parameter block and an
            // entry in this list, all using the new name string.
            return this.ExecuteFunction<Nullable<int>>("export_spLANRERIAYardArrival2VStageInsert", lanreRiaYardArrival2VPreStageIDParameter, vehicleIDParameter, vINParameter, dealerCodeParameter, vehicleEventIDParameter, locationIDParameter, sPLCParameter, rampCodeParameter, eventDateParameter, bayLocationParameter, carrierIDParameter, sCACParameter, loadIDParameter, typeParameter, eDIPartnerIDParameter, locationCodeParameter, productionStatusCodeParameter);
        }
    
        /// <summary>
        /// Returns nullable ints for a batch ID. As elsewhere, a null batch ID is sent as NULL
        /// rather than short-circuiting to an empty result.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spLANRERIAYardArrival2VStageSelectLoadIDByEDIBatchID(Nullable<int> eDIBatchID)
        {
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIBatchID", eDIBatchID) :
                new System.Data.Objects.ObjectParameter("EDIBatchID", typeof(int));
    
            return this.ExecuteFunction<Nullable<int>>("export_spLANRERIAYardArrival2VStageSelectLoadIDByEDIBatchID", eDIBatchIDParameter);
        }
    
        /// <summary>
        /// Load and partner are filtered together. A null loadID still runs the procedure with
        /// LoadID NULL; no count of zero is produced locally.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spLANRERIAYardArrival2VStageSelectUnbatched2RCountByLoadID(Nullable<int> loadID, Nullable<int> eDIPartnerID)
        {
            var loadIDParameter = loadID.HasValue ?
                new System.Data.Objects.ObjectParameter("LoadID", loadID) :
                new System.Data.Objects.ObjectParameter("LoadID", typeof(int));
    
            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new System.Data.Objects.ObjectParameter("EDIPartnerID", typeof(int));
    
            return this.ExecuteFunction<Nullable<int>>("export_spLANRERIAYardArrival2VStageSelectUnbatched2RCountByLoadID", loadIDParameter, eDIPartnerIDParameter);
        }
    
        /// <summary>
        /// This count wrapper yields strings, not integers. A caller needing a number must parse
        /// the first element and decide what to do when it is missing, null or not numeric.
        /// </summary>
        public System.Data.Objects.ObjectResult<string> export_spLANRERIAYardArrival2VStageSelectUnbatchedCount(Nullable<int> eDIPartnerID)
        {
            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new System.Data.Objects.ObjectParameter("EDIPartnerID", typeof(int));
    
            return this.ExecuteFunction<string>("export_spLANRERIAYardArrival2VStageSelectUnbatchedCount", eDIPartnerIDParameter);
        }
    
        /// <summary>
        /// Returns the complex type export_spLANRERIAYardArrival2VStageSelectUnprocessed2R_Result.
        /// The result is single-pass like every other ObjectResult.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spLANRERIAYardArrival2VStageSelectUnprocessed2R_Result> export_spLANRERIAYardArrival2VStageSelectUnprocessed2R(Nullable<int> eDIPartnerID)
        {
            // Takes the same single EDIPartnerID parameter as the unbatched-count wrapper above,
            // so both can be called with one partner ID value.
            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new System.Data.Objects.ObjectParameter("EDIPartnerID", typeof(int));
    
            // The rows are materialised into
            // export_spLANRERIAYardArrival2VStageSelectUnprocessed2R_Result. Copy them into a list
            // first if they are needed after other commands run on the connection.
            return this.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spLANRERIAYardArrival2VStageSelectUnprocessed2R_Result>("export_spLANRERIAYardArrival2VStageSelectUnprocessed2R", eDIPartnerIDParameter);
        }
    
        /// <summary>
        /// The third argument here is rampCode, whereas
        /// export_spLANRERIAYardDeparture3RStageUpdateEDIBatchID takes sPLC in the same position.
        /// The two name strings differ, so the calls are not interchangeable.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spLANRERIAYardArrival2VStageUpdateEDIBatchID(Nullable<int> eDIPartnerID, Nullable<int> eDIBatchID, string rampCode)
        {
            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new System.Data.Objects.ObjectParameter("EDIPartnerID", typeof(int));
    
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIBatchID", eDIBatchID) :
                new System.Data.Objects.ObjectParameter("EDIBatchID", typeof(int));
    
            var rampCodeParameter = rampCode != null ?
                new System.Data.Objects.ObjectParameter("RampCode", rampCode) :
                new System.Data.Objects.ObjectParameter("RampCode", typeof(string));
    
            return this.ExecuteFunction<Nullable<int>>("export_spLANRERIAYardArrival2VStageUpdateEDIBatchID", eDIPartnerIDParameter, eDIBatchIDParameter, rampCodeParameter);
        }
    
        /// <summary>
        /// The argument order is batch, load, partner, which differs from
        /// export_spLANRERIAYardArrival2VStageUpdateEDIBatchID (partner, batch, ramp). With three
        /// nullable ints the compiler cannot catch swapped arguments, and named arguments help
        /// avoid that.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spLANRERIAYardArrival2VStageUpdateEDIBatchIDByLoadID(Nullable<int> eDIBatchID, Nullable<int> loadID, Nullable<int> eDIPartnerID)
        {
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIBatchID", eDIBatchID) :
                new System.Data.Objects.ObjectParameter("EDIBatchID", typeof(int));
    
            var loadIDParameter = loadID.HasValue ?
                new System.Data.Objects.ObjectParameter("LoadID", loadID) :
                new System.Data.Objects.ObjectParameter("LoadID", typeof(int));
    
            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new System.Data.Objects.ObjectParameter("EDIPartnerID", typeof(int));
    
            return this.ExecuteFunction<Nullable<int>>("export_spLANRERIAYardArrival2VStageUpdateEDIBatchIDByLoadID", eDIBatchIDParameter, loadIDParameter, eDIPartnerIDParameter);
        }
    
        /// <summary>
        /// Sends an arrival stage ID and a departure stage ID in one call. Either may be null, in
        /// which case that parameter arrives as NULL.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spLANRERIAYardArrival2VStageUpdateYardDepartureID(Nullable<int> lanreRiaYardArrival2VStageID, Nullable<int> lanreRiaYardDeparture3RStageID)
        {
            var lanreRiaYardArrival2VStageIDParameter = lanreRiaYardArrival2VStageID.HasValue ?
                new System.Data.Objects.ObjectParameter("LANRERIAYardArrival2VStageID", lanreRiaYardArrival2VStageID) :
                new System.Data.Objects.ObjectParameter("LANRERIAYardArrival2VStageID", typeof(int));
    
            var lanreRiaYardDeparture3RStageIDParameter = lanreRiaYardDeparture3RStageID.HasValue ?
                new System.Data.Objects.ObjectParameter("LANRERIAYardDeparture3RStageID", lanreRiaYardDeparture3RStageID) :
                new System.Data.Objects.ObjectParameter("LANRERIAYardDeparture3RStageID", typeof(int));
    
            return this.ExecuteFunction<Nullable<int>>("export_spLANRERIAYardArrival2VStageUpdateYardDepartureID", lanreRiaYardArrival2VStageIDParameter, lanreRiaYardDeparture3RStageIDParameter);
        }
    
        /// <summary>
        /// Has the same shape as the arrival pre-stage select: one nullable retry limit in,
        /// generated result objects out, but against the departure function import and its own
        /// result class.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spLANRERIAYardDeparture3RPreStageSelectUnprocessed_Result> export_spLANRERIAYardDeparture3RPreStageSelectUnprocessed(Nullable<int> maxRetryCount)
        {
            var maxRetryCountParameter = maxRetryCount.HasValue ?
                new System.Data.Objects.ObjectParameter("MaxRetryCount", maxRetryCount) :
                new System.Data.Objects.ObjectParameter("MaxRetryCount", typeof(int));
    
            return this.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spLANRERIAYardDeparture3RPreStageSelectUnprocessed_Result>("export_spLANRERIAYardDeparture3RPreStageSelectUnprocessed", maxRetryCountParameter);
        }
    
        /// <summary>
        /// Matches the arrival version of this call except for the function-import name. The same
        /// PreStageID and ErrorMessage name strings are used, and the null handling is identical.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spLANRERIAYardDeparture3RPreStageUpdateErrorMessage(Nullable<int> preStageID, string errorMessage)
        {
            var preStageIDParameter = preStageID.HasValue ?
                new System.Data.Objects.ObjectParameter("PreStageID", preStageID) :
                new System.Data.Objects.ObjectParameter("PreStageID", typeof(int));
    
            var errorMessageParameter = errorMessage != null ?
                new System.Data.Objects.ObjectParameter("ErrorMessage", errorMessage) :
                new System.Data.Objects.ObjectParameter("ErrorMessage", typeof(string));
    
            return this.ExecuteFunction<Nullable<int>>("export_spLANRERIAYardDeparture3RPreStageUpdateErrorMessage", preStageIDParameter, errorMessageParameter);
        }
    
        /// <summary>
        /// As with the arrival counterpart, only an ID is sent, so any date written has to be
        /// produced on the database side.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spLANRERIAYardDeparture3RPreStageUpdateStageDate(Nullable<int> preStageID)
        {
            var preStageIDParameter = preStageID.HasValue ?
                new System.Data.Objects.ObjectParameter("PreStageID", preStageID) :
                new System.Data.Objects.ObjectParameter("PreStageID", typeof(int));
    
            return this.ExecuteFunction<Nullable<int>>("export_spLANRERIAYardDeparture3RPreStageUpdateStageDate", preStageIDParameter);
        }
    
        /// <summary>
        /// Reads departure stage rows for a batch as
        /// export_spLANRERIAYardDeparture3RStageSelectByEDIBatchID_Result objects.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spLANRERIAYardDeparture3RStageSelectByEDIBatchID_Result> export_spLANRERIAYardDeparture3RStageSelectByEDIBatchID(Nullable<int> eDIBatchID)
        {
            // A null eDIBatchID is still sent, as NULL. No decision between returning no rows and
            // raising an error is made in this wrapper.
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIBatchID", eDIBatchID) :
                new System.Data.Objects.ObjectParameter("EDIBatchID", typeof(int));
    
            return this.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spLANRERIAYardDeparture3RStageSelectByEDIBatchID_Result>("export_spLANRERIAYardDeparture3RStageSelectByEDIBatchID", eDIBatchIDParameter);
        }
    
        /// <summary>
        /// Returns strings like its arrival counterpart, so the caller carries the same duty to
        /// parse the first element and to handle a missing or non-numeric value.
        /// </summary>
        public System.Data.Objects.ObjectResult<string> export_spLANRERIAYardDeparture3RStageSelectUnbatchedCount(Nullable<int> eDIPartnerID)
        {
            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new System.Data.Objects.ObjectParameter("EDIPartnerID", typeof(int));
    
            return this.ExecuteFunction<string>("export_spLANRERIAYardDeparture3RStageSelectUnbatchedCount", eDIPartnerIDParameter);
        }
    
        /// <summary>
        /// Uses the common EDIPartnerID and EDIBatchID parameter names, with SPLC as the third
        /// filter in place of the RampCode used by the arrival update.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spLANRERIAYardDeparture3RStageUpdateEDIBatchID(Nullable<int> eDIPartnerID, Nullable<int> eDIBatchID, string sPLC)
        {
            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new System.Data.Objects.ObjectParameter("EDIPartnerID", typeof(int));
    
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIBatchID", eDIBatchID) :
                new System.Data.Objects.ObjectParameter("EDIBatchID", typeof(int));
    
            var sPLCParameter = sPLC != null ?
                new System.Data.Objects.ObjectParameter("SPLC", sPLC) :
                new System.Data.Objects.ObjectParameter("SPLC", typeof(string));
    
            return this.ExecuteFunction<Nullable<int>>("export_spLANRERIAYardDeparture3RStageUpdateEDIBatchID", eDIPartnerIDParameter, eDIBatchIDParameter, sPLCParameter);
        }
    
        /// <summary>
        /// The partner argument is sent as LANRERIAYardArrival2VEDIPartnerID, not the plain
        /// EDIPartnerID used elsewhere. Copying another method's parameter block here would produce
        /// a name the model does not declare.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spLANRERIAYardArrival2VStageSelectUnpaired(Nullable<int> vehicleID, Nullable<int> locationID, Nullable<int> lanreRiaYardArrival2VEDIPartnerID)
        {
            var vehicleIDParameter = vehicleID.HasValue ?
                new System.Data.Objects.ObjectParameter("VehicleID", vehicleID) :
                new System.Data.Objects.ObjectParameter("VehicleID", typeof(int));
    
            var locationIDParameter = locationID.HasValue ?
                new System.Data.Objects.ObjectParameter("LocationID", locationID) :
                new System.Data.Objects.ObjectParameter("LocationID", typeof(int));
    
            var lanreRiaYardArrival2VEDIPartnerIDParameter = lanreRiaYardArrival2VEDIPartnerID.HasValue ?
                new System.Data.Objects.ObjectParameter("LANRERIAYardArrival2VEDIPartnerID", lanreRiaYardArrival2VEDIPartnerID) :
                new System.Data.Objects.ObjectParameter("LANRERIAYardArrival2VEDIPartnerID", typeof(int));
    
            // Although the name reads as a select, this wrapper returns nullable ints, so callers
            // receive integer values rather than row objects from it.
            return this.ExecuteFunction<Nullable<int>>("export_spLANRERIAYardArrival2VStageSelectUnpaired", vehicleIDParameter, locationIDParameter, lanreRiaYardArrival2VEDIPartnerIDParameter);
        }
    }
}

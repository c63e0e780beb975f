/*
 * Calls a set of stored procedures through entity function imports on a partial context class.
 * Each method turns its arguments into ObjectParameter instances and passes them, together with a
 * function import name, to the base class's ExecuteFunction. It then returns the resulting
 * ObjectResult: rows mapped onto entity result classes, or one scalar per row as a nullable int or
 * string. The methods keep no fields of their own and build their parameters anew on each call, so
 * they can be called in any order.
 */
namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    using System;
    using System.Data.EntityClient;
    using System.Data.Objects;
    using System.Data.Objects.DataClasses;

    public partial class RALDERIA_dbo_Entities : BaseContext
    {
        /// <summary>
        /// Runs dbo_spLoadInfoSelectByVehicleEventID with one integer parameter and returns its
        /// rows as the entity result type. The returned ObjectResult reads from an open data reader
        /// and can be enumerated only once; a second enumeration throws. Callers that need the rows
        /// more than once should copy them first, for example with ToList.
        /// </summary>
        public ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.dbo_spLoadInfoSelectByVehicleEventID_Result> dbo_spLoadInfoSelectByVehicleEventID(Nullable<int> vehicleEventID)
        {
            // Declared before the branch because both arms assign it; C# definite assignment then
            // guarantees it is set before it reaches ExecuteFunction.
            ObjectParameter vehicleEventIDParameter;
            // With a value such as 42, boxing the nullable gives a plain boxed int 42, so the
            // value constructor infers the parameter type as Int32.
            if (vehicleEventID.HasValue) {
                vehicleEventIDParameter = new ObjectParameter("VehicleEventID", vehicleEventID);
            }
            else {
                // Without a value, the name-and-type constructor fixes the type as int and leaves
                // the value unset, so the procedure receives a typed database null instead of
                // losing the parameter. The value constructor has nothing to infer a type from
                // when given null, which is why the two branches exist.
                vehicleEventIDParameter = new ObjectParameter("VehicleEventID", typeof(int));
            }
            // The function name must match the model's function import, and "VehicleEventID" must
            // match that import's declared parameter. A rename on only one side compiles but fails
            // at run time. The procedure runs during this call, before any row is read.
            return base.ExecuteFunction<global::Melsabex.RALDERIA.EltaVik.Entity.dbo_spLoadInfoSelectByVehicleEventID_Result>("dbo_spLoadInfoSelectByVehicleEventID", vehicleEventIDParameter);
        }
        /// <summary>
        /// Two independent integer parameters, each checked on its own, so either, both or neither
        /// may be null. For example, vehicleID = 7 and vehicleEventID = null sends VehicleID as 7
        /// and VehicleEventID as a typed int null.
        /// </summary>
        public ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.dbo_spVehicleLocationSelectByVehicleIDVehicleEventID_Result> dbo_spVehicleLocationSelectByVehicleIDVehicleEventID(Nullable<int> vehicleID, Nullable<int> vehicleEventID)
        {
            ObjectParameter vehicleIDParameter;
            if (vehicleID.HasValue) {
                vehicleIDParameter = new ObjectParameter("VehicleID", vehicleID);
            }
            else {
                vehicleIDParameter = new ObjectParameter("VehicleID", typeof(int));
            }
            ObjectParameter vehicleEventIDParameter;
            if (vehicleEventID.HasValue) {
                vehicleEventIDParameter = new ObjectParameter("VehicleEventID", vehicleEventID);
            }
            else {
                vehicleEventIDParameter = new ObjectParameter("VehicleEventID", typeof(int));
            }
            return base.ExecuteFunction<global::Melsabex.RALDERIA.EltaVik.Entity.dbo_spVehicleLocationSelectByVehicleIDVehicleEventID_Result>("dbo_spVehicleLocationSelectByVehicleIDVehicleEventID", vehicleIDParameter, vehicleEventIDParameter);
        }
        /// <summary>
        /// String arguments use a reference null test instead of HasValue. An empty string is not
        /// null, so "" is sent as an empty string value, while null is sent as a typed string null.
        /// </summary>
        public ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.dbo_spCurrencySelectByCode_Result> dbo_spCurrencySelectByCode(string code)
        {
            ObjectParameter codeParameter;
            if (code != null) {
                // The parameter name is the lower-case "code", unlike most names in this class;
                // names are passed exactly as written and must stay in step with the import's
                // declaration.
                codeParameter = new ObjectParameter("code", code);
            }
            else {
                // typeof(string) keeps the absent value typed as a string, so the null still lines
                // up with the procedure's string parameter.
                codeParameter = new ObjectParameter("code", typeof(string));
            }
            return base.ExecuteFunction<global::Melsabex.RALDERIA.EltaVik.Entity.dbo_spCurrencySelectByCode_Result>("dbo_spCurrencySelectByCode", codeParameter);
        }
        /// <summary>
        /// One manufacturer key. A null manufacturerID is passed through as a typed null, so what
        /// an absent key returns is decided by the procedure, not here.
        /// </summary>
        public ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.spIntermediateLocationSelectByManufacturer_Result> spIntermediateLocationSelectByManufacturer(Nullable<int> manufacturerID)
        {
            ObjectParameter manufacturerIDParameter;
            if (manufacturerID.HasValue) {
                manufacturerIDParameter = new ObjectParameter("ManufacturerID", manufacturerID);
            }
            else {
                manufacturerIDParameter = new ObjectParameter("ManufacturerID", typeof(int));
            }
            return base.ExecuteFunction<global::Melsabex.RALDERIA.EltaVik.Entity.spIntermediateLocationSelectByManufacturer_Result>("spIntermediateLocationSelectByManufacturer", manufacturerIDParameter);
        }
        /// <summary>
        /// Takes no arguments, so ExecuteFunction gets the function name alone with an empty
        /// parameter list.
        /// </summary>
        public ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.spRPTCurrentMelsabexInventory_Result> spRPTCurrentMelsabexInventory()
        {
            return base.ExecuteFunction<global::Melsabex.RALDERIA.EltaVik.Entity.spRPTCurrentMelsabexInventory_Result>("spRPTCurrentMelsabexInventory");
        }
        /// <summary>
        /// Mixes an integer key and a string code. The null checks differ by type (HasValue for the
        /// Nullable&lt;int&gt;, a reference comparison for the string), but both produce typed
        /// nulls when the argument is absent.
        /// </summary>
        public ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.dbo_spLocationDealerManufacturerSelectByManufacturerIDAndDealerCode_Result> dbo_spLocationDealerManufacturerSelectByManufacturerIDAndDealerCode(Nullable<int> manufacturerID, string dealerCode)
        {
            ObjectParameter manufacturerIDParameter;
            if (manufacturerID.HasValue) {
                manufacturerIDParameter = new ObjectParameter("ManufacturerID", manufacturerID);
            }
            else {
                manufacturerIDParameter = new ObjectParameter("ManufacturerID", typeof(int));
            }
            ObjectParameter dealerCodeParameter;
            if (dealerCode != null) {
                dealerCodeParameter = new ObjectParameter("DealerCode", dealerCode);
            }
            else {
                dealerCodeParameter = new ObjectParameter("DealerCode", typeof(string));
            }
            return base.ExecuteFunction<global::Melsabex.RALDERIA.EltaVik.Entity.dbo_spLocationDealerManufacturerSelectByManufacturerIDAndDealerCode_Result>("dbo_spLocationDealerManufacturerSelectByManufacturerIDAndDealerCode", manufacturerIDParameter, dealerCodeParameter);
        }
        /// <summary>
        /// Returns ObjectResult&lt;Nullable&lt;int&gt;&gt;, so the import yields one nullable int
        /// per row, and a database NULL in that column comes back as null. Reading it with
        /// FirstOrDefault gives null both when there are no rows and when the value is NULL; a
        /// caller that must tell these apart has to enumerate the rows itself.
        /// </summary>
        public ObjectResult<Nullable<int>> dbo_spAztecaVehicleInventoryDealerAssignmentXRefInsert(Nullable<int> vehicleID, string unitID, string uRN, string sON)
        {
            ObjectParameter vehicleIDParameter;
            if (vehicleID.HasValue) {
                // This parameter name starts lower-case ("vehicleID") while the other three here
                // are capitalized; each name is passed as written.
                vehicleIDParameter = new ObjectParameter("vehicleID", vehicleID);
            }
            else {
                vehicleIDParameter = new ObjectParameter("vehicleID", typeof(int));
            }
            ObjectParameter unitIDParameter;
            // Each of the three string codes is tested separately, so a call may supply any mix of
            // them. With unitID = "U1", uRN = null and sON = "S1", UnitID and SON carry values and
            // URN is a typed string null.
            if (unitID != null) {
                unitIDParameter = new ObjectParameter("UnitID", unitID);
            }
            else {
                unitIDParameter = new ObjectParameter("UnitID", typeof(string));
            }
            ObjectParameter uRNParameter;
            if (uRN != null) {
                uRNParameter = new ObjectParameter("URN", uRN);
            }
            else {
                uRNParameter = new ObjectParameter("URN", typeof(string));
            }
            ObjectParameter sONParameter;
            if (sON != null) {
                sONParameter = new ObjectParameter("SON", sON);
            }
            else {
                sONParameter = new ObjectParameter("SON", typeof(string));
            }
            // All four parameters are passed in argument order. The scalar result is only visible
            // by enumerating the returned sequence.
            return base.ExecuteFunction<Nullable<int>>("dbo_spAztecaVehicleInventoryDealerAssignmentXRefInsert", vehicleIDParameter, unitIDParameter, uRNParameter, sONParameter);
        }
        /// <summary>
        /// Returns ObjectResult&lt;string&gt;, so each row contributes one string from the
        /// procedure's single result column, and a NULL there arrives as a null string.
        /// </summary>
        public ObjectResult<string> dbo_spCarrierSelectCarrierCodeByCarrierID(Nullable<int> carrierID)
        {
            ObjectParameter carrierIDParameter;
            if (carrierID.HasValue) {
                carrierIDParameter = new ObjectParameter("CarrierID", carrierID);
            }
            else {
                carrierIDParameter = new ObjectParameter("CarrierID", typeof(int));
            }
            return base.ExecuteFunction<string>("dbo_spCarrierSelectCarrierCodeByCarrierID", carrierIDParameter);
        }
        /// <summary>
        /// Seven nullable arguments, every one of them always sent. Leaving any argument null still
        /// passes that parameter as a typed null, and the procedure decides what a null means for
        /// it.
        /// </summary>
        public ObjectResult<Nullable<int>> dbo_spAztecaRouteInformationDelete(Nullable<int> fdOriginLocationID, Nullable<int> fdRouteFinalLocationID, Nullable<int> fdFirstLegDestinationLocationID, Nullable<int> fdFirstLegTransportModeID, Nullable<int> fdDistributorDestinationLocationID, Nullable<int> fdDistributorTransportModeID, Nullable<bool> fdPrimary)
        {
            ObjectParameter fdOriginLocationIDParameter;
            if (fdOriginLocationID.HasValue) {
                fdOriginLocationIDParameter = new ObjectParameter("fdOriginLocationID", fdOriginLocationID);
            }
            else {
                fdOriginLocationIDParameter = new ObjectParameter("fdOriginLocationID", typeof(int));
            }
            ObjectParameter fdRouteFinalLocationIDParameter;
            if (fdRouteFinalLocationID.HasValue) {
                fdRouteFinalLocationIDParameter = new ObjectParameter("fdRouteFinalLocationID", fdRouteFinalLocationID);
            }
            else {
                fdRouteFinalLocationIDParameter = new ObjectParameter("fdRouteFinalLocationID", typeof(int));
            }
            ObjectParameter fdFirstLegDestinationLocationIDParameter;
            if (fdFirstLegDestinationLocationID.HasValue) {
                fdFirstLegDestinationLocationIDParameter = new ObjectParameter("fdFirstLegDestinationLocationID", fdFirstLegDestinationLocationID);
            }
            else {
                fdFirstLegDestinationLocationIDParameter = new ObjectParameter("fdFirstLegDestinationLocationID", typeof(int));
            }
            ObjectParameter fdFirstLegTransportModeIDParameter;
            if (fdFirstLegTransportModeID.HasValue) {
                fdFirstLegTransportModeIDParameter = new ObjectParameter("fdFirstLegTransportModeID", fdFirstLegTransportModeID);
            }
            else {
                fdFirstLegTransportModeIDParameter = new ObjectParameter("fdFirstLegTransportModeID", typeof(int));
            }
            ObjectParameter fdDistributorDestinationLocationIDParameter;
            if (fdDistributorDestinationLocationID.HasValue) {
                fdDistributorDestinationLocationIDParameter = new ObjectParameter("fdDistributorDestinationLocationID", fdDistributorDestinationLocationID);
            }
            else {
                fdDistributorDestinationLocationIDParameter = new ObjectParameter("fdDistributorDestinationLocationID", typeof(int));
            }
            ObjectParameter fdDistributorTransportModeIDParameter;
            if (fdDistributorTransportModeID.HasValue) {
                fdDistributorTransportModeIDParameter = new ObjectParameter("fdDistributorTransportModeID", fdDistributorTransportModeID);
            }
            else {
                fdDistributorTransportModeIDParameter = new ObjectParameter("fdDistributorTransportModeID", typeof(int));
            }
            // The flag is a Nullable<bool> whose absent case is typed as bool, so it reaches the
            // procedure as a typed boolean null, not as false. Passing false and passing null are
            // therefore different calls.
            ObjectParameter fdPrimaryParameter;
            if (fdPrimary.HasValue) {
                fdPrimaryParameter = new ObjectParameter("fdPrimary", fdPrimary);
            }
            else {
                fdPrimaryParameter = new ObjectParameter("fdPrimary", typeof(bool));
            }
            // Because the procedure executes inside ExecuteFunction, its effects happen even if
            // the returned sequence of nullable ints is never enumerated.
            return base.ExecuteFunction<Nullable<int>>("dbo_spAztecaRouteInformationDelete", fdOriginLocationIDParameter, fdRouteFinalLocationIDParameter, fdFirstLegDestinationLocationIDParameter, fdFirstLegTransportModeIDParameter, fdDistributorDestinationLocationIDParameter, fdDistributorTransportModeIDParameter, fdPrimaryParameter);
        }
        /// <summary>
        /// Takes the same seven arguments, with the same parameter names and types, as
        /// dbo_spAztecaRouteInformationDelete above. The two bodies are separate copies, so a
        /// change to one parameter list does not carry over to the other.
        /// </summary>
        public ObjectResult<Nullable<int>> dbo_spAztecaRouteInformationInsertUpdate(Nullable<int> fdOriginLocationID, Nullable<int> fdRouteFinalLocationID, Nullable<int> fdFirstLegDestinationLocationID, Nullable<int> fdFirstLegTransportModeID, Nullable<int> fdDistributorDestinationLocationID, Nullable<int> fdDistributorTransportModeID, Nullable<bool> fdPrimary)
        {
            ObjectParameter fdOriginLocationIDParameter;
            if (fdOriginLocationID.HasValue) {
                fdOriginLocationIDParameter = new ObjectParameter("fdOriginLocationID", fdOriginLocationID);
            }
            else {
                fdOriginLocationIDParameter = new ObjectParameter("fdOriginLocationID", typeof(int));
            }
            ObjectParameter fdRouteFinalLocationIDParameter;
            if (fdRouteFinalLocationID.HasValue) {
                fdRouteFinalLocationIDParameter = new ObjectParameter("fdRouteFinalLocationID", fdRouteFinalLocationID);
            }
            else {
                fdRouteFinalLocationIDParameter = new ObjectParameter("fdRouteFinalLocationID", typeof(int));
            }
            ObjectParameter fdFirstLegDestinationLocationIDParameter;
            if (fdFirstLegDestinationLocationID.HasValue) {
                fdFirstLegDestinationLocationIDParameter = new ObjectParameter("fdFirstLegDestinationLocationID", fdFirstLegDestinationLocationID);
            }
            else {
                fdFirstLegDestinationLocationIDParameter = new ObjectParameter("fdFirstLegDestinationLocationID", typeof(int));
            }
            ObjectParameter fdFirstLegTransportModeIDParameter;
            if (fdFirstLegTransportModeID.HasValue) {
                fdFirstLegTransportModeIDParameter = new ObjectParameter("fdFirstLegTransportModeID", fdFirstLegTransportModeID);
            }
            else {
                fdFirstLegTransportModeIDParameter = new ObjectParameter("fdFirstLegTransportModeID", typeof(int));
            }
            ObjectParameter fdDistributorDestinationLocationIDParameter;
            if (fdDistributorDestinationLocationID.HasValue) {
                fdDistributorDestinationLocationIDParameter = new ObjectParameter("fdDistributorDestinationLocationID", fdDistributorDestinationLocationID);
            }
            else {
                fdDistributorDestinationLocationIDParameter = new ObjectParameter("fdDistributorDestinationLocationID", typeof(int));
            }
            ObjectParameter fdDistributorTransportModeIDParameter;
            if (fdDistributorTransportModeID.HasValue) {
                fdDistributorTransportModeIDParameter = new ObjectParameter("fdDistributorTransportModeID", fdDistributorTransportModeID);
            }
            else {
                fdDistributorTransportModeIDParameter = new ObjectParameter("fdDistributorTransportModeID", typeof(int));
            }
            ObjectParameter fdPrimaryParameter;
            if (fdPrimary.HasValue) {
                fdPrimaryParameter = new ObjectParameter("fdPrimary", fdPrimary);
            }
            else {
                fdPrimaryParameter = new ObjectParameter("fdPrimary", typeof(bool));
            }
            // The seven parameters go in argument order, with the boolean flag last, as in the
            // delete wrapper.
            return base.ExecuteFunction<Nullable<int>>("dbo_spAztecaRouteInformationInsertUpdate", fdOriginLocationIDParameter, fdRouteFinalLocationIDParameter, fdFirstLegDestinationLocationIDParameter, fdFirstLegTransportModeIDParameter, fdDistributorDestinationLocationIDParameter, fdDistributorTransportModeIDParameter, fdPrimaryParameter);
        }
        /// <summary>
        /// Dates follow the integer pattern: with a value, the boxed DateTime becomes the
        /// parameter; without one, typeof(System.DateTime) gives a typed null. For example, start =
        /// null with end set sends a typed null Start and a dated End, and this method does not
        /// check that start precedes end.
        /// </summary>
        public ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.spPossessorsDepartureByCustomer_Result> spPossessorsDepartureByCustomer(Nullable<System.DateTime> start, Nullable<System.DateTime> end, Nullable<int> customerID, Nullable<int> originID)
        {
            ObjectParameter startParameter;
            if (start.HasValue) {
                startParameter = new ObjectParameter("Start", start);
            }
            else {
                startParameter = new ObjectParameter("Start", typeof(System.DateTime));
            }
            ObjectParameter endParameter;
            if (end.HasValue) {
                endParameter = new ObjectParameter("End", end);
            }
            else {
                endParameter = new ObjectParameter("End", typeof(System.DateTime));
            }
            ObjectParameter customerIDParameter;
            if (customerID.HasValue) {
                customerIDParameter = new ObjectParameter("CustomerID", customerID);
            }
            else {
                customerIDParameter = new ObjectParameter("CustomerID", typeof(int));
            }
            ObjectParameter originIDParameter;
            if (originID.HasValue) {
                originIDParameter = new ObjectParameter("OriginID", originID);
            }
            else {
                originIDParameter = new ObjectParameter("OriginID", typeof(int));
            }
            return base.ExecuteFunction<global::Melsabex.RALDERIA.EltaVik.Entity.spPossessorsDepartureByCustomer_Result>("spPossessorsDepartureByCustomer", startParameter, endParameter, customerIDParameter, originIDParameter);
        }
        /// <summary>
        /// Pairs an integer customer key with a string code, built like the dealer lookup above:
        /// HasValue for the key and a null test for the code.
        /// </summary>
        public ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.dbo_spCustomerCarrierSelectByCustomerIDCarrierCode_Result> dbo_spCustomerCarrierSelectByCustomerIDCarrierCode(Nullable<int> customerID, string customerCarrierCode)
        {
            ObjectParameter customerIDParameter;
            if (customerID.HasValue) {
                customerIDParameter = new ObjectParameter("CustomerID", customerID);
            }
            else {
                customerIDParameter = new ObjectParameter("CustomerID", typeof(int));
            }
            ObjectParameter customerCarrierCodeParameter;
            if (customerCarrierCode != null) {
                customerCarrierCodeParameter = new ObjectParameter("CustomerCarrierCode", customerCarrierCode);
            }
            else {
                customerCarrierCodeParameter = new ObjectParameter("CustomerCarrierCode", typeof(string));
            }
            return base.ExecuteFunction<global::Melsabex.RALDERIA.EltaVik.Entity.dbo_spCustomerCarrierSelectByCustomerIDCarrierCode_Result>("dbo_spCustomerCarrierSelectByCustomerIDCarrierCode", customerIDParameter, customerCarrierCodeParameter);
        }
        /// <summary>
        /// Takes a load key and a destination key and returns a nullable int per row, read by
        /// enumerating the result.
        /// </summary>
        public ObjectResult<Nullable<int>> spLoadVehicleUpdateDestinationID(Nullable<int> loadId, Nullable<int> destinationId)
        {
            ObjectParameter loadIdParameter;
            if (loadId.HasValue) {
                loadIdParameter = new ObjectParameter("LoadId", loadId);
            }
            else {
                loadIdParameter = new ObjectParameter("LoadId", typeof(int));
            }
            ObjectParameter destinationIdParameter;
            if (destinationId.HasValue) {
                destinationIdParameter = new ObjectParameter("DestinationId", destinationId);
            }
            else {
                destinationIdParameter = new ObjectParameter("DestinationId", typeof(int));
            }
            return base.ExecuteFunction<Nullable<int>>("spLoadVehicleUpdateDestinationID", loadIdParameter, destinationIdParameter);
        }
        /// <summary>
        /// Mirrors the destination update above, with OriginId in place of DestinationId; only the
        /// second parameter name and the function name differ.
        /// </summary>
        public ObjectResult<Nullable<int>> spLoadVehicleUpdateOriginID(Nullable<int> loadId, Nullable<int> originId)
        {
            ObjectParameter loadIdParameter;
            if (loadId.HasValue) {
                loadIdParameter = new ObjectParameter("LoadId", loadId);
            }
            else {
                loadIdParameter = new ObjectParameter("LoadId", typeof(int));
            }
            ObjectParameter originIdParameter;
            if (originId.HasValue) {
                originIdParameter = new ObjectParameter("OriginId", originId);
            }
            else {
                originIdParameter = new ObjectParameter("OriginId", typeof(int));
            }
            return base.ExecuteFunction<Nullable<int>>("spLoadVehicleUpdateOriginID", loadIdParameter, originIdParameter);
        }
        /// <summary>
        /// Customer key plus string code, as in the carrier-code lookup. An empty code is passed as
        /// is, since only null takes the typed-null branch.
        /// </summary>
        public ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.dbo_spEquipmentSelectByCustomerIDCustomerCode_Result> dbo_spEquipmentSelectByCustomerIDCustomerCode(Nullable<int> customerID, string customerEquipmentCode)
        {
            ObjectParameter customerIDParameter;
            if (customerID.HasValue) {
                customerIDParameter = new ObjectParameter("CustomerID", customerID);
            }
            else {
                customerIDParameter = new ObjectParameter("CustomerID", typeof(int));
            }
            ObjectParameter customerEquipmentCodeParameter;
            if (customerEquipmentCode != null) {
                customerEquipmentCodeParameter = new ObjectParameter("CustomerEquipmentCode", customerEquipmentCode);
            }
            else {
                customerEquipmentCodeParameter = new ObjectParameter("CustomerEquipmentCode", typeof(string));
            }
            return base.ExecuteFunction<global::Melsabex.RALDERIA.EltaVik.Entity.dbo_spEquipmentSelectByCustomerIDCustomerCode_Result>("dbo_spEquipmentSelectByCustomerIDCustomerCode", customerIDParameter, customerEquipmentCodeParameter);
        }
        /// <summary>
        /// One integer key in, a nullable int per row out. If the procedure returns no rows, the
        /// ObjectResult is simply empty, so callers cannot assume a first row exists.
        /// </summary>
        public ObjectResult<Nullable<int>> spVehicleGroupNumberFetchByVehicleID(Nullable<int> vehicleID)
        {
            ObjectParameter vehicleIDParameter;
            if (vehicleID.HasValue) {
                vehicleIDParameter = new ObjectParameter("VehicleID", vehicleID);
            }
            else {
                vehicleIDParameter = new ObjectParameter("VehicleID", typeof(int));
            }
            return base.ExecuteFunction<Nullable<int>>("spVehicleGroupNumberFetchByVehicleID", vehicleIDParameter);
        }
        /// <summary>
        /// The widest insert here, with six arguments of three kinds: ints, one string and two
        /// dates. Each uses the branch for its own type, so a voyage with no scheduled dates sends
        /// typed DateTime nulls for both date parameters while the other four still carry values.
        /// </summary>
        public ObjectResult<Nullable<int>> dbo_spVesselVoyageInsert(Nullable<int> vesselID, string voyage, Nullable<int> locationID, Nullable<System.DateTime> scheduledArrivalDate, Nullable<System.DateTime> scheduledDepartureDate, Nullable<int> destinationLocationID)
        {
            ObjectParameter vesselIDParameter;
            if (vesselID.HasValue) {
                vesselIDParameter = new ObjectParameter("VesselID", vesselID);
            }
            else {
                vesselIDParameter = new ObjectParameter("VesselID", typeof(int));
            }
            // voyage is the only reference-type argument in this method, so it alone is tested
            // with != null.
            ObjectParameter voyageParameter;
            if (voyage != null) {
                voyageParameter = new ObjectParameter("Voyage", voyage);
            }
            else {
                voyageParameter = new ObjectParameter("Voyage", typeof(string));
            }
            ObjectParameter locationIDParameter;
            if (locationID.HasValue) {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
            ObjectParameter scheduledArrivalDateParameter;
            if (scheduledArrivalDate.HasValue) {
                scheduledArrivalDateParameter = new ObjectParameter("ScheduledArrivalDate", scheduledArrivalDate);
            }
            else {
                scheduledArrivalDateParameter = new ObjectParameter("ScheduledArrivalDate", typeof(System.DateTime));
            }
            ObjectParameter scheduledDepartureDateParameter;
            if (scheduledDepartureDate.HasValue) {
                scheduledDepartureDateParameter = new ObjectParameter("ScheduledDepartureDate", scheduledDepartureDate);
            }
            else {
                scheduledDepartureDateParameter = new ObjectParameter("ScheduledDepartureDate", typeof(System.DateTime));
            }
            ObjectParameter destinationLocationIDParameter;
            if (destinationLocationID.HasValue) {
                destinationLocationIDParameter = new ObjectParameter("DestinationLocationID", destinationLocationID);
            }
            else {
                destinationLocationIDParameter = new ObjectParameter("DestinationLocationID", typeof(int));
            }
            return base.ExecuteFunction<Nullable<int>>("dbo_spVesselVoyageInsert", vesselIDParameter, voyageParameter, locationIDParameter, scheduledArrivalDateParameter, scheduledDepartureDateParameter, destinationLocationIDParameter);
        }
        /// <summary>
        /// Takes the vessel, the voyage text and both end locations, and returns a nullable int per
        /// row. The names OriginLocationID and DestinationLocationID differ from the single
        /// LocationID used by the insert above, so each must match its own import.
        /// </summary>
        public ObjectResult<Nullable<int>> dbo_spVesselVoyageSelectIDByVesselIDVoyage(Nullable<int> vesselID, string voyage, Nullable<int> originLocationID, Nullable<int> destinationLocationID)
        {
            ObjectParameter vesselIDParameter;
            if (vesselID.HasValue) {
                vesselIDParameter = new ObjectParameter("VesselID", vesselID);
            }
            else {
                vesselIDParameter = new ObjectParameter("VesselID", typeof(int));
            }
            ObjectParameter voyageParameter;
            if (voyage != null) {
                voyageParameter = new ObjectParameter("Voyage", voyage);
            }
            else {
                voyageParameter = new ObjectParameter("Voyage", typeof(string));
            }
            ObjectParameter originLocationIDParameter;
            if (originLocationID.HasValue) {
                originLocationIDParameter = new ObjectParameter("OriginLocationID", originLocationID);
            }
            else {
                originLocationIDParameter = new ObjectParameter("OriginLocationID", typeof(int));
            }
            ObjectParameter destinationLocationIDParameter;
            if (destinationLocationID.HasValue) {
                destinationLocationIDParameter = new ObjectParameter("DestinationLocationID", destinationLocationID);
            }
            else {
                destinationLocationIDParameter = new ObjectParameter("DestinationLocationID", typeof(int));
            }
            return base.ExecuteFunction<Nullable<int>>("dbo_spVesselVoyageSelectIDByVesselIDVoyage", vesselIDParameter, voyageParameter, originLocationIDParameter, destinationLocationIDParameter);
        }
        /// <summary>
        /// Takes a single key and two optional dates. A null date is sent as a typed null, not left
        /// out, so the procedure always receives all three parameters.
        /// </summary>
        public ObjectResult<Nullable<int>> dbo_spVesselVoyageUpdate(Nullable<int> vesselVoyageID, Nullable<System.DateTime> scheduledArrivalDate, Nullable<System.DateTime> scheduledDepartureDate)
        {
            ObjectParameter vesselVoyageIDParameter;
            if (vesselVoyageID.HasValue) {
                vesselVoyageIDParameter = new ObjectParameter("VesselVoyageID", vesselVoyageID);
            }
            else {
                vesselVoyageIDParameter = new ObjectParameter("VesselVoyageID", typeof(int));
            }
            ObjectParameter scheduledArrivalDateParameter;
            if (scheduledArrivalDate.HasValue) {
                scheduledArrivalDateParameter = new ObjectParameter("ScheduledArrivalDate", scheduledArrivalDate);
            }
            else {
                scheduledArrivalDateParameter = new ObjectParameter("ScheduledArrivalDate", typeof(System.DateTime));
            }
            ObjectParameter scheduledDepartureDateParameter;
            if (scheduledDepartureDate.HasValue) {
                scheduledDepartureDateParameter = new ObjectParameter("ScheduledDepartureDate", scheduledDepartureDate);
            }
            else {
                scheduledDepartureDateParameter = new ObjectParameter("ScheduledDepartureDate", typeof(System.DateTime));
            }
            return base.ExecuteFunction<Nullable<int>>("dbo_spVesselVoyageUpdate", vesselVoyageIDParameter, scheduledArrivalDateParameter, scheduledDepartureDateParameter);
        }
        /// <summary>
        /// Name is the leading argument and the only string; the two integer keys use HasValue. A
        /// call with name = null still sends all three parameters.
        /// </summary>
        public ObjectResult<Nullable<int>> dbo_spLoadSelectLatestIDByNameTransportationModeIDCustomerID(string name, Nullable<int> transportationModeID, Nullable<int> customerID)
        {
            ObjectParameter nameParameter;
            if (name != null) {
                nameParameter = new ObjectParameter("Name", name);
            }
            else {
                nameParameter = new ObjectParameter("Name", typeof(string));
            }
            ObjectParameter transportationModeIDParameter;
            if (transportationModeID.HasValue) {
                transportationModeIDParameter = new ObjectParameter("TransportationModeID", transportationModeID);
            }
            else {
                transportationModeIDParameter = new ObjectParameter("TransportationModeID", typeof(int));
            }
            ObjectParameter customerIDParameter;
            if (customerID.HasValue) {
                customerIDParameter = new ObjectParameter("CustomerID", customerID);
            }
            else {
                customerIDParameter = new ObjectParameter("CustomerID", typeof(int));
            }
            return base.ExecuteFunction<Nullable<int>>("dbo_spLoadSelectLatestIDByNameTransportationModeIDCustomerID", nameParameter, transportationModeIDParameter, customerIDParameter);
        }
        /// <summary>
        /// One carrier key in, rows of the carrier-location result type out. The parameter name
        /// CarrierID matches the one in the carrier-code lookup earlier, but each method builds its
        /// own ObjectParameter.
        /// </summary>
        public ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.spCarrierLocationFetchByCarrier_Result> spCarrierLocationFetchByCarrier(Nullable<int> carrierID)
        {
            ObjectParameter carrierIDParameter;
            if (carrierID.HasValue) {
                carrierIDParameter = new ObjectParameter("CarrierID", carrierID);
            }
            else {
                carrierIDParameter = new ObjectParameter("CarrierID", typeof(int));
            }
            return base.ExecuteFunction<global::Melsabex.RALDERIA.EltaVik.Entity.spCarrierLocationFetchByCarrier_Result>("spCarrierLocationFetchByCarrier", carrierIDParameter);
        }
        /// <summary>
        /// Like the inventory report above, this import takes no parameters, so only the function
        /// name is passed.
        /// </summary>
        public ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.spCarrierVesselLookup_Result> spCarrierVesselLookup()
        {
            return base.ExecuteFunction<global::Melsabex.RALDERIA.EltaVik.Entity.spCarrierVesselLookup_Result>("spCarrierVesselLookup");
        }
        /// <summary>
        /// The names CarrierId and LocationId end in a lower-case d, unlike CarrierID elsewhere;
        /// the strings are passed as written and must match this import's own parameter names.
        /// </summary>
        public ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.spVesselByCarrierByLocation_Result> spVesselByCarrierByLocation(Nullable<int> carrierId, Nullable<int> locationId)
        {
            ObjectParameter carrierIdParameter;
            if (carrierId.HasValue) {
                carrierIdParameter = new ObjectParameter("CarrierId", carrierId);
            }
            else {
                carrierIdParameter = new ObjectParameter("CarrierId", typeof(int));
            }
            ObjectParameter locationIdParameter;
            if (locationId.HasValue) {
                locationIdParameter = new ObjectParameter("LocationId", locationId);
            }
            else {
                locationIdParameter = new ObjectParameter("LocationId", typeof(int));
            }
            return base.ExecuteFunction<global::Melsabex.RALDERIA.EltaVik.Entity.spVesselByCarrierByLocation_Result>("spVesselByCarrierByLocation", carrierIdParameter, locationIdParameter);
        }
        /// <summary>
        /// VesselId also ends in a lower-case d. Takes one key and returns rows of the voyage
        /// result type.
        /// </summary>
        public ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.spVoyageByVesselID_Result> spVoyageByVesselID(Nullable<int> vesselId)
        {
            ObjectParameter vesselIdParameter;
            if (vesselId.HasValue) {
                vesselIdParameter = new ObjectParameter("VesselId", vesselId);
            }
            else {
                vesselIdParameter = new ObjectParameter("VesselId", typeof(int));
            }
            return base.ExecuteFunction<global::Melsabex.RALDERIA.EltaVik.Entity.spVoyageByVesselID_Result>("spVoyageByVesselID", vesselIdParameter);
        }
        /// <summary>
        /// Three integer keys for a vehicle, a vessel voyage and a vehicle event, all with
        /// fd-prefixed names. Any of them left null is still passed as a typed int null.
        /// </summary>
        public ObjectResult<Nullable<int>> spVehicleVesselVoyageXrefInsert(Nullable<int> fdVehicleID, Nullable<int> fdVesselVoyageID, Nullable<int> fdVehicleEventID)
        {
            ObjectParameter fdVehicleIDParameter;
            if (fdVehicleID.HasValue) {
                fdVehicleIDParameter = new ObjectParameter("fdVehicleID", fdVehicleID);
            }
            else {
                fdVehicleIDParameter = new ObjectParameter("fdVehicleID", typeof(int));
            }
            ObjectParameter fdVesselVoyageIDParameter;
            if (fdVesselVoyageID.HasValue) {
                fdVesselVoyageIDParameter = new ObjectParameter("fdVesselVoyageID", fdVesselVoyageID);
            }
            else {
                fdVesselVoyageIDParameter = new ObjectParameter("fdVesselVoyageID", typeof(int));
            }
            ObjectParameter fdVehicleEventIDParameter;
            if (fdVehicleEventID.HasValue) {
                fdVehicleEventIDParameter = new ObjectParameter("fdVehicleEventID", fdVehicleEventID);
            }
            else {
                fdVehicleEventIDParameter = new ObjectParameter("fdVehicleEventID", typeof(int));
            }
            return base.ExecuteFunction<Nullable<int>>("spVehicleVesselVoyageXrefInsert", fdVehicleIDParameter, fdVesselVoyageIDParameter, fdVehicleEventIDParameter);
        }
        /// <summary>
        /// Takes an integer key and a string booking number and returns a nullable int per row. An
        /// empty bookingNumber is sent as an empty string, while null becomes a typed string null.
        /// </summary>
        public ObjectResult<Nullable<int>> spVesselVoyageUpdateBookingNumber(Nullable<int> vesselVoyageId, string bookingNumber)
        {
            ObjectParameter vesselVoyageIdParameter;
            if (vesselVoyageId.HasValue) {
                vesselVoyageIdParameter = new ObjectParameter("VesselVoyageId", vesselVoyageId);
            }
            else {
                vesselVoyageIdParameter = new ObjectParameter("VesselVoyageId", typeof(int));
            }
            ObjectParameter bookingNumberParameter;
            if (bookingNumber != null) {
                bookingNumberParameter = new ObjectParameter("BookingNumber", bookingNumber);
            }
            else {
                bookingNumberParameter = new ObjectParameter("BookingNumber", typeof(string));
            }
            return base.ExecuteFunction<Nullable<int>>("spVesselVoyageUpdateBookingNumber", vesselVoyageIdParameter, bookingNumberParameter);
        }
    }
}

/*
 * Wraps a set of database stored procedures as methods on the shared partial entity context. Each
 * method turns its .NET arguments into named ObjectParameter objects, runs the matching function
 * import through ExecuteFunction, and returns the resulting ObjectResult. Every method takes the
 * same path. Each value-type argument is tested with HasValue and each string is compared with
 * null. A present value becomes a parameter carrying that value; a missing one becomes a typed
 * parameter with no value, so the procedure receives NULL. The methods keep no state of their own
 * beyond the context, and no call here requires another to have run first.
 */
namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    using System;

    public partial class RALDERIA_dbo_Entities : BaseContext
    {

        /// <summary>
        /// Sends one delivery inspection in a single call with 43 arguments. These are four int
        /// IDs, two timestamps, two free-text readings, location notes and seventeen flag/comment
        /// pairs, each flag being a nullable bool with its own comment string. The rows come back
        /// as nullable decimals, and what a value means is decided by the procedure. Callers pass
        /// all 43 arguments by position, and the strings and nullable bools mostly alternate.
        /// Adding or reordering a parameter can therefore shift neighbouring values without a
        /// compile error where two strings sit side by side, such as inspectionLocationNotes and
        /// the comment before it.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<decimal>> spVehicleCarrierDeliveryInspectionInsert(Nullable<int> vehicleID, Nullable<int> loadVehicleID, Nullable<int> carrierID, Nullable<int> createdByUserID, Nullable<System.DateTime> inspectionUserEnteredUTCDate, Nullable<System.DateTime> inspectionCompletedUTCDate, string odometerMileage, string fuelReading, Nullable<bool> burlapRemoved, string burlapRemovedComment, Nullable<bool> bubbleWrapRemoved, string bubbleWrapRemovedComment, Nullable<bool> placardsRemoved, string placardsRemovedComment, Nullable<bool> rubberFMRemoved, string rubberFMRemovedComment, Nullable<bool> paperFMRemoved, string paperFMRemovedComment, Nullable<bool> visibleDamageInterior, string visibleDamageInteriorComment, Nullable<bool> tailLightsTurned, string tailLightsTurnedComment, Nullable<bool> tailLightsPluggedIn, string tailLightsPluggedInComment, Nullable<bool> mudFlapsRemoved, string mudFlapsRemovedComment, Nullable<bool> autoWrapRemoved, string autoWrapRemovedComment, Nullable<bool> lowTorque, string lowTorqueComment, Nullable<bool> veryLowTorque, string veryLowTorqueComment, Nullable<bool> antennaInstalled, string antennaInstalledComment, Nullable<bool> visibleDamageExterior, string visibleDamageExteriorComment, Nullable<bool> torqueAcceptable, string torqueAcceptableComment, string inspectionLocationNotes, Nullable<bool> halfInchBolts, string halfInchBoltsComment, Nullable<bool> threeEighthsBolts, string threeEighthsBoltsComment)
        {
            // A null vehicleID takes the typed overload, which leaves the parameter value unset;
            // EF then sends it as a database NULL. The typeof(int) supplies the type that cannot
            // be inferred from a missing value. Example: vehicleID = 42 sends VehicleID = 42,
            // while vehicleID = null sends VehicleID = NULL typed as int. Every other nullable
            // value-type argument below follows this same rule.
            var vehicleIDParameter = vehicleID.HasValue ?
                new System.Data.Objects.ObjectParameter("VehicleID", vehicleID) :
                new System.Data.Objects.ObjectParameter("VehicleID", typeof(int));
    
            // The load-vehicle ID is handled separately from vehicleID, so either one can be NULL
            // while the other carries a value.
            var loadVehicleIDParameter = loadVehicleID.HasValue ?
                new System.Data.Objects.ObjectParameter("LoadVehicleID", loadVehicleID) :
                new System.Data.Objects.ObjectParameter("LoadVehicleID", typeof(int));
    
            var carrierIDParameter = carrierID.HasValue ?
                new System.Data.Objects.ObjectParameter("CarrierID", carrierID) :
                new System.Data.Objects.ObjectParameter("CarrierID", typeof(int));
    
            // The creating user's ID goes through unchecked; a null reaches the procedure as NULL
            // rather than being rejected here.
            var createdByUserIDParameter = createdByUserID.HasValue ?
                new System.Data.Objects.ObjectParameter("CreatedByUserID", createdByUserID) :
                new System.Data.Objects.ObjectParameter("CreatedByUserID", typeof(int));
    
            // The DateTime is passed exactly as given. Nothing here converts it to UTC or checks
            // its Kind, so a local time supplied by a caller is stored as if it were the UTC value
            // the parameter name asks for.
            var inspectionUserEnteredUTCDateParameter = inspectionUserEnteredUTCDate.HasValue ?
                new System.Data.Objects.ObjectParameter("InspectionUserEnteredUTCDate", inspectionUserEnteredUTCDate) :
                new System.Data.Objects.ObjectParameter("InspectionUserEnteredUTCDate", typeof(System.DateTime));
    
            // The completed timestamp is independent of the entered one; nothing here requires it
            // to follow the entered time or to be present when the other is.
            var inspectionCompletedUTCDateParameter = inspectionCompletedUTCDate.HasValue ?
                new System.Data.Objects.ObjectParameter("InspectionCompletedUTCDate", inspectionCompletedUTCDate) :
                new System.Data.Objects.ObjectParameter("InspectionCompletedUTCDate", typeof(System.DateTime));
    
            // Strings are tested for null only, so an empty string is sent as an empty string and
            // not as NULL. Example: odometerMileage = "" sends '' while odometerMileage = null
            // sends NULL typed as string. The mileage is free text, so any characters pass through
            // unvalidated.
            var odometerMileageParameter = odometerMileage != null ?
                new System.Data.Objects.ObjectParameter("OdometerMileage", odometerMileage) :
                new System.Data.Objects.ObjectParameter("OdometerMileage", typeof(string));
    
            // The fuel reading is also free text, with the same null-versus-empty rule as the
            // odometer value above.
            var fuelReadingParameter = fuelReading != null ?
                new System.Data.Objects.ObjectParameter("FuelReading", fuelReading) :
                new System.Data.Objects.ObjectParameter("FuelReading", typeof(string));
    
            // Each flag has three states: true, false, or NULL when the nullable bool has no
            // value. Example: burlapRemoved = false sends false, while burlapRemoved = null sends
            // NULL typed as bool, so the procedure can tell "not answered" apart from "no".
            var burlapRemovedParameter = burlapRemoved.HasValue ?
                new System.Data.Objects.ObjectParameter("BurlapRemoved", burlapRemoved) :
                new System.Data.Objects.ObjectParameter("BurlapRemoved", typeof(bool));
    
            // Each comment is paired with the flag above it, but the two are passed independently.
            // A comment can be sent with a NULL flag or a flag with a NULL comment, and nothing
            // here couples them.
            var burlapRemovedCommentParameter = burlapRemovedComment != null ?
                new System.Data.Objects.ObjectParameter("BurlapRemovedComment", burlapRemovedComment) :
                new System.Data.Objects.ObjectParameter("BurlapRemovedComment", typeof(string));
    
            var bubbleWrapRemovedParameter = bubbleWrapRemoved.HasValue ?
                new System.Data.Objects.ObjectParameter("BubbleWrapRemoved", bubbleWrapRemoved) :
                new System.Data.Objects.ObjectParameter("BubbleWrapRemoved", typeof(bool));
    
            var bubbleWrapRemovedCommentParameter = bubbleWrapRemovedComment != null ?
                new System.Data.Objects.ObjectParameter("BubbleWrapRemovedComment", bubbleWrapRemovedComment) :
                new System.Data.Objects.ObjectParameter("BubbleWrapRemovedComment", typeof(string));
    
            var placardsRemovedParameter = placardsRemoved.HasValue ?
                new System.Data.Objects.ObjectParameter("PlacardsRemoved", placardsRemoved) :
                new System.Data.Objects.ObjectParameter("PlacardsRemoved", typeof(bool));
    
            var placardsRemovedCommentParameter = placardsRemovedComment != null ?
                new System.Data.Objects.ObjectParameter("PlacardsRemovedComment", placardsRemovedComment) :
                new System.Data.Objects.ObjectParameter("PlacardsRemovedComment", typeof(string));
    
            var rubberFMRemovedParameter = rubberFMRemoved.HasValue ?
                new System.Data.Objects.ObjectParameter("RubberFMRemoved", rubberFMRemoved) :
                new System.Data.Objects.ObjectParameter("RubberFMRemoved", typeof(bool));
    
            var rubberFMRemovedCommentParameter = rubberFMRemovedComment != null ?
                new System.Data.Objects.ObjectParameter("RubberFMRemovedComment", rubberFMRemovedComment) :
                new System.Data.Objects.ObjectParameter("RubberFMRemovedComment", typeof(string));
    
            var paperFMRemovedParameter = paperFMRemoved.HasValue ?
                new System.Data.Objects.ObjectParameter("PaperFMRemoved", paperFMRemoved) :
                new System.Data.Objects.ObjectParameter("PaperFMRemoved", typeof(bool));
    
            var paperFMRemovedCommentParameter = paperFMRemovedComment != null ?
                new System.Data.Objects.ObjectParameter("PaperFMRemovedComment", paperFMRemovedComment) :
                new System.Data.Objects.ObjectParameter("PaperFMRemovedComment", typeof(string));
    
            // The interior damage flag and its comment follow the same three-state flag and
            // null-only string rules as the removal items.
            var visibleDamageInteriorParameter = visibleDamageInterior.HasValue ?
                new System.Data.Objects.ObjectParameter("VisibleDamageInterior", visibleDamageInterior) :
                new System.Data.Objects.ObjectParameter("VisibleDamageInterior", typeof(bool));
    
            var visibleDamageInteriorCommentParameter = visibleDamageInteriorComment != null ?
                new System.Data.Objects.ObjectParameter("VisibleDamageInteriorComment", visibleDamageInteriorComment) :
                new System.Data.Objects.ObjectParameter("VisibleDamageInteriorComment", typeof(string));
    
            var tailLightsTurnedParameter = tailLightsTurned.HasValue ?
                new System.Data.Objects.ObjectParameter("TailLightsTurned", tailLightsTurned) :
                new System.Data.Objects.ObjectParameter("TailLightsTurned", typeof(bool));
    
            var tailLightsTurnedCommentParameter = tailLightsTurnedComment != null ?
                new System.Data.Objects.ObjectParameter("TailLightsTurnedComment", tailLightsTurnedComment) :
                new System.Data.Objects.ObjectParameter("TailLightsTurnedComment", typeof(string));
    
            var tailLightsPluggedInParameter = tailLightsPluggedIn.HasValue ?
                new System.Data.Objects.ObjectParameter("TailLightsPluggedIn", tailLightsPluggedIn) :
                new System.Data.Objects.ObjectParameter("TailLightsPluggedIn", typeof(bool));
    
            var tailLightsPluggedInCommentParameter = tailLightsPluggedInComment != null ?
                new System.Data.Objects.ObjectParameter("TailLightsPluggedInComment", tailLightsPluggedInComment) :
                new System.Data.Objects.ObjectParameter("TailLightsPluggedInComment", typeof(string));
    
            var mudFlapsRemovedParameter = mudFlapsRemoved.HasValue ?
                new System.Data.Objects.ObjectParameter("MudFlapsRemoved", mudFlapsRemoved) :
                new System.Data.Objects.ObjectParameter("MudFlapsRemoved", typeof(bool));
    
            var mudFlapsRemovedCommentParameter = mudFlapsRemovedComment != null ?
                new System.Data.Objects.ObjectParameter("MudFlapsRemovedComment", mudFlapsRemovedComment) :
                new System.Data.Objects.ObjectParameter("MudFlapsRemovedComment", typeof(string));
    
            var autoWrapRemovedParameter = autoWrapRemoved.HasValue ?
                new System.Data.Objects.ObjectParameter("AutoWrapRemoved", autoWrapRemoved) :
                new System.Data.Objects.ObjectParameter("AutoWrapRemoved", typeof(bool));
    
            var autoWrapRemovedCommentParameter = autoWrapRemovedComment != null ?
                new System.Data.Objects.ObjectParameter("AutoWrapRemovedComment", autoWrapRemovedComment) :
                new System.Data.Objects.ObjectParameter("AutoWrapRemovedComment", typeof(string));
    
            // LowTorque and VeryLowTorque are separate flags sent side by side, and nothing here
            // stops both from being true, or one true and the other NULL.
            var lowTorqueParameter = lowTorque.HasValue ?
                new System.Data.Objects.ObjectParameter("LowTorque", lowTorque) :
                new System.Data.Objects.ObjectParameter("LowTorque", typeof(bool));
    
            var lowTorqueCommentParameter = lowTorqueComment != null ?
                new System.Data.Objects.ObjectParameter("LowTorqueComment", lowTorqueComment) :
                new System.Data.Objects.ObjectParameter("LowTorqueComment", typeof(string));
    
            var veryLowTorqueParameter = veryLowTorque.HasValue ?
                new System.Data.Objects.ObjectParameter("VeryLowTorque", veryLowTorque) :
                new System.Data.Objects.ObjectParameter("VeryLowTorque", typeof(bool));
    
            var veryLowTorqueCommentParameter = veryLowTorqueComment != null ?
                new System.Data.Objects.ObjectParameter("VeryLowTorqueComment", veryLowTorqueComment) :
                new System.Data.Objects.ObjectParameter("VeryLowTorqueComment", typeof(string));
    
            var antennaInstalledParameter = antennaInstalled.HasValue ?
                new System.Data.Objects.ObjectParameter("AntennaInstalled", antennaInstalled) :
                new System.Data.Objects.ObjectParameter("AntennaInstalled", typeof(bool));
    
            var antennaInstalledCommentParameter = antennaInstalledComment != null ?
                new System.Data.Objects.ObjectParameter("AntennaInstalledComment", antennaInstalledComment) :
                new System.Data.Objects.ObjectParameter("AntennaInstalledComment", typeof(string));
    
            var visibleDamageExteriorParameter = visibleDamageExterior.HasValue ?
                new System.Data.Objects.ObjectParameter("VisibleDamageExterior", visibleDamageExterior) :
                new System.Data.Objects.ObjectParameter("VisibleDamageExterior", typeof(bool));
    
            var visibleDamageExteriorCommentParameter = visibleDamageExteriorComment != null ?
                new System.Data.Objects.ObjectParameter("VisibleDamageExteriorComment", visibleDamageExteriorComment) :
                new System.Data.Objects.ObjectParameter("VisibleDamageExteriorComment", typeof(string));
    
            // TorqueAcceptable is a third torque-related flag that is likewise not reconciled with
            // the two torque flags above before sending.
            var torqueAcceptableParameter = torqueAcceptable.HasValue ?
                new System.Data.Objects.ObjectParameter("TorqueAcceptable", torqueAcceptable) :
                new System.Data.Objects.ObjectParameter("TorqueAcceptable", typeof(bool));
    
            var torqueAcceptableCommentParameter = torqueAcceptableComment != null ?
                new System.Data.Objects.ObjectParameter("TorqueAcceptableComment", torqueAcceptableComment) :
                new System.Data.Objects.ObjectParameter("TorqueAcceptableComment", typeof(string));
    
            // The location notes are a lone string with no paired flag. They sit between the
            // TorqueAcceptable pair and the bolt pairs, which matters for the positional argument
            // order described at the method.
            var inspectionLocationNotesParameter = inspectionLocationNotes != null ?
                new System.Data.Objects.ObjectParameter("InspectionLocationNotes", inspectionLocationNotes) :
                new System.Data.Objects.ObjectParameter("InspectionLocationNotes", typeof(string));
    
            // Both bolt flags are sent as given, so they can both be true, both false, or either
            // one NULL.
            var halfInchBoltsParameter = halfInchBolts.HasValue ?
                new System.Data.Objects.ObjectParameter("HalfInchBolts", halfInchBolts) :
                new System.Data.Objects.ObjectParameter("HalfInchBolts", typeof(bool));
    
            var halfInchBoltsCommentParameter = halfInchBoltsComment != null ?
                new System.Data.Objects.ObjectParameter("HalfInchBoltsComment", halfInchBoltsComment) :
                new System.Data.Objects.ObjectParameter("HalfInchBoltsComment", typeof(string));
    
            var threeEighthsBoltsParameter = threeEighthsBolts.HasValue ?
                new System.Data.Objects.ObjectParameter("ThreeEighthsBolts", threeEighthsBolts) :
                new System.Data.Objects.ObjectParameter("ThreeEighthsBolts", typeof(bool));
    
            var threeEighthsBoltsCommentParameter = threeEighthsBoltsComment != null ?
                new System.Data.Objects.ObjectParameter("ThreeEighthsBoltsComment", threeEighthsBoltsComment) :
                new System.Data.Objects.ObjectParameter("ThreeEighthsBoltsComment", typeof(string));
    
            // ExecuteFunction finds the function import by this exact name in the model, so
            // renaming the string without renaming the import makes the call fail at run time. It
            // runs the procedure once the call is made. The ObjectResult it returns can be
            // enumerated only once, so callers that need the value more than once must copy it
            // first.
            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<Nullable<decimal>>("spVehicleCarrierDeliveryInspectionInsert", vehicleIDParameter, loadVehicleIDParameter, carrierIDParameter, createdByUserIDParameter, inspectionUserEnteredUTCDateParameter, inspectionCompletedUTCDateParameter, odometerMileageParameter, fuelReadingParameter, burlapRemovedParameter, burlapRemovedCommentParameter, bubbleWrapRemovedParameter, bubbleWrapRemovedCommentParameter, placardsRemovedParameter, placardsRemovedCommentParameter, rubberFMRemovedParameter, rubberFMRemovedCommentParameter, paperFMRemovedParameter, paperFMRemovedCommentParameter, visibleDamageInteriorParameter, visibleDamageInteriorCommentParameter, tailLightsTurnedParameter, tailLightsTurnedCommentParameter, tailLightsPluggedInParameter, tailLightsPluggedInCommentParameter, mudFlapsRemovedParameter, mudFlapsRemovedCommentParameter, autoWrapRemovedParameter, autoWrapRemovedCommentParameter, lowTorqueParameter, lowTorqueCommentParameter, veryLowTorqueParameter, veryLowTorqueCommentParameter, antennaInstalledParameter, antennaInstalledCommentParameter, visibleDamageExteriorParameter, visibleDamageExteriorCommentParameter, torqueAcceptableParameter, torqueAcceptableCommentParameter, inspectionLocationNotesParameter, halfInchBoltsParameter, halfInchBoltsCommentParameter, threeEighthsBoltsParameter, threeEighthsBoltsCommentParameter);
        }
    
        /// <summary>
        /// Sets two ECM batch IDs, one exterior and one interior, on an existing inspection
        /// identified by its ID. A null for either batch ID reaches the procedure as NULL rather
        /// than being left out, so this wrapper has no way to send only one of them. The rows come
        /// back as nullable ints.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> spVehicleCarrierDeliveryInspectionUpdateECMBatchIDs(Nullable<int> vehicleCarrierDeliveryInspectionID, Nullable<int> exteriorECMBatchID, Nullable<int> interiorECMBatchID)
        {
            // A null inspection ID is sent as NULL and is not caught here; what the procedure does
            // with it is up to the procedure.
            var vehicleCarrierDeliveryInspectionIDParameter = vehicleCarrierDeliveryInspectionID.HasValue ?
                new System.Data.Objects.ObjectParameter("VehicleCarrierDeliveryInspectionID", vehicleCarrierDeliveryInspectionID) :
                new System.Data.Objects.ObjectParameter("VehicleCarrierDeliveryInspectionID", typeof(int));
    
            var exteriorECMBatchIDParameter = exteriorECMBatchID.HasValue ?
                new System.Data.Objects.ObjectParameter("ExteriorECMBatchID", exteriorECMBatchID) :
                new System.Data.Objects.ObjectParameter("ExteriorECMBatchID", typeof(int));
    
            var interiorECMBatchIDParameter = interiorECMBatchID.HasValue ?
                new System.Data.Objects.ObjectParameter("InteriorECMBatchID", interiorECMBatchID) :
                new System.Data.Objects.ObjectParameter("InteriorECMBatchID", typeof(int));
    
            // The three parameters are handed over in declaration order under the function import
            // name; the returned ObjectResult can be enumerated only once.
            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<Nullable<int>>("spVehicleCarrierDeliveryInspectionUpdateECMBatchIDs", vehicleCarrierDeliveryInspectionIDParameter, exteriorECMBatchIDParameter, interiorECMBatchIDParameter);
        }
    
        /// <summary>
        /// Fetches carrier rows for one user ID. Each row is materialized into a
        /// spCarrierSelectByUserID_Result object, with its columns mapped onto that type's
        /// properties.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spCarrierSelectByUserID_Result> spCarrierSelectByUserID(Nullable<int> userID)
        {
            // A null userID is sent as a NULL int instead of being rejected, so the procedure
            // itself decides what a missing user returns.
            var userIDParameter = userID.HasValue ?
                new System.Data.Objects.ObjectParameter("UserID", userID) :
                new System.Data.Objects.ObjectParameter("UserID", typeof(int));
    
            // The result type named in the generic argument must match the complex type mapped to
            // this import, or the call fails when the rows are materialized.
            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spCarrierSelectByUserID_Result>("spCarrierSelectByUserID", userIDParameter);
        }
    
        /// <summary>
        /// Looks up a customer-carrier code from a customer ID and a carrier ID. It returns an
        /// ObjectResult of strings, one per row. A call that matches nothing enumerates no items,
        /// and a row whose value is NULL yields a null string.
        /// </summary>
        public System.Data.Objects.ObjectResult<string> spCustomerCarrierFetchCustomerCarrierCodeByCustomerIDCarrierID(Nullable<int> customerID, Nullable<int> carrierID)
        {
            // The two IDs are built separately, so either one can be NULL while the other carries
            // a value.
            var customerIDParameter = customerID.HasValue ?
                new System.Data.Objects.ObjectParameter("CustomerID", customerID) :
                new System.Data.Objects.ObjectParameter("CustomerID", typeof(int));
    
            var carrierIDParameter = carrierID.HasValue ?
                new System.Data.Objects.ObjectParameter("CarrierID", carrierID) :
                new System.Data.Objects.ObjectParameter("CarrierID", typeof(int));
    
            // The customer parameter comes first and the carrier parameter second, matching the
            // declared order.
            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<string>("spCustomerCarrierFetchCustomerCarrierCodeByCustomerIDCarrierID", customerIDParameter, carrierIDParameter);
        }
    
        /// <summary>
        /// Returns a nullable int per row for one load ID. The "dbo_" prefix is part of the
        /// function import name in the model, and ExecuteFunction resolves that import name rather
        /// than the raw database procedure name.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> dbo_spVehicleVesselVoyageXRefSelectVINCountByLoadID(Nullable<int> loadID)
        {
            // A null loadID is sent as a NULL int; a value of zero is sent as zero, so the two
            // cases stay distinct.
            var loadIDParameter = loadID.HasValue ?
                new System.Data.Objects.ObjectParameter("LoadID", loadID) :
                new System.Data.Objects.ObjectParameter("LoadID", typeof(int));
    
            // The name string here repeats the prefixed method name exactly, and the two must stay
            // the same as the model's import.
            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<Nullable<int>>("dbo_spVehicleVesselVoyageXRefSelectVINCountByLoadID", loadIDParameter);
        }
    
        /// <summary>
        /// Fetches note rows for a vehicle identified by its whole VIN string and materializes them
        /// as spVehicleNotesFetch_Result objects. The string is passed as given, with no trimming
        /// or case change.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spVehicleNotesFetch_Result> spVehicleNotesFetch(string wholeVIN)
        {
            // Only null becomes a NULL parameter; an empty or whitespace VIN is sent as it is.
            var wholeVINParameter = wholeVIN != null ?
                new System.Data.Objects.ObjectParameter("WholeVIN", wholeVIN) :
                new System.Data.Objects.ObjectParameter("WholeVIN", typeof(string));
    
            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spVehicleNotesFetch_Result>("spVehicleNotesFetch", wholeVINParameter);
        }
    
        /// <summary>
        /// Sends a vehicle ID and three note strings to a single insert-or-update procedure, and
        /// returns nullable int rows. Each note field is sent on its own, so a call with some
        /// fields null and others filled reaches the procedure exactly in that shape.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> spVehicleNotesInsertUpdate(Nullable<int> vehicleID, string noteField1, string noteField2, string noteField3)
        {
            var vehicleIDParameter = vehicleID.HasValue ?
                new System.Data.Objects.ObjectParameter("VehicleID", vehicleID) :
                new System.Data.Objects.ObjectParameter("VehicleID", typeof(int));
    
            // Example: noteField1 = "" sends an empty string while noteField1 = null sends NULL.
            // Any difference between clearing a note and leaving it unset depends on the procedure
            // telling these apart.
            var noteField1Parameter = noteField1 != null ?
                new System.Data.Objects.ObjectParameter("NoteField1", noteField1) :
                new System.Data.Objects.ObjectParameter("NoteField1", typeof(string));
    
            var noteField2Parameter = noteField2 != null ?
                new System.Data.Objects.ObjectParameter("NoteField2", noteField2) :
                new System.Data.Objects.ObjectParameter("NoteField2", typeof(string));
    
            var noteField3Parameter = noteField3 != null ?
                new System.Data.Objects.ObjectParameter("NoteField3", noteField3) :
                new System.Data.Objects.ObjectParameter("NoteField3", typeof(string));
    
            // The four parameters go in as vehicle ID and then note fields one to three, the same
            // order as the method signature.
            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<Nullable<int>>("spVehicleNotesInsertUpdate", vehicleIDParameter, noteField1Parameter, noteField2Parameter, noteField3Parameter);
        }
    
        /// <summary>
        /// Resolves a customer location from a customer ID, a ramp code and a melsabexSPLC code,
        /// and returns rows of the matching result type. The parameter names here start in lower
        /// case, unlike the other methods, and each must match this import's declared parameter
        /// name.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.dbo_spGetCustomerLocationFromCustomerIDRampCodeMelsabexSPLC_Result> dbo_spGetCustomerLocationFromCustomerIDRampCodeMelsabexSPLC(Nullable<int> customerID, string rampCode, string melsabexSPLC)
        {
            var customerIDParameter = customerID.HasValue ?
                new System.Data.Objects.ObjectParameter("customerID", customerID) :
                new System.Data.Objects.ObjectParameter("customerID", typeof(int));
    
            // Both codes follow the null-only string rule, so an empty ramp code is sent as an
            // empty string.
            var rampCodeParameter = rampCode != null ?
                new System.Data.Objects.ObjectParameter("rampCode", rampCode) :
                new System.Data.Objects.ObjectParameter("rampCode", typeof(string));
    
            var melsabexSPLCParameter = melsabexSPLC != null ?
                new System.Data.Objects.ObjectParameter("melsabexSPLC", melsabexSPLC) :
                new System.Data.Objects.ObjectParameter("melsabexSPLC", typeof(string));
    
            // The result rows are materialized into the long-named result type, whose properties
            // must line up with the procedure's columns.
            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.dbo_spGetCustomerLocationFromCustomerIDRampCodeMelsabexSPLC_Result>("dbo_spGetCustomerLocationFromCustomerIDRampCodeMelsabexSPLC", customerIDParameter, rampCodeParameter, melsabexSPLCParameter);
        }
    
        /// <summary>
        /// Selects manufacturers for a manufacturer ID with a ShowInactive flag and a user ID.
        /// Because the flag is a nullable bool, it can also be sent as NULL besides true and false.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spManufacturerSelectAllActiveByManufacturerID_Result> spManufacturerSelectAllActiveByManufacturerID(Nullable<int> manufacturerID, Nullable<bool> showInactive, Nullable<int> userID)
        {
            var manufacturerIDParameter = manufacturerID.HasValue ?
                new System.Data.Objects.ObjectParameter("ManufacturerID", manufacturerID) :
                new System.Data.Objects.ObjectParameter("ManufacturerID", typeof(int));
    
            // Example: showInactive = null sends NULL typed as bool, not false, so a caller that
            // omits it does not get the false behaviour unless the procedure treats NULL that way.
            var showInactiveParameter = showInactive.HasValue ?
                new System.Data.Objects.ObjectParameter("ShowInactive", showInactive) :
                new System.Data.Objects.ObjectParameter("ShowInactive", typeof(bool));
    
            var userIDParameter = userID.HasValue ?
                new System.Data.Objects.ObjectParameter("UserID", userID) :
                new System.Data.Objects.ObjectParameter("UserID", typeof(int));
    
            // The three parameters are passed as ID, flag and then user, and the rows come back as
            // the active-manufacturer result type.
            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spManufacturerSelectAllActiveByManufacturerID_Result>("spManufacturerSelectAllActiveByManufacturerID", manufacturerIDParameter, showInactiveParameter, userIDParameter);
        }
    
        /// <summary>
        /// Calls the location delete procedure for one location ID and returns its nullable int
        /// rows. The wrapper returns whatever rows the procedure yields and does not inspect them.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> spLocationDelete(Nullable<int> locationID)
        {
            // A null locationID is sent as NULL rather than stopping the call, so the delete still
            // runs with a missing ID.
            var locationIDParameter = locationID.HasValue ?
                new System.Data.Objects.ObjectParameter("LocationID", locationID) :
                new System.Data.Objects.ObjectParameter("LocationID", typeof(int));
    
            // ExecuteFunction runs the procedure during this call, so callers get no confirmation
            // step or rollback from this method.
            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<Nullable<int>>("spLocationDelete", locationIDParameter);
        }
    
        /// <summary>
        /// Produces report rows for a customer, manufacturer and rake over a departure date range.
        /// The two dates are sent as given: nothing checks that the start precedes the end, and any
        /// time part is kept.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spRPTVINJourneyReportByCustomerIDByManufactuerIDByRakeID_Result> spRPTVINJourneyReportByCustomerIDByManufactuerIDByRakeID(Nullable<int> customerID, Nullable<int> manufacturerID, Nullable<int> rakeID, Nullable<System.DateTime> departureStartDate, Nullable<System.DateTime> departureEndDate)
        {
            var customerIDParameter = customerID.HasValue ?
                new System.Data.Objects.ObjectParameter("CustomerID", customerID) :
                new System.Data.Objects.ObjectParameter("CustomerID", typeof(int));
    
            var manufacturerIDParameter = manufacturerID.HasValue ?
                new System.Data.Objects.ObjectParameter("ManufacturerID", manufacturerID) :
                new System.Data.Objects.ObjectParameter("ManufacturerID", typeof(int));
    
            var rakeIDParameter = rakeID.HasValue ?
                new System.Data.Objects.ObjectParameter("RakeID", rakeID) :
                new System.Data.Objects.ObjectParameter("RakeID", typeof(int));
    
            // Either bound can be NULL on its own, which leaves that side of the range for the
            // procedure to handle.
            var departureStartDateParameter = departureStartDate.HasValue ?
                new System.Data.Objects.ObjectParameter("DepartureStartDate", departureStartDate) :
                new System.Data.Objects.ObjectParameter("DepartureStartDate", typeof(System.DateTime));
    
            var departureEndDateParameter = departureEndDate.HasValue ?
                new System.Data.Objects.ObjectParameter("DepartureEndDate", departureEndDate) :
                new System.Data.Objects.ObjectParameter("DepartureEndDate", typeof(System.DateTime));
    
            // All five parameters are passed in signature order, and the rows are materialized as
            // the journey report result type.
            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spRPTVINJourneyReportByCustomerIDByManufactuerIDByRakeID_Result>("spRPTVINJourneyReportByCustomerIDByManufactuerIDByRakeID", customerIDParameter, manufacturerIDParameter, rakeIDParameter, departureStartDateParameter, departureEndDateParameter);
        }
    
        /// <summary>
        /// Selects customer-manufacturer rows by customer and user. This method takes a ShowActive
        /// flag where the neighbouring methods take ShowInactive, so the meaning of true is not the
        /// same across them.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spCustomerManufacturerSelectByCustomerIDByUserID_Result> spCustomerManufacturerSelectByCustomerIDByUserID(Nullable<int> customerID, Nullable<int> userID, Nullable<bool> showActive)
        {
            var customerIDParameter = customerID.HasValue ?
                new System.Data.Objects.ObjectParameter("CustomerID", customerID) :
                new System.Data.Objects.ObjectParameter("CustomerID", typeof(int));
    
            var userIDParameter = userID.HasValue ?
                new System.Data.Objects.ObjectParameter("UserID", userID) :
                new System.Data.Objects.ObjectParameter("UserID", typeof(int));
    
            // A null showActive is sent as NULL typed as bool, giving three possible states
            // instead of two.
            var showActiveParameter = showActive.HasValue ?
                new System.Data.Objects.ObjectParameter("ShowActive", showActive) :
                new System.Data.Objects.ObjectParameter("ShowActive", typeof(bool));
    
            // The customer, user and flag parameters are passed in that order under this import
            // name.
            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spCustomerManufacturerSelectByCustomerIDByUserID_Result>("spCustomerManufacturerSelectByCustomerIDByUserID", customerIDParameter, userIDParameter, showActiveParameter);
        }
    
        /// <summary>
        /// Returns option description strings, one per row, for a manufacturer ID and an option
        /// code. The code string is sent without trimming or case change.
        /// </summary>
        public System.Data.Objects.ObjectResult<string> spCustomerOptionDescriptionFetchByManufacturerIDCustomerOption(Nullable<int> manufacturerID, string optionCode)
        {
            var manufacturerIDParameter = manufacturerID.HasValue ?
                new System.Data.Objects.ObjectParameter("ManufacturerID", manufacturerID) :
                new System.Data.Objects.ObjectParameter("ManufacturerID", typeof(int));
    
            // Only a null option code becomes NULL; an empty code is sent as an empty string.
            var optionCodeParameter = optionCode != null ?
                new System.Data.Objects.ObjectParameter("OptionCode", optionCode) :
                new System.Data.Objects.ObjectParameter("OptionCode", typeof(string));
    
            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<string>("spCustomerOptionDescriptionFetchByManufacturerIDCustomerOption", manufacturerIDParameter, optionCodeParameter);
        }

        /// <summary>
        /// Searches locations by name, with a Like flag, a ShowInactive flag and a user ID. Each of
        /// the two flags can be true, false or NULL.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spLocationSearchAllByLocationNameByUserID_Result> spLocationSearchAllByLocationNameByUserID(string locationName, Nullable<bool> like, Nullable<bool> showInactive, Nullable<int> userID)
        {
            // The name is passed unchanged; no wildcard characters are added here whatever the
            // Like flag says.
            var locationNameParameter = locationName != null ?
                new System.Data.Objects.ObjectParameter("LocationName", locationName) :
                new System.Data.Objects.ObjectParameter("LocationName", typeof(string));
    
            var likeParameter = like.HasValue ?
                new System.Data.Objects.ObjectParameter("Like", like) :
                new System.Data.Objects.ObjectParameter("Like", typeof(bool));
    
            var showInactiveParameter = showInactive.HasValue ?
                new System.Data.Objects.ObjectParameter("ShowInactive", showInactive) :
                new System.Data.Objects.ObjectParameter("ShowInactive", typeof(bool));
    
            var userIDParameter = userID.HasValue ?
                new System.Data.Objects.ObjectParameter("UserID", userID) :
                new System.Data.Objects.ObjectParameter("UserID", typeof(int));
    
            // All four parameters go to the import in signature order, and the rows come back as
            // the location search result type, which can be enumerated only once.
            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spLocationSearchAllByLocationNameByUserID_Result>("spLocationSearchAllByLocationNameByUserID", locationNameParameter, likeParameter, showInactiveParameter, userIDParameter);
        }
    }
}

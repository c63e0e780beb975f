/*
 * Stages parsed EDI records and fetches rail-car rows still waiting to be processed, all through
 * stored procedures that this context calls as function imports. Each method turns its .NET
 * arguments into named ObjectParameter objects, one per argument, and passes them to the inherited
 * ExecuteFunction, which runs the procedure on the context's connection. Five wrappers return a
 * sequence of nullable ints. The sixth returns rows of a result type. The 908, 911 and 915
 * wrappers each take a TALRATROHeaderStageID, and the header wrapper alone takes an
 * EDIImportBatchID. No state is kept between calls apart from the context itself. Warning 1591,
 * missing XML comment on a public member, is switched off for the file and restored at the end.
 */
#pragma warning disable 1591

namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel {
    
    using System;
    using System.Data.Objects;
    using System.Data.EntityClient;
    using Melsabex.RALDERIA.EltaVik.EDI.Entity;
    public partial class EDIFVSCMS_Import_Entities : BaseContext
    {
        /// <summary>
        /// Stages one shipment-notice line through the import_spTALRATRO904ASNType4StageInsert
        /// stored procedure. Every argument may be null, and each null becomes a database NULL
        /// rather than being left out. The call runs when this method is invoked. The returned
        /// ObjectResult is read from the open command and can be enumerated only once, so copy it
        /// to a list before reading it twice.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spTALRATRO904ASNType4StageInsert(Nullable<int> aSNStageID, string actionCode, string vIN, string modelYear, string orderSellingDivision, string vON, string vesselBookingNumber, string vesselName)
        {
            // Each argument gets its own ObjectParameter. The quoted name, not the C# argument
            // name, must match the function import's parameter name, so renaming that string
            // without changing the model mapping breaks the call.
            ObjectParameter aSNStageIDParameter;
            // HasValue decides between a parameter with a value and a typed null. A stage ID of 0
            // still has a value and is sent as 0, not NULL.
            if (aSNStageID.HasValue)
            {
                // A Nullable<int> that has a value boxes to a plain int, so the parameter's type
                // is taken from the value as int.
                aSNStageIDParameter = new ObjectParameter("ASNStageID", aSNStageID);
            }
            else
            {
                // With no value to take a type from, the type argument supplies int so the
                // provider can still declare the parameter. Its Value stays null.
                aSNStageIDParameter = new ObjectParameter("ASNStageID", typeof(int));
            }
    
            ObjectParameter actionCodeParameter;
            // Only a null reference takes the typed branch. An empty string is not null, so an
            // actionCode of "" is sent as an empty string and not as NULL.
            if (actionCode != null)
            {
                actionCodeParameter = new ObjectParameter("ActionCode", actionCode);
            }
            else
            {
                // The string type has to be given explicitly here, because a null value carries no
                // type of its own.
                actionCodeParameter = new ObjectParameter("ActionCode", typeof(string));
            }
    
            ObjectParameter vINParameter;
            // The VIN is forwarded unchanged. No length, case or character check happens in this
            // method.
            if (vIN != null)
            {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
    
            ObjectParameter modelYearParameter;
            // ModelYear is a string, so a value such as "2015" is bound as text, not as a number.
            if (modelYear != null)
            {
                modelYearParameter = new ObjectParameter("ModelYear", modelYear);
            }
            else
            {
                modelYearParameter = new ObjectParameter("ModelYear", typeof(string));
            }
    
            ObjectParameter orderSellingDivisionParameter;
            // This value is bound as OrderSellingDivision. The 908 wrapper sends a similar value
            // under SellingDivision, so the two procedures don't share a parameter name.
            if (orderSellingDivision != null)
            {
                orderSellingDivisionParameter = new ObjectParameter("OrderSellingDivision", orderSellingDivision);
            }
            else
            {
                orderSellingDivisionParameter = new ObjectParameter("OrderSellingDivision", typeof(string));
            }
    
            ObjectParameter vONParameter;
            // VON and the two vessel fields that follow are independent. Any mix of them may be
            // null, and each missing one becomes its own typed string parameter.
            if (vON != null)
            {
                vONParameter = new ObjectParameter("VON", vON);
            }
            else
            {
                vONParameter = new ObjectParameter("VON", typeof(string));
            }
    
            ObjectParameter vesselBookingNumberParameter;
            if (vesselBookingNumber != null)
            {
                vesselBookingNumberParameter = new ObjectParameter("VesselBookingNumber", vesselBookingNumber);
            }
            else
            {
                vesselBookingNumberParameter = new ObjectParameter("VesselBookingNumber", typeof(string));
            }
    
            ObjectParameter vesselNameParameter;
            if (vesselName != null)
            {
                vesselNameParameter = new ObjectParameter("VesselName", vesselName);
            }
            else
            {
                vesselNameParameter = new ObjectParameter("VesselName", typeof(string));
            }
    
            // The first argument is the function import name and must match the model exactly. The
            // eight parameters follow in the same order as the method arguments. If the procedure
            // gains a parameter, the signature, a parameter block and this list all have to change
            // together.
            return base.ExecuteFunction<Nullable<int>>("import_spTALRATRO904ASNType4StageInsert", aSNStageIDParameter, actionCodeParameter, vINParameter, modelYearParameter, orderSellingDivisionParameter, vONParameter, vesselBookingNumberParameter, vesselNameParameter);
        }
    
        /// <summary>
        /// Stages a dealer-change record under an existing header row. The header key comes from
        /// import_spTALRATROHeaderStageInsert, so that procedure has to run first to obtain the key.
        /// Nulls are bound as database NULLs, as in the other wrappers.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spTALRATRO908DealerChangeStageInsert(Nullable<int> talraTroHeaderStageID, string eventType, string sCACRequestToCode, string cDLCode, string vIN, Nullable<System.DateTime> requestDateTime, string inTransitPending, string reasonCode, string route, string sCACHandling, string sellingDivision, string dealerCode)
        {
            // The parameter name TALRATROHeaderStageID differs in casing from the C# argument.
            // Only the quoted string reaches the procedure.
            ObjectParameter talraTroHeaderStageIDParameter;
            if (talraTroHeaderStageID.HasValue)
            {
                talraTroHeaderStageIDParameter = new ObjectParameter("TALRATROHeaderStageID", talraTroHeaderStageID);
            }
            else
            {
                talraTroHeaderStageIDParameter = new ObjectParameter("TALRATROHeaderStageID", typeof(int));
            }
    
            ObjectParameter eventTypeParameter;
            if (eventType != null)
            {
                eventTypeParameter = new ObjectParameter("EventType", eventType);
            }
            else
            {
                eventTypeParameter = new ObjectParameter("EventType", typeof(string));
            }
    
            ObjectParameter sCACRequestToCodeParameter;
            if (sCACRequestToCode != null)
            {
                sCACRequestToCodeParameter = new ObjectParameter("SCACRequestToCode", sCACRequestToCode);
            }
            else
            {
                sCACRequestToCodeParameter = new ObjectParameter("SCACRequestToCode", typeof(string));
            }
    
            // CDLCode here, CDL in the 915 wrapper and PickUpCDL and DeliveryCDL in the 911
            // wrapper are distinct parameter names. Each quoted string has to match the procedure
            // its own wrapper calls.
            ObjectParameter cDLCodeParameter;
            if (cDLCode != null)
            {
                cDLCodeParameter = new ObjectParameter("CDLCode", cDLCode);
            }
            else
            {
                cDLCodeParameter = new ObjectParameter("CDLCode", typeof(string));
            }
    
            ObjectParameter vINParameter;
            if (vIN != null)
            {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
    
            ObjectParameter requestDateTimeParameter;
            // The date is bound as the DateTime the caller supplied. No time-zone or precision
            // change is made in this method.
            if (requestDateTime.HasValue)
            {
                requestDateTimeParameter = new ObjectParameter("RequestDateTime", requestDateTime);
            }
            else
            {
                // The type argument is the non-nullable DateTime because it names the underlying
                // value type. Nullness is carried by the missing value.
                requestDateTimeParameter = new ObjectParameter("RequestDateTime", typeof(System.DateTime));
            }
    
            ObjectParameter inTransitPendingParameter;
            // InTransitPending is a string rather than a bool, so whatever marker the caller uses
            // is passed as text with no conversion.
            if (inTransitPending != null)
            {
                inTransitPendingParameter = new ObjectParameter("InTransitPending", inTransitPending);
            }
            else
            {
                inTransitPendingParameter = new ObjectParameter("InTransitPending", typeof(string));
            }
    
            ObjectParameter reasonCodeParameter;
            if (reasonCode != null)
            {
                reasonCodeParameter = new ObjectParameter("ReasonCode", reasonCode);
            }
            else
            {
                reasonCodeParameter = new ObjectParameter("ReasonCode", typeof(string));
            }
    
            ObjectParameter routeParameter;
            if (route != null)
            {
                routeParameter = new ObjectParameter("Route", route);
            }
            else
            {
                routeParameter = new ObjectParameter("Route", typeof(string));
            }
    
            ObjectParameter sCACHandlingParameter;
            if (sCACHandling != null)
            {
                sCACHandlingParameter = new ObjectParameter("SCACHandling", sCACHandling);
            }
            else
            {
                sCACHandlingParameter = new ObjectParameter("SCACHandling", typeof(string));
            }
    
            ObjectParameter sellingDivisionParameter;
            if (sellingDivision != null)
            {
                sellingDivisionParameter = new ObjectParameter("SellingDivision", sellingDivision);
            }
            else
            {
                sellingDivisionParameter = new ObjectParameter("SellingDivision", typeof(string));
            }
    
            ObjectParameter dealerCodeParameter;
            if (dealerCode != null)
            {
                dealerCodeParameter = new ObjectParameter("DealerCode", dealerCode);
            }
            else
            {
                dealerCodeParameter = new ObjectParameter("DealerCode", typeof(string));
            }
    
            // Twelve parameters are passed, header key first, in signature order. An argument left
            // null still occupies its slot as a typed NULL rather than being dropped from the
            // list.
            return base.ExecuteFunction<Nullable<int>>("import_spTALRATRO908DealerChangeStageInsert", talraTroHeaderStageIDParameter, eventTypeParameter, sCACRequestToCodeParameter, cDLCodeParameter, vINParameter, requestDateTimeParameter, inTransitPendingParameter, reasonCodeParameter, routeParameter, sCACHandlingParameter, sellingDivisionParameter, dealerCodeParameter);
        }
    
        /// <summary>
        /// Binds 29 arguments to import_spTALRATRO911SpecialMoveStageInsert. They are a header key,
        /// then request details, a ten-field pick-up block and a matching ten-field delivery block,
        /// then a VIN count, one VIN and remarks. Every field is optional at this layer, so a call
        /// with all nulls still reaches the procedure with 29 NULL parameters.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spTALRATRO911SpecialMoveStageInsert(Nullable<int> talraTroHeaderStageID, string actionCode, string sCAC, string requestNumber, Nullable<System.DateTime> requestDate, string rateQualifier, string pickUpSellingDivision, string pickUpDealerCode, string pickUpCDL, string pickUpName, string pickUpStreet, string pickUpCity, string pickUpState, string pickUpContactName, string pickUpContactPhoneNumber, Nullable<System.DateTime> pickUpDateTime, string deliverySellingDivision, string deliveryDealerCode, string deliveryCDL, string deliveryName, string deliveryStreet, string deliveryCity, string deliveryState, string deliveryContactName, string deliveryContactPhoneNumber, Nullable<System.DateTime> deliveryDateTime, Nullable<int> numberOfVINs, string vIN, string remarks)
        {
            ObjectParameter talraTroHeaderStageIDParameter;
            if (talraTroHeaderStageID.HasValue)
            {
                talraTroHeaderStageIDParameter = new ObjectParameter("TALRATROHeaderStageID", talraTroHeaderStageID);
            }
            else
            {
                talraTroHeaderStageIDParameter = new ObjectParameter("TALRATROHeaderStageID", typeof(int));
            }
    
            ObjectParameter actionCodeParameter;
            if (actionCode != null)
            {
                actionCodeParameter = new ObjectParameter("ActionCode", actionCode);
            }
            else
            {
                actionCodeParameter = new ObjectParameter("ActionCode", typeof(string));
            }
    
            ObjectParameter sCACParameter;
            if (sCAC != null)
            {
                sCACParameter = new ObjectParameter("SCAC", sCAC);
            }
            else
            {
                sCACParameter = new ObjectParameter("SCAC", typeof(string));
            }
    
            ObjectParameter requestNumberParameter;
            if (requestNumber != null)
            {
                requestNumberParameter = new ObjectParameter("RequestNumber", requestNumber);
            }
            else
            {
                requestNumberParameter = new ObjectParameter("RequestNumber", typeof(string));
            }
    
            // RequestDate and the pick-up and delivery date-times below are three separate
            // nullable dates. Each is checked on its own, so one can be NULL while the others
            // carry values.
            ObjectParameter requestDateParameter;
            if (requestDate.HasValue)
            {
                requestDateParameter = new ObjectParameter("RequestDate", requestDate);
            }
            else
            {
                requestDateParameter = new ObjectParameter("RequestDate", typeof(System.DateTime));
            }
    
            ObjectParameter rateQualifierParameter;
            if (rateQualifier != null)
            {
                rateQualifierParameter = new ObjectParameter("RateQualifier", rateQualifier);
            }
            else
            {
                rateQualifierParameter = new ObjectParameter("RateQualifier", typeof(string));
            }
    
            // The pick-up fields run from selling division to date-time in the same order as the
            // delivery fields further down. Keeping the two blocks parallel makes a slip in the
            // final argument list easier to spot.
            ObjectParameter pickUpSellingDivisionParameter;
            if (pickUpSellingDivision != null)
            {
                pickUpSellingDivisionParameter = new ObjectParameter("PickUpSellingDivision", pickUpSellingDivision);
            }
            else
            {
                pickUpSellingDivisionParameter = new ObjectParameter("PickUpSellingDivision", typeof(string));
            }
    
            ObjectParameter pickUpDealerCodeParameter;
            if (pickUpDealerCode != null)
            {
                pickUpDealerCodeParameter = new ObjectParameter("PickUpDealerCode", pickUpDealerCode);
            }
            else
            {
                pickUpDealerCodeParameter = new ObjectParameter("PickUpDealerCode", typeof(string));
            }
    
            ObjectParameter pickUpCDLParameter;
            if (pickUpCDL != null)
            {
                pickUpCDLParameter = new ObjectParameter("PickUpCDL", pickUpCDL);
            }
            else
            {
                pickUpCDLParameter = new ObjectParameter("PickUpCDL", typeof(string));
            }
    
            ObjectParameter pickUpNameParameter;
            if (pickUpName != null)
            {
                pickUpNameParameter = new ObjectParameter("PickUpName", pickUpName);
            }
            else
            {
                pickUpNameParameter = new ObjectParameter("PickUpName", typeof(string));
            }
    
            ObjectParameter pickUpStreetParameter;
            if (pickUpStreet != null)
            {
                pickUpStreetParameter = new ObjectParameter("PickUpStreet", pickUpStreet);
            }
            else
            {
                pickUpStreetParameter = new ObjectParameter("PickUpStreet", typeof(string));
            }
    
            ObjectParameter pickUpCityParameter;
            if (pickUpCity != null)
            {
                pickUpCityParameter = new ObjectParameter("PickUpCity", pickUpCity);
            }
            else
            {
                pickUpCityParameter = new ObjectParameter("PickUpCity", typeof(string));
            }
    
            ObjectParameter pickUpStateParameter;
            if (pickUpState != null)
            {
                pickUpStateParameter = new ObjectParameter("PickUpState", pickUpState);
            }
            else
            {
                pickUpStateParameter = new ObjectParameter("PickUpState", typeof(string));
            }
    
            ObjectParameter pickUpContactNameParameter;
            if (pickUpContactName != null)
            {
                pickUpContactNameParameter = new ObjectParameter("PickUpContactName", pickUpContactName);
            }
            else
            {
                pickUpContactNameParameter = new ObjectParameter("PickUpContactName", typeof(string));
            }
    
            ObjectParameter pickUpContactPhoneNumberParameter;
            if (pickUpContactPhoneNumber != null)
            {
                pickUpContactPhoneNumberParameter = new ObjectParameter("PickUpContactPhoneNumber", pickUpContactPhoneNumber);
            }
            else
            {
                pickUpContactPhoneNumberParameter = new ObjectParameter("PickUpContactPhoneNumber", typeof(string));
            }
    
            ObjectParameter pickUpDateTimeParameter;
            if (pickUpDateTime.HasValue)
            {
                pickUpDateTimeParameter = new ObjectParameter("PickUpDateTime", pickUpDateTime);
            }
            else
            {
                pickUpDateTimeParameter = new ObjectParameter("PickUpDateTime", typeof(System.DateTime));
            }
    
            ObjectParameter deliverySellingDivisionParameter;
            // The delivery block starts here and mirrors the pick-up block field for field. Only
            // the "Delivery" prefix of each quoted name differs.
            if (deliverySellingDivision != null)
            {
                deliverySellingDivisionParameter = new ObjectParameter("DeliverySellingDivision", deliverySellingDivision);
            }
            else
            {
                deliverySellingDivisionParameter = new ObjectParameter("DeliverySellingDivision", typeof(string));
            }
    
            ObjectParameter deliveryDealerCodeParameter;
            if (deliveryDealerCode != null)
            {
                deliveryDealerCodeParameter = new ObjectParameter("DeliveryDealerCode", deliveryDealerCode);
            }
            else
            {
                deliveryDealerCodeParameter = new ObjectParameter("DeliveryDealerCode", typeof(string));
            }
    
            ObjectParameter deliveryCDLParameter;
            if (deliveryCDL != null)
            {
                deliveryCDLParameter = new ObjectParameter("DeliveryCDL", deliveryCDL);
            }
            else
            {
                deliveryCDLParameter = new ObjectParameter("DeliveryCDL", typeof(string));
            }
    
            ObjectParameter deliveryNameParameter;
            if (deliveryName != null)
            {
                deliveryNameParameter = new ObjectParameter("DeliveryName", deliveryName);
            }
            else
            {
                deliveryNameParameter = new ObjectParameter("DeliveryName", typeof(string));
            }
    
            ObjectParameter deliveryStreetParameter;
            if (deliveryStreet != null)
            {
                deliveryStreetParameter = new ObjectParameter("DeliveryStreet", deliveryStreet);
            }
            else
            {
                deliveryStreetParameter = new ObjectParameter("DeliveryStreet", typeof(string));
            }
    
            ObjectParameter deliveryCityParameter;
            if (deliveryCity != null)
            {
                deliveryCityParameter = new ObjectParameter("DeliveryCity", deliveryCity);
            }
            else
            {
                deliveryCityParameter = new ObjectParameter("DeliveryCity", typeof(string));
            }
    
            ObjectParameter deliveryStateParameter;
            if (deliveryState != null)
            {
                deliveryStateParameter = new ObjectParameter("DeliveryState", deliveryState);
            }
            else
            {
                deliveryStateParameter = new ObjectParameter("DeliveryState", typeof(string));
            }
    
            ObjectParameter deliveryContactNameParameter;
            if (deliveryContactName != null)
            {
                deliveryContactNameParameter = new ObjectParameter("DeliveryContactName", deliveryContactName);
            }
            else
            {
                deliveryContactNameParameter = new ObjectParameter("DeliveryContactName", typeof(string));
            }
    
            ObjectParameter deliveryContactPhoneNumberParameter;
            if (deliveryContactPhoneNumber != null)
            {
                deliveryContactPhoneNumberParameter = new ObjectParameter("DeliveryContactPhoneNumber", deliveryContactPhoneNumber);
            }
            else
            {
                deliveryContactPhoneNumberParameter = new ObjectParameter("DeliveryContactPhoneNumber", typeof(string));
            }
    
            ObjectParameter deliveryDateTimeParameter;
            if (deliveryDateTime.HasValue)
            {
                deliveryDateTimeParameter = new ObjectParameter("DeliveryDateTime", deliveryDateTime);
            }
            else
            {
                deliveryDateTimeParameter = new ObjectParameter("DeliveryDateTime", typeof(System.DateTime));
            }
    
            ObjectParameter numberOfVINsParameter;
            // NumberOfVINs and the single VIN below are bound independently, with no cross-check
            // in this method. For example, a count of 3 is sent as 3 alongside whichever one VIN
            // the caller passes.
            if (numberOfVINs.HasValue)
            {
                numberOfVINsParameter = new ObjectParameter("NumberOfVINs", numberOfVINs);
            }
            else
            {
                numberOfVINsParameter = new ObjectParameter("NumberOfVINs", typeof(int));
            }
    
            ObjectParameter vINParameter;
            if (vIN != null)
            {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
    
            ObjectParameter remarksParameter;
            // Remarks is passed whole, whatever its length. No truncation happens in this method.
            if (remarks != null)
            {
                remarksParameter = new ObjectParameter("Remarks", remarks);
            }
            else
            {
                remarksParameter = new ObjectParameter("Remarks", typeof(string));
            }
    
            // The 29 parameters here follow the signature order: header key, request fields,
            // pick-up block, delivery block, then count, VIN and remarks. Reordering the C#
            // arguments without reordering this list would still compile.
            return base.ExecuteFunction<Nullable<int>>("import_spTALRATRO911SpecialMoveStageInsert", talraTroHeaderStageIDParameter, actionCodeParameter, sCACParameter, requestNumberParameter, requestDateParameter, rateQualifierParameter, pickUpSellingDivisionParameter, pickUpDealerCodeParameter, pickUpCDLParameter, pickUpNameParameter, pickUpStreetParameter, pickUpCityParameter, pickUpStateParameter, pickUpContactNameParameter, pickUpContactPhoneNumberParameter, pickUpDateTimeParameter, deliverySellingDivisionParameter, deliveryDealerCodeParameter, deliveryCDLParameter, deliveryNameParameter, deliveryStreetParameter, deliveryCityParameter, deliveryStateParameter, deliveryContactNameParameter, deliveryContactPhoneNumberParameter, deliveryDateTimeParameter, numberOfVINsParameter, vINParameter, remarksParameter);
        }
    
        /// <summary>
        /// Stages one row for import_spTALRATRO915ACKStageInsert under a header key. Nine arguments
        /// are bound: event type, SCAC, CDL, request number, VIN, a timestamp, the accept/reject
        /// flag and an error or warning code.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spTALRATRO915ACKStageInsert(Nullable<int> talraTroHeaderStageID, string eventType, string sCAC, string cDL, string requestNumber, string vIN, Nullable<System.DateTime> dateTime, string acceptRejectFlag, string errorWarningCode)
        {
            ObjectParameter talraTroHeaderStageIDParameter;
            if (talraTroHeaderStageID.HasValue)
            {
                talraTroHeaderStageIDParameter = new ObjectParameter("TALRATROHeaderStageID", talraTroHeaderStageID);
            }
            else
            {
                talraTroHeaderStageIDParameter = new ObjectParameter("TALRATROHeaderStageID", typeof(int));
            }
    
            ObjectParameter eventTypeParameter;
            if (eventType != null)
            {
                eventTypeParameter = new ObjectParameter("EventType", eventType);
            }
            else
            {
                eventTypeParameter = new ObjectParameter("EventType", typeof(string));
            }
    
            ObjectParameter sCACParameter;
            if (sCAC != null)
            {
                sCACParameter = new ObjectParameter("SCAC", sCAC);
            }
            else
            {
                sCACParameter = new ObjectParameter("SCAC", typeof(string));
            }
    
            ObjectParameter cDLParameter;
            if (cDL != null)
            {
                cDLParameter = new ObjectParameter("CDL", cDL);
            }
            else
            {
                cDLParameter = new ObjectParameter("CDL", typeof(string));
            }
    
            ObjectParameter requestNumberParameter;
            if (requestNumber != null)
            {
                requestNumberParameter = new ObjectParameter("RequestNumber", requestNumber);
            }
            else
            {
                requestNumberParameter = new ObjectParameter("RequestNumber", typeof(string));
            }
    
            ObjectParameter vINParameter;
            if (vIN != null)
            {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
    
            ObjectParameter dateTimeParameter;
            // The quoted "DateTime" is the procedure's parameter name. It is unrelated to the
            // System.DateTime type used in the null branch below.
            if (dateTime.HasValue)
            {
                dateTimeParameter = new ObjectParameter("DateTime", dateTime);
            }
            else
            {
                dateTimeParameter = new ObjectParameter("DateTime", typeof(System.DateTime));
            }
    
            ObjectParameter acceptRejectFlagParameter;
            // AcceptRejectFlag is a string, so its spelling and case pass through untouched. A
            // caller sending "a" and one sending "A" produce different parameter values.
            if (acceptRejectFlag != null)
            {
                acceptRejectFlagParameter = new ObjectParameter("AcceptRejectFlag", acceptRejectFlag);
            }
            else
            {
                acceptRejectFlagParameter = new ObjectParameter("AcceptRejectFlag", typeof(string));
            }
    
            ObjectParameter errorWarningCodeParameter;
            // Both a null and an empty error/warning code are possible. Only null becomes NULL,
            // while "" is sent as an empty string.
            if (errorWarningCode != null)
            {
                errorWarningCodeParameter = new ObjectParameter("ErrorWarningCode", errorWarningCode);
            }
            else
            {
                errorWarningCodeParameter = new ObjectParameter("ErrorWarningCode", typeof(string));
            }
    
            // Nine parameters in signature order, the header key first as in the 908 and 911
            // wrappers.
            return base.ExecuteFunction<Nullable<int>>("import_spTALRATRO915ACKStageInsert", talraTroHeaderStageIDParameter, eventTypeParameter, sCACParameter, cDLParameter, requestNumberParameter, vINParameter, dateTimeParameter, acceptRejectFlagParameter, errorWarningCodeParameter);
        }
    
        /// <summary>
        /// Stages a header row from sender, receiver, transaction type, transaction date and import
        /// batch ID. Unlike the 908, 911 and 915 wrappers it takes no TALRATROHeaderStageID, and it
        /// is the only wrapper in this class that takes an EDIImportBatchID.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spTALRATROHeaderStageInsert(string senderID, string receiverID, string transactionType, Nullable<System.DateTime> transactionDate, Nullable<int> eDIImportBatchID)
        {
            ObjectParameter senderIDParameter;
            if (senderID != null)
            {
                senderIDParameter = new ObjectParameter("SenderID", senderID);
            }
            else
            {
                senderIDParameter = new ObjectParameter("SenderID", typeof(string));
            }
    
            ObjectParameter receiverIDParameter;
            if (receiverID != null)
            {
                receiverIDParameter = new ObjectParameter("ReceiverID", receiverID);
            }
            else
            {
                receiverIDParameter = new ObjectParameter("ReceiverID", typeof(string));
            }
    
            ObjectParameter transactionTypeParameter;
            if (transactionType != null)
            {
                transactionTypeParameter = new ObjectParameter("TransactionType", transactionType);
            }
            else
            {
                transactionTypeParameter = new ObjectParameter("TransactionType", typeof(string));
            }
    
            ObjectParameter transactionDateParameter;
            // A missing transaction date becomes a typed DateTime NULL. The current time is not
            // filled in here.
            if (transactionDate.HasValue)
            {
                transactionDateParameter = new ObjectParameter("TransactionDate", transactionDate);
            }
            else
            {
                transactionDateParameter = new ObjectParameter("TransactionDate", typeof(System.DateTime));
            }
    
            ObjectParameter eDIImportBatchIDParameter;
            // A batch ID of 0 has a value and is sent as 0. Only a null batch ID becomes a
            // database NULL.
            if (eDIImportBatchID.HasValue)
            {
                eDIImportBatchIDParameter = new ObjectParameter("EDIImportBatchID", eDIImportBatchID);
            }
            else
            {
                eDIImportBatchIDParameter = new ObjectParameter("EDIImportBatchID", typeof(int));
            }
    
            // Five parameters in signature order. The nullable ints returned are whatever the
            // procedure selects.
            return base.ExecuteFunction<Nullable<int>>("import_spTALRATROHeaderStageInsert", senderIDParameter, receiverIDParameter, transactionTypeParameter, transactionDateParameter, eDIImportBatchIDParameter);
        }
    
        /// <summary>
        /// Calls import_spGeneric417RailCarSelectUnprocessedRecords with a retry limit and turns
        /// each returned row into an import_spGeneric417RailCarSelectUnprocessedRecords_Result. It
        /// is the only wrapper here that returns rows of a result type rather than nullable ints.
        /// </summary>
        public ObjectResult<import_spGeneric417RailCarSelectUnprocessedRecords_Result> import_spGeneric417RailCarSelectUnprocessedRecords(Nullable<int> maxRetryCount)
        {
            ObjectParameter maxRetryCountParameter;
            if (maxRetryCount.HasValue)
            {
                // MaxRetryCount is passed as given. Nothing here clamps it, so 0 or a negative
                // number reaches the procedure unchanged, and how it limits rows is decided there.
                maxRetryCountParameter = new ObjectParameter("MaxRetryCount", maxRetryCount);
            }
            else
            {
                // A null limit is bound as a typed int NULL, so the procedure receives NULL rather
                // than 0.
                maxRetryCountParameter = new ObjectParameter("MaxRetryCount", typeof(int));
            }
    
            // The procedure name is passed as the function import name with its one parameter.
            // Disposing the returned ObjectResult, or enumerating it to the end, releases the
            // reader it holds.
            return base.ExecuteFunction<import_spGeneric417RailCarSelectUnprocessedRecords_Result>("import_spGeneric417RailCarSelectUnprocessedRecords", maxRetryCountParameter);
        }
    }
}

#pragma warning restore 1591

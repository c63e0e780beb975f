    /*
     * Exposes database stored procedures of an EDI import data model as typed C# methods on a
     * partial context class, with one method per procedure. Each method turns its arguments into
     * ObjectParameter objects, one per procedure argument. It then passes them, with the procedure
     * name, to ExecuteFunction, which the class gets through BaseContext. A null argument becomes
     * a parameter that carries only its CLR type, so the procedure still receives that argument as
     * a typed database null rather than losing it. Insert methods return a one-column scalar
     * result typed as nullable int or decimal, and the SelectUnprocessedRecords methods return
     * rows mapped to generated _Result types; the methods keep no fields of their own.
     */
    namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
    {
        using System;
        using System.Data.Objects;
        using System.Data.Objects.DataClasses;
        using Melsabex.RALDERIA.EltaVik.EDI.Entity;
        
        public partial class EDIFVSCMS_Import_Entities : BaseContext
        {
            /// <summary>
            /// Stages one proof-of-delivery event by calling
            /// import_spVehicleProofofDeliveryStageInsert with seventeen arguments. Every argument
            /// is optional at this layer, so any rule about which ones are required is enforced by
            /// the procedure, not here. The procedure runs when ExecuteFunction is called. The
            /// returned ObjectResult yields the procedure's scalar column as nullable int values
            /// and can be enumerated only once.
            /// </summary>
            public ObjectResult<Nullable<int>> import_spVehicleProofofDeliveryStageInsert(Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, string vIN, Nullable<int> carrierID, Nullable<int> originLocationID, Nullable<int> destinationLocationID, string recipientName, byte[] signature, Nullable<int> eventTypeID, Nullable<int> dQCReprocessCount, string email)
            {
                // Each parameter local is declared and then assigned in exactly one branch, so C#
                // definite assignment guarantees it is set before the final ExecuteFunction call.
                ObjectParameter casperSourceIDParameter;
                // Nullable value types are tested with HasValue: casperSourceID = 42 gives a
                // parameter whose Value is 42, while a null casperSourceID falls to the else
                // branch.
                if (casperSourceID.HasValue)
                {
                    casperSourceIDParameter = new ObjectParameter("CasperSourceID", casperSourceID);
                }
                else
                {
                    // Building the parameter from typeof(int) instead of a value gives it a type
                    // but no value, which EF sends as a database null of that type; the name
                    // string must still match the function import's parameter name.
                    casperSourceIDParameter = new ObjectParameter("CasperSourceID", typeof(int));
                }
    
                // EventSourceID is the second parameter here, directly after CasperSourceID; other
                // insert methods in this class place it elsewhere, so each method's order has to
                // be read on its own.
                ObjectParameter eventSourceIDParameter;
                if (eventSourceID.HasValue)
                {
                    eventSourceIDParameter = new ObjectParameter("EventSourceID", eventSourceID);
                }
                else
                {
                    eventSourceIDParameter = new ObjectParameter("EventSourceID", typeof(int));
                }
    
                ObjectParameter locationIDParameter;
                if (locationID.HasValue)
                {
                    locationIDParameter = new ObjectParameter("LocationID", locationID);
                }
                else
                {
                    locationIDParameter = new ObjectParameter("LocationID", typeof(int));
                }
    
                // workDate and eventDate are separate DateTime parameters; this method neither
                // derives one from the other nor applies tZOffset to either.
                ObjectParameter workDateParameter;
                if (workDate.HasValue)
                {
                    workDateParameter = new ObjectParameter("WorkDate", workDate);
                }
                else
                {
                    workDateParameter = new ObjectParameter("WorkDate", typeof(System.DateTime));
                }
    
                // shift is forwarded as a raw int; no range of shift numbers is checked at this
                // layer.
                ObjectParameter shiftParameter;
                if (shift.HasValue)
                {
                    shiftParameter = new ObjectParameter("Shift", shift);
                }
                else
                {
                    shiftParameter = new ObjectParameter("Shift", typeof(int));
                }
    
                ObjectParameter operatorParameter;
                // Reference-type arguments such as strings are tested against null rather than
                // HasValue; an empty string is not null, so it is sent as an actual empty value,
                // not a database null.
                if (@operator != null)
                {
                    // The @ prefix only lets the C# keyword operator serve as an argument name;
                    // the database parameter itself is named Operator.
                    operatorParameter = new ObjectParameter("Operator", @operator);
                }
                else
                {
                    operatorParameter = new ObjectParameter("Operator", typeof(string));
                }
    
                ObjectParameter eventDateParameter;
                if (eventDate.HasValue)
                {
                    eventDateParameter = new ObjectParameter("EventDate", eventDate);
                }
                else
                {
                    eventDateParameter = new ObjectParameter("EventDate", typeof(System.DateTime));
                }
    
                ObjectParameter tZOffsetParameter;
                // TZOffset is the one decimal input of this method, so its null branch declares
                // typeof(decimal) to match the argument's type.
                if (tZOffset.HasValue)
                {
                    tZOffsetParameter = new ObjectParameter("TZOffset", tZOffset);
                }
                else
                {
                    tZOffsetParameter = new ObjectParameter("TZOffset", typeof(decimal));
                }
    
                // The local is named VINParameter with capital letters, but only the string "VIN"
                // matters to the procedure call.
                ObjectParameter VINParameter;
                if (vIN != null)
                {
                    VINParameter = new ObjectParameter("VIN", vIN);
                }
                else
                {
                    VINParameter = new ObjectParameter("VIN", typeof(string));
                }
    
                // carrierID, originLocationID and destinationLocationID are handled independently;
                // a null origin with a non-null destination, for example, is passed exactly as
                // given.
                ObjectParameter carrierIDParameter;
                if (carrierID.HasValue)
                {
                    carrierIDParameter = new ObjectParameter("CarrierID", carrierID);
                }
                else
                {
                    carrierIDParameter = new ObjectParameter("CarrierID", typeof(int));
                }
    
                ObjectParameter originLocationIDParameter;
                if (originLocationID.HasValue)
                {
                    originLocationIDParameter = new ObjectParameter("OriginLocationID", originLocationID);
                }
                else
                {
                    originLocationIDParameter = new ObjectParameter("OriginLocationID", typeof(int));
                }
    
                ObjectParameter destinationLocationIDParameter;
                if (destinationLocationID.HasValue)
                {
                    destinationLocationIDParameter = new ObjectParameter("DestinationLocationID", destinationLocationID);
                }
                else
                {
                    destinationLocationIDParameter = new ObjectParameter("DestinationLocationID", typeof(int));
                }
    
                // recipientName is forwarded unchanged, with no trimming or length check before it
                // reaches the procedure.
                ObjectParameter recipientNameParameter;
                if (recipientName != null)
                {
                    recipientNameParameter = new ObjectParameter("RecipientName", recipientName);
                }
                else
                {
                    recipientNameParameter = new ObjectParameter("RecipientName", typeof(string));
                }
    
                ObjectParameter signatureParameter;
                // A non-null signature array, even one of length zero, is sent as a value; only a
                // null array becomes a typed byte[] null.
                if (signature != null)
                {
                    signatureParameter = new ObjectParameter("Signature", signature);
                }
                else
                {
                    signatureParameter = new ObjectParameter("Signature", typeof(byte[]));
                }
    
                ObjectParameter eventTypeIDParameter;
                if (eventTypeID.HasValue)
                {
                    eventTypeIDParameter = new ObjectParameter("EventTypeID", eventTypeID);
                }
                else
                {
                    eventTypeIDParameter = new ObjectParameter("EventTypeID", typeof(int));
                }
    
                // dQCReprocessCount is passed through as given; this method neither increments it
                // nor compares it to any limit.
                ObjectParameter dQCReprocessCountParameter;
                if (dQCReprocessCount.HasValue)
                {
                    dQCReprocessCountParameter = new ObjectParameter("DQCReprocessCount", dQCReprocessCount);
                }
                else
                {
                    dQCReprocessCountParameter = new ObjectParameter("DQCReprocessCount", typeof(int));
                }
    
                // email is the last argument and becomes the last parameter; a blank string is not
                // turned into null.
                ObjectParameter emailParameter;
                if (email != null)
                {
                    emailParameter = new ObjectParameter("Email", email);
                }
                else
                {
                    emailParameter = new ObjectParameter("Email", typeof(string));
                }
    
                // The procedure name must match the function import name exactly, including the
                // lowercase "of" in ProofofDelivery, which differs from the ProofOfDelivery
                // spelling in the select method below. The seventeen parameters are passed in the
                // same order as the method's arguments.
                return this.ExecuteFunction<Nullable<int>>("import_spVehicleProofofDeliveryStageInsert", casperSourceIDParameter, eventSourceIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, VINParameter, carrierIDParameter, originLocationIDParameter, destinationLocationIDParameter, recipientNameParameter, signatureParameter, eventTypeIDParameter, dQCReprocessCountParameter, emailParameter);
            }

            /// <summary>
            /// Reads staged proof-of-delivery rows through
            /// import_spVehicleProofOfDeliveryStageSelectUnprocessedRecords and materializes each
            /// row as an import_spVehicleProofOfDeliveryStageSelectUnprocessedRecords_Result
            /// object. Which rows count as unprocessed, and how maxRetryCount limits them, is
            /// decided inside the procedure; this method only forwards the value.
            /// </summary>
            public ObjectResult<import_spVehicleProofOfDeliveryStageSelectUnprocessedRecords_Result> import_spVehicleProofOfDeliveryStageSelectUnprocessedRecords(Nullable<int> maxRetryCount)
            {
                ObjectParameter maxRetryCountParameter;
                if (maxRetryCount.HasValue)
                {
                    maxRetryCountParameter = new ObjectParameter("MaxRetryCount", maxRetryCount);
                }
                else
                {
                    // A null maxRetryCount is not replaced with a default here; the procedure
                    // receives a database null, and its own handling decides which rows come back.
                    maxRetryCountParameter = new ObjectParameter("MaxRetryCount", typeof(int));
                }
    
                // The generic argument names the complex type each result row is mapped to, so its
                // properties have to line up with the procedure's result columns. The ObjectResult
                // reads from an open data reader and can be enumerated only once, so a caller that
                // needs the rows twice must copy them, for example with ToList.
                return this.ExecuteFunction<import_spVehicleProofOfDeliveryStageSelectUnprocessedRecords_Result>("import_spVehicleProofOfDeliveryStageSelectUnprocessedRecords", maxRetryCountParameter);
            }

            /// <summary>
            /// Inserts one record through import_spTalvedexOEMInsert from fifteen arguments, twelve
            /// of them strings passed straight through; only workDate, locationID and
            /// dQCReprocessCount are value types. The procedure's scalar column is read as nullable
            /// decimal.
            /// </summary>
            public ObjectResult<Nullable<decimal>> import_spTalvedexOEMInsert(string vIN, string dealerCode, string sPLC, string sCAC, Nullable<System.DateTime> workDate, string agencySCAC, string bayLocation, string surveyType, string railCar, string unitPosition, string area, string type, string severity, Nullable<int> locationID, Nullable<int> dQCReprocessCount)
            {
                ObjectParameter VINParameter;
                // None of the string codes is trimmed, length-checked or changed in case here;
                // whatever text the caller holds, including surrounding whitespace, reaches the
                // procedure unchanged.
                if (vIN != null)
                {
                    VINParameter = new ObjectParameter("VIN", vIN);
                }
                else
                {
                    VINParameter = new ObjectParameter("VIN", typeof(string));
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
    
                // SPLC and SCAC are separate string parameters, and AgencySCAC below is a third
                // one; none is copied into another when it is null.
                ObjectParameter sPLCParameter;
                if (sPLC != null)
                {
                    sPLCParameter = new ObjectParameter("SPLC", sPLC);
                }
                else
                {
                    sPLCParameter = new ObjectParameter("SPLC", typeof(string));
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
    
                ObjectParameter workDateParameter;
                // workDate is the only date in this call; its null branch declares
                // typeof(System.DateTime) so the procedure still gets a typed date parameter.
                if (workDate.HasValue)
                {
                    workDateParameter = new ObjectParameter("WorkDate", workDate);
                }
                else
                {
                    workDateParameter = new ObjectParameter("WorkDate", typeof(System.DateTime));
                }
    
                ObjectParameter agencySCACParameter;
                if (agencySCAC != null)
                {
                    agencySCACParameter = new ObjectParameter("AgencySCAC", agencySCAC);
                }
                else
                {
                    agencySCACParameter = new ObjectParameter("AgencySCAC", typeof(string));
                }
    
                ObjectParameter bayLocationParameter;
                if (bayLocation != null)
                {
                    bayLocationParameter = new ObjectParameter("BayLocation", bayLocation);
                }
                else
                {
                    bayLocationParameter = new ObjectParameter("BayLocation", typeof(string));
                }
    
                ObjectParameter surveyTypeParameter;
                if (surveyType != null)
                {
                    surveyTypeParameter = new ObjectParameter("SurveyType", surveyType);
                }
                else
                {
                    surveyTypeParameter = new ObjectParameter("SurveyType", typeof(string));
                }
    
                // This method names the parameter RailCar with a capital C;
                // import_spNorfolkSouthern3RInsert below uses Railcar, and each string must match
                // its own function import.
                ObjectParameter railCarParameter;
                if (railCar != null)
                {
                    railCarParameter = new ObjectParameter("RailCar", railCar);
                }
                else
                {
                    railCarParameter = new ObjectParameter("RailCar", typeof(string));
                }
    
                ObjectParameter unitPositionParameter;
                if (unitPosition != null)
                {
                    unitPositionParameter = new ObjectParameter("UnitPosition", unitPosition);
                }
                else
                {
                    unitPositionParameter = new ObjectParameter("UnitPosition", typeof(string));
                }
    
                // area, type and severity are plain text in this procedure, whereas the yard
                // inspection insert below sends integer IDs for the same kinds of fields.
                ObjectParameter areaParameter;
                if (area != null)
                {
                    areaParameter = new ObjectParameter("Area", area);
                }
                else
                {
                    areaParameter = new ObjectParameter("Area", typeof(string));
                }
    
                ObjectParameter typeParameter;
                // The argument named type holds only text; it has no link to the typeof
                // expressions used in the null branches.
                if (type != null)
                {
                    typeParameter = new ObjectParameter("Type", type);
                }
                else
                {
                    typeParameter = new ObjectParameter("Type", typeof(string));
                }
    
                ObjectParameter severityParameter;
                if (severity != null)
                {
                    severityParameter = new ObjectParameter("Severity", severity);
                }
                else
                {
                    severityParameter = new ObjectParameter("Severity", typeof(string));
                }
    
                ObjectParameter locationIDParameter;
                if (locationID.HasValue)
                {
                    locationIDParameter = new ObjectParameter("LocationID", locationID);
                }
                else
                {
                    locationIDParameter = new ObjectParameter("LocationID", typeof(int));
                }
    
                // As in the other inserts, dQCReprocessCount is forwarded unchanged, and a null
                // count becomes a typed int null.
                ObjectParameter dQCReprocessCountParameter;
                if (dQCReprocessCount.HasValue)
                {
                    dQCReprocessCountParameter = new ObjectParameter("DQCReprocessCount", dQCReprocessCount);
                }
                else
                {
                    dQCReprocessCountParameter = new ObjectParameter("DQCReprocessCount", typeof(int));
                }
    
                // Each of the fifteen parameters built above is passed, in the same order as the
                // method's arguments.
                return this.ExecuteFunction<Nullable<decimal>>("import_spTalvedexOEMInsert", VINParameter, dealerCodeParameter, sPLCParameter, sCACParameter, workDateParameter, agencySCACParameter, bayLocationParameter, surveyTypeParameter, railCarParameter, unitPositionParameter, areaParameter, typeParameter, severityParameter, locationIDParameter, dQCReprocessCountParameter);
            }

            /// <summary>
            /// Inserts one record through import_spNorfolkSouthern3RInsert. Unlike the staging
            /// inserts, it takes an eDIImportBatchID as its first argument and has none of the
            /// location, shift or operator fields. Its scalar result is read as nullable int.
            /// </summary>
            public ObjectResult<Nullable<int>> import_spNorfolkSouthern3RInsert(Nullable<int> eDIImportBatchID, string vIN, string actionIndicator, string sCAC, string railOrConvoy, string destination, Nullable<System.DateTime> actionDate, string railcar)
            {
                ObjectParameter eDIImportBatchIDParameter;
                // A null eDIImportBatchID is not rejected here; it reaches the procedure as a
                // typed int null.
                if (eDIImportBatchID.HasValue)
                {
                    eDIImportBatchIDParameter = new ObjectParameter("EDIImportBatchID", eDIImportBatchID);
                }
                else
                {
                    eDIImportBatchIDParameter = new ObjectParameter("EDIImportBatchID", typeof(int));
                }
    
                // The local is named vINParameter here but VINParameter in the methods above; the
                // database parameter name VIN is the same in all of them.
                ObjectParameter vINParameter;
                if (vIN != null)
                {
                    vINParameter = new ObjectParameter("VIN", vIN);
                }
                else
                {
                    vINParameter = new ObjectParameter("VIN", typeof(string));
                }
    
                // actionIndicator, sCAC, railOrConvoy and destination are free strings; no set of
                // allowed values is checked at this layer.
                ObjectParameter actionIndicatorParameter;
                if (actionIndicator != null)
                {
                    actionIndicatorParameter = new ObjectParameter("ActionIndicator", actionIndicator);
                }
                else
                {
                    actionIndicatorParameter = new ObjectParameter("ActionIndicator", typeof(string));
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
    
                ObjectParameter railOrConvoyParameter;
                if (railOrConvoy != null)
                {
                    railOrConvoyParameter = new ObjectParameter("RailOrConvoy", railOrConvoy);
                }
                else
                {
                    railOrConvoyParameter = new ObjectParameter("RailOrConvoy", typeof(string));
                }
    
                ObjectParameter destinationParameter;
                if (destination != null)
                {
                    destinationParameter = new ObjectParameter("Destination", destination);
                }
                else
                {
                    destinationParameter = new ObjectParameter("Destination", typeof(string));
                }
    
                ObjectParameter actionDateParameter;
                // actionDate is the only value type besides eDIImportBatchID, so it is the only
                // other argument tested with HasValue; a null date is sent as a typed DateTime
                // null.
                if (actionDate.HasValue)
                {
                    actionDateParameter = new ObjectParameter("ActionDate", actionDate);
                }
                else
                {
                    actionDateParameter = new ObjectParameter("ActionDate", typeof(System.DateTime));
                }
    
                ObjectParameter railcarParameter;
                // Railcar with a lowercase c is the name this function import expects; copying
                // RailCar from the Talvedex method would not match it.
                if (railcar != null)
                {
                    railcarParameter = new ObjectParameter("Railcar", railcar);
                }
                else
                {
                    railcarParameter = new ObjectParameter("Railcar", typeof(string));
                }
    
                // The scalar result is read as nullable int, as in the proof-of-delivery insert,
                // not as decimal like the Talvedex insert.
                return this.ExecuteFunction<Nullable<int>>("import_spNorfolkSouthern3RInsert", eDIImportBatchIDParameter, vINParameter, actionIndicatorParameter, sCACParameter, railOrConvoyParameter, destinationParameter, actionDateParameter, railcarParameter);
            }

            /// <summary>
            /// Stages one user record through import_spBelviriaNetUserStageInsert. All eight
            /// arguments are strings, so every null check is a reference comparison and none uses
            /// HasValue. The scalar result is read as nullable decimal.
            /// </summary>
            public ObjectResult<Nullable<decimal>> import_spBelviriaNetUserStageInsert(string belviriaUserName, string firstName, string lastName, string emailAddress, string dealerCode, string phoneNumber, string address, string dealerName)
            {
                ObjectParameter belviriaUserNameParameter;
                // Names, email address, phone number and address are forwarded as raw text;
                // nothing here checks their format or length.
                if (belviriaUserName != null)
                {
                    belviriaUserNameParameter = new ObjectParameter("BelviriaUserName", belviriaUserName);
                }
                else
                {
                    belviriaUserNameParameter = new ObjectParameter("BelviriaUserName", typeof(string));
                }
    
                ObjectParameter firstNameParameter;
                if (firstName != null)
                {
                    firstNameParameter = new ObjectParameter("FirstName", firstName);
                }
                else
                {
                    firstNameParameter = new ObjectParameter("FirstName", typeof(string));
                }
    
                // firstName and lastName are separate parameters; a null in one does not affect
                // the other.
                ObjectParameter lastNameParameter;
                if (lastName != null)
                {
                    lastNameParameter = new ObjectParameter("LastName", lastName);
                }
                else
                {
                    lastNameParameter = new ObjectParameter("LastName", typeof(string));
                }
    
                ObjectParameter emailAddressParameter;
                if (emailAddress != null)
                {
                    emailAddressParameter = new ObjectParameter("EmailAddress", emailAddress);
                }
                else
                {
                    emailAddressParameter = new ObjectParameter("EmailAddress", typeof(string));
                }
    
                ObjectParameter dealerCodeParameter;
                // dealerCode is sent here and in import_spTalvedexOEMInsert, each time as a plain
                // string parameter named DealerCode.
                if (dealerCode != null)
                {
                    dealerCodeParameter = new ObjectParameter("DealerCode", dealerCode);
                }
                else
                {
                    dealerCodeParameter = new ObjectParameter("DealerCode", typeof(string));
                }
    
                ObjectParameter phoneNumberParameter;
                if (phoneNumber != null)
                {
                    phoneNumberParameter = new ObjectParameter("PhoneNumber", phoneNumber);
                }
                else
                {
                    phoneNumberParameter = new ObjectParameter("PhoneNumber", typeof(string));
                }
    
                // address is passed as one string; it is not split into parts at this layer.
                ObjectParameter addressParameter;
                if (address != null)
                {
                    addressParameter = new ObjectParameter("Address", address);
                }
                else
                {
                    addressParameter = new ObjectParameter("Address", typeof(string));
                }
    
                ObjectParameter dealerNameParameter;
                if (dealerName != null)
                {
                    dealerNameParameter = new ObjectParameter("DealerName", dealerName);
                }
                else
                {
                    dealerNameParameter = new ObjectParameter("DealerName", typeof(string));
                }
    
                // The eight parameters are passed in signature order, ending with DealerName.
                return this.ExecuteFunction<Nullable<decimal>>("import_spBelviriaNetUserStageInsert", belviriaUserNameParameter, firstNameParameter, lastNameParameter, emailAddressParameter, dealerCodeParameter, phoneNumberParameter, addressParameter, dealerNameParameter);
            }

            /// <summary>
            /// Stages one yard inspection record through import_spYardInspection96IStageInsert with
            /// twenty arguments. Unlike the other staging inserts, it takes a vinToken string
            /// instead of a vIN. It also takes integer IDs for area, type and severity, each with a
            /// sub ID, plus DmgClaimTypeID, CauseID and free-text comments.
            /// </summary>
            public ObjectResult<Nullable<decimal>> import_spYardInspection96IStageInsert(Nullable<int> casperSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, string vinToken, Nullable<int> areaID, Nullable<int> areaSubID, Nullable<int> typeID, Nullable<int> typeSubID, Nullable<int> severityID, Nullable<int> severitySubID, Nullable<int> dmgClaimTypeID, Nullable<int> causeID, string comments, Nullable<int> eventTypeID, Nullable<int> eventSourceID, Nullable<int> dQCReprocessCount)
            {
                ObjectParameter casperSourceIDParameter;
                if (casperSourceID.HasValue)
                {
                    casperSourceIDParameter = new ObjectParameter("CasperSourceID", casperSourceID);
                }
                else
                {
                    casperSourceIDParameter = new ObjectParameter("CasperSourceID", typeof(int));
                }
    
                ObjectParameter locationIDParameter;
                if (locationID.HasValue)
                {
                    locationIDParameter = new ObjectParameter("LocationID", locationID);
                }
                else
                {
                    locationIDParameter = new ObjectParameter("LocationID", typeof(int));
                }
    
                // workDate and eventDate again travel as separate DateTime parameters, with
                // tZOffset sent beside them and not applied here.
                ObjectParameter workDateParameter;
                if (workDate.HasValue)
                {
                    workDateParameter = new ObjectParameter("WorkDate", workDate);
                }
                else
                {
                    workDateParameter = new ObjectParameter("WorkDate", typeof(System.DateTime));
                }
    
                ObjectParameter shiftParameter;
                if (shift.HasValue)
                {
                    shiftParameter = new ObjectParameter("Shift", shift);
                }
                else
                {
                    shiftParameter = new ObjectParameter("Shift", typeof(int));
                }
    
                // The escaped @operator argument maps to the Operator parameter, as in the other
                // staging inserts.
                ObjectParameter operatorParameter;
                if (@operator != null)
                {
                    operatorParameter = new ObjectParameter("Operator", @operator);
                }
                else
                {
                    operatorParameter = new ObjectParameter("Operator", typeof(string));
                }
    
                ObjectParameter eventDateParameter;
                if (eventDate.HasValue)
                {
                    eventDateParameter = new ObjectParameter("EventDate", eventDate);
                }
                else
                {
                    eventDateParameter = new ObjectParameter("EventDate", typeof(System.DateTime));
                }
    
                ObjectParameter tZOffsetParameter;
                if (tZOffset.HasValue)
                {
                    tZOffsetParameter = new ObjectParameter("TZOffset", tZOffset);
                }
                else
                {
                    tZOffsetParameter = new ObjectParameter("TZOffset", typeof(decimal));
                }
    
                ObjectParameter vinTokenParameter;
                // vinToken is sent under the name VinToken; this method never takes a plain VIN or
                // derives one from the token.
                if (vinToken != null)
                {
                    vinTokenParameter = new ObjectParameter("VinToken", vinToken);
                }
                else
                {
                    vinTokenParameter = new ObjectParameter("VinToken", typeof(string));
                }
    
                ObjectParameter areaIDParameter;
                // Each main ID and its sub ID become separate parameters, so a caller can send
                // AreaID with a null AreaSubID; whether such a pair is accepted is up to the
                // procedure.
                if (areaID.HasValue)
                {
                    areaIDParameter = new ObjectParameter("AreaID", areaID);
                }
                else
                {
                    areaIDParameter = new ObjectParameter("AreaID", typeof(int));
                }
    
                ObjectParameter areaSubIDParameter;
                if (areaSubID.HasValue)
                {
                    areaSubIDParameter = new ObjectParameter("AreaSubID", areaSubID);
                }
                else
                {
                    areaSubIDParameter = new ObjectParameter("AreaSubID", typeof(int));
                }
    
                ObjectParameter typeIDParameter;
                if (typeID.HasValue)
                {
                    typeIDParameter = new ObjectParameter("TypeID", typeID);
                }
                else
                {
                    typeIDParameter = new ObjectParameter("TypeID", typeof(int));
                }
    
                ObjectParameter typeSubIDParameter;
                if (typeSubID.HasValue)
                {
                    typeSubIDParameter = new ObjectParameter("TypeSubID", typeSubID);
                }
                else
                {
                    typeSubIDParameter = new ObjectParameter("TypeSubID", typeof(int));
                }
    
                ObjectParameter severityIDParameter;
                if (severityID.HasValue)
                {
                    severityIDParameter = new ObjectParameter("SeverityID", severityID);
                }
                else
                {
                    severityIDParameter = new ObjectParameter("SeverityID", typeof(int));
                }
    
                // SeveritySubID is checked on its own, like AreaSubID and TypeSubID; a non-null
                // sub ID with a null main ID is also passed through as given.
                ObjectParameter severitySubIDParameter;
                if (severitySubID.HasValue)
                {
                    severitySubIDParameter = new ObjectParameter("SeveritySubID", severitySubID);
                }
                else
                {
                    severitySubIDParameter = new ObjectParameter("SeveritySubID", typeof(int));
                }
    
                ObjectParameter dmgClaimTypeIDParameter;
                if (dmgClaimTypeID.HasValue)
                {
                    dmgClaimTypeIDParameter = new ObjectParameter("DmgClaimTypeID", dmgClaimTypeID);
                }
                else
                {
                    dmgClaimTypeIDParameter = new ObjectParameter("DmgClaimTypeID", typeof(int));
                }
    
                // DmgClaimTypeID and CauseID are further independent nullable ints with the same
                // null handling.
                ObjectParameter causeIDParameter;
                if (causeID.HasValue)
                {
                    causeIDParameter = new ObjectParameter("CauseID", causeID);
                }
                else
                {
                    causeIDParameter = new ObjectParameter("CauseID", typeof(int));
                }
    
                ObjectParameter commentsParameter;
                // comments is forwarded unchanged; null becomes a typed string null, while an
                // empty string is sent as empty text.
                if (comments != null)
                {
                    commentsParameter = new ObjectParameter("Comments", comments);
                }
                else
                {
                    commentsParameter = new ObjectParameter("Comments", typeof(string));
                }
    
                ObjectParameter eventTypeIDParameter;
                if (eventTypeID.HasValue)
                {
                    eventTypeIDParameter = new ObjectParameter("EventTypeID", eventTypeID);
                }
                else
                {
                    eventTypeIDParameter = new ObjectParameter("EventTypeID", typeof(int));
                }
    
                // Here EventSourceID is built after EventTypeID, whereas the proof-of-delivery
                // insert builds it second; each method passes its parameters in its own signature
                // order.
                ObjectParameter eventSourceIDParameter;
                if (eventSourceID.HasValue)
                {
                    eventSourceIDParameter = new ObjectParameter("EventSourceID", eventSourceID);
                }
                else
                {
                    eventSourceIDParameter = new ObjectParameter("EventSourceID", typeof(int));
                }
    
                ObjectParameter dQCReprocessCountParameter;
                if (dQCReprocessCount.HasValue)
                {
                    dQCReprocessCountParameter = new ObjectParameter("DQCReprocessCount", dQCReprocessCount);
                }
                else
                {
                    dQCReprocessCountParameter = new ObjectParameter("DQCReprocessCount", typeof(int));
                }
    
                // The scalar result is read as nullable decimal, like the Talvedex, user and
                // production hold inserts; the proof-of-delivery and Norfolk Southern inserts read
                // nullable int.
                return this.ExecuteFunction<Nullable<decimal>>("import_spYardInspection96IStageInsert", casperSourceIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, vinTokenParameter, areaIDParameter, areaSubIDParameter, typeIDParameter, typeSubIDParameter, severityIDParameter, severitySubIDParameter, dmgClaimTypeIDParameter, causeIDParameter, commentsParameter, eventTypeIDParameter, eventSourceIDParameter, dQCReprocessCountParameter);
            }

            /// <summary>
            /// Reads staged yard inspection rows through
            /// import_spYardInspection96IStageSelectUnprocessedRecords and maps each one to the
            /// matching _Result type. It has the same shape as the proof-of-delivery select; only
            /// the procedure name and row type differ.
            /// </summary>
            public ObjectResult<import_spYardInspection96IStageSelectUnprocessedRecords_Result> import_spYardInspection96IStageSelectUnprocessedRecords(Nullable<int> maxRetryCount)
            {
                ObjectParameter maxRetryCountParameter;
                if (maxRetryCount.HasValue)
                {
                    maxRetryCountParameter = new ObjectParameter("MaxRetryCount", maxRetryCount);
                }
                else
                {
                    // As in the other selects, a null maxRetryCount reaches the procedure as a
                    // typed int null rather than a default value.
                    maxRetryCountParameter = new ObjectParameter("MaxRetryCount", typeof(int));
                }
    
                // Each call runs the procedure again; the returned ObjectResult itself can be
                // enumerated only once.
                return this.ExecuteFunction<import_spYardInspection96IStageSelectUnprocessedRecords_Result>("import_spYardInspection96IStageSelectUnprocessedRecords", maxRetryCountParameter);
            }

            /// <summary>
            /// Stages one production hold event through import_spVehicleProductionHoldStageInsert.
            /// It shares the CasperSourceID, location, shift, operator, event time, event type,
            /// event source and reprocess fields with the other staging inserts. It adds
            /// ProductionHoldCodeID, ProductionHoldStatusID, ReworkCompanyID and
            /// ReleaseAuthorizationName.
            /// </summary>
            public ObjectResult<Nullable<decimal>> import_spVehicleProductionHoldStageInsert(Nullable<int> casperSourceID, string vIN, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> eventSourceID, Nullable<int> dQCReprocessCount, Nullable<int> productionHoldCodeID, Nullable<int> productionHoldStatusID, Nullable<int> reworkCompanyID, string releaseAuthorizationName)
            {
                ObjectParameter casperSourceIDParameter;
                if (casperSourceID.HasValue)
                {
                    casperSourceIDParameter = new ObjectParameter("CasperSourceID", casperSourceID);
                }
                else
                {
                    casperSourceIDParameter = new ObjectParameter("CasperSourceID", typeof(int));
                }
    
                // VIN is the second parameter here, right after CasperSourceID, while the
                // proof-of-delivery insert takes it ninth.
                ObjectParameter vINParameter;
                if (vIN != null)
                {
                    vINParameter = new ObjectParameter("VIN", vIN);
                }
                else
                {
                    vINParameter = new ObjectParameter("VIN", typeof(string));
                }
    
                ObjectParameter locationIDParameter;
                if (locationID.HasValue)
                {
                    locationIDParameter = new ObjectParameter("LocationID", locationID);
                }
                else
                {
                    locationIDParameter = new ObjectParameter("LocationID", typeof(int));
                }
    
                ObjectParameter workDateParameter;
                if (workDate.HasValue)
                {
                    workDateParameter = new ObjectParameter("WorkDate", workDate);
                }
                else
                {
                    workDateParameter = new ObjectParameter("WorkDate", typeof(System.DateTime));
                }
    
                ObjectParameter shiftParameter;
                if (shift.HasValue)
                {
                    shiftParameter = new ObjectParameter("Shift", shift);
                }
                else
                {
                    shiftParameter = new ObjectParameter("Shift", typeof(int));
                }
    
                // Operator follows the same null handling as everywhere else: a null name becomes
                // a typed string null.
                ObjectParameter operatorParameter;
                if (@operator != null)
                {
                    operatorParameter = new ObjectParameter("Operator", @operator);
                }
                else
                {
                    operatorParameter = new ObjectParameter("Operator", typeof(string));
                }
    
                ObjectParameter eventDateParameter;
                if (eventDate.HasValue)
                {
                    eventDateParameter = new ObjectParameter("EventDate", eventDate);
                }
                else
                {
                    eventDateParameter = new ObjectParameter("EventDate", typeof(System.DateTime));
                }
    
                // TZOffset is a decimal, so a fractional offset such as -5.5 passes through
                // unchanged; a null offset becomes a typed decimal null.
                ObjectParameter tZOffsetParameter;
                if (tZOffset.HasValue)
                {
                    tZOffsetParameter = new ObjectParameter("TZOffset", tZOffset);
                }
                else
                {
                    tZOffsetParameter = new ObjectParameter("TZOffset", typeof(decimal));
                }
    
                ObjectParameter eventTypeIDParameter;
                if (eventTypeID.HasValue)
                {
                    eventTypeIDParameter = new ObjectParameter("EventTypeID", eventTypeID);
                }
                else
                {
                    eventTypeIDParameter = new ObjectParameter("EventTypeID", typeof(int));
                }
    
                ObjectParameter eventSourceIDParameter;
                if (eventSourceID.HasValue)
                {
                    eventSourceIDParameter = new ObjectParameter("EventSourceID", eventSourceID);
                }
                else
                {
                    eventSourceIDParameter = new ObjectParameter("EventSourceID", typeof(int));
                }
    
                // dQCReprocessCount sits before the hold-specific fields in this method rather
                // than at the end, as in the proof-of-delivery insert.
                ObjectParameter dQCReprocessCountParameter;
                if (dQCReprocessCount.HasValue)
                {
                    dQCReprocessCountParameter = new ObjectParameter("DQCReprocessCount", dQCReprocessCount);
                }
                else
                {
                    dQCReprocessCountParameter = new ObjectParameter("DQCReprocessCount", typeof(int));
                }
    
                // The three hold-related IDs are independent nullable ints; nothing here requires
                // a status or a rework company when a hold code is given.
                ObjectParameter productionHoldCodeIDParameter;
                if (productionHoldCodeID.HasValue)
                {
                    productionHoldCodeIDParameter = new ObjectParameter("ProductionHoldCodeID", productionHoldCodeID);
                }
                else
                {
                    productionHoldCodeIDParameter = new ObjectParameter("ProductionHoldCodeID", typeof(int));
                }
    
                ObjectParameter productionHoldStatusIDParameter;
                if (productionHoldStatusID.HasValue)
                {
                    productionHoldStatusIDParameter = new ObjectParameter("ProductionHoldStatusID", productionHoldStatusID);
                }
                else
                {
                    productionHoldStatusIDParameter = new ObjectParameter("ProductionHoldStatusID", typeof(int));
                }
    
                ObjectParameter reworkCompanyIDParameter;
                if (reworkCompanyID.HasValue)
                {
                    reworkCompanyIDParameter = new ObjectParameter("ReworkCompanyID", reworkCompanyID);
                }
                else
                {
                    reworkCompanyIDParameter = new ObjectParameter("ReworkCompanyID", typeof(int));
                }
    
                ObjectParameter releaseAuthorizationNameParameter;
                // releaseAuthorizationName is the only string after the event fields; null becomes
                // a typed string null, and an empty name is sent as empty text.
                if (releaseAuthorizationName != null)
                {
                    releaseAuthorizationNameParameter = new ObjectParameter("ReleaseAuthorizationName", releaseAuthorizationName);
                }
                else
                {
                    releaseAuthorizationNameParameter = new ObjectParameter("ReleaseAuthorizationName", typeof(string));
                }
    
                // The fifteen parameters are passed in signature order, and the scalar result is
                // read as nullable decimal.
                return this.ExecuteFunction<Nullable<decimal>>("import_spVehicleProductionHoldStageInsert", casperSourceIDParameter, vINParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, eventTypeIDParameter, eventSourceIDParameter, dQCReprocessCountParameter, productionHoldCodeIDParameter, productionHoldStatusIDParameter, reworkCompanyIDParameter, releaseAuthorizationNameParameter);
            }

            /// <summary>
            /// Reads staged production hold rows through
            /// import_spVehicleProductionHoldStageSelectUnprocessedRecords and maps each one to its
            /// _Result type. It follows the same pattern as the other two selects, with the row
            /// filtering done by the procedure.
            /// </summary>
            public ObjectResult<import_spVehicleProductionHoldStageSelectUnprocessedRecords_Result> import_spVehicleProductionHoldStageSelectUnprocessedRecords(Nullable<int> maxRetryCount)
            {
                ObjectParameter maxRetryCountParameter;
                if (maxRetryCount.HasValue)
                {
                    maxRetryCountParameter = new ObjectParameter("MaxRetryCount", maxRetryCount);
                }
                else
                {
                    maxRetryCountParameter = new ObjectParameter("MaxRetryCount", typeof(int));
                }
    
                // The returned rows come from a single procedure call and can be iterated only
                // once; a caller that needs them again must copy them or call this method again.
                return this.ExecuteFunction<import_spVehicleProductionHoldStageSelectUnprocessedRecords_Result>("import_spVehicleProductionHoldStageSelectUnprocessedRecords", maxRetryCountParameter);
            }
        }
    }

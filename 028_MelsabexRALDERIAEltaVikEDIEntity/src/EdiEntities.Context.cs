/*
 * Wraps database stored procedures for staging imported EDI data behind typed C# methods on an
 * Entity Framework object context: a damage-prevention header insert, a detail insert, a detail
 * select by header ID, a GM address insert, and a location lookup by SPLC and company. Every
 * method follows the same path. It turns each argument into a named ObjectParameter, using the
 * value when one is present or only a declared type when it is null, then hands the procedure name
 * and parameters to the inherited ExecuteFunction. The methods keep no state of their own and
 * share only the context they run on. The header insert returns a nullable decimal, while the
 * detail insert and select take a nullable int header stage ID, so a caller passing one to the
 * other must convert it.
 */
using System;
using System.Data.Objects;
using System.Data.EntityClient;
using Melsabex.RALDERIA.EltaVik.EDI.Entity;
namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    public partial class EDIFVSCMS_Import_Entities : BaseContext
    {
        /// <summary>
        /// Sends 34 values to the header-stage insert procedure and returns whatever single-column
        /// result it produces as nullable decimals. The work is one parameter block per argument,
        /// all in the same shape, followed by one ExecuteFunction call. Each parameter's name
        /// string, not its position in this signature, is what binds it to the function import, so
        /// renaming an argument here is harmless but changing a name string is not. Two dates
        /// arrive as DateTime?, yet interchangeDate and interchangeTime are plain strings passed
        /// through without parsing, so any format checks on them happen elsewhere or not at all.
        /// </summary>
        public ObjectResult<Nullable<decimal>> import_spDamagePrevention928HeaderStageInsert(Nullable<int> eDIPartnerID, string interChangeSenderID, string interchangeControlNumber, string inspectionAgency, Nullable<System.DateTime> inspectionDate, string surveyType, string rampCode, string cityName, string state, string inspectorIdentityCode, string identificationCodeQualifier, string inspectionLocationCode, string deckPositionCode, string senderCode, string sCAC, string equipmentInitial, string equipmentNumber, Nullable<System.DateTime> railroadWaybillDate, string sealStatusCode, string carTypeCode, string vIN, string dealerCode, string routeCode, string bayLocation, string automotiveManufacturersCode, string factoryCarOrderNumber, string vesselStowageLocation, Nullable<int> importBatchID, string applicationReceiverCode, string interchangeDate, string interchangeTime, string transactionSetControlNumber, string applicationSenderCode, string dataInterchangeControlNumber)
        {
            // Declared without a value and assigned in both branches below, so the compiler can
            // confirm it is set before the final call uses it.
            ObjectParameter eDIPartnerIDParameter;
            // For a Nullable<int>, HasValue picks the branch; when it is true, the boxed object
            // holds a plain int rather than a nullable wrapper. For example, eDIPartnerID = 42
            // produces an "EDIPartnerID" parameter whose value is 42 and whose type is int.
            if (eDIPartnerID.HasValue)
            {
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", eDIPartnerID);
            }
            else
            {
                // A null argument cannot yield a parameter type by itself, so the type is given
                // explicitly and the value stays null. This lets the provider declare the
                // parameter correctly and send a database NULL instead of failing to infer a type.
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", typeof(int));
            }
    
            // String arguments are tested against null only. An empty string is not null, so it
            // takes the first branch and is sent as an actual empty value, not as NULL.
            ObjectParameter interChangeSenderIDParameter;
            if (interChangeSenderID != null)
            {
                interChangeSenderIDParameter = new ObjectParameter("InterChangeSenderID", interChangeSenderID);
            }
            else
            {
                interChangeSenderIDParameter = new ObjectParameter("InterChangeSenderID", typeof(string));
            }
    
            ObjectParameter interchangeControlNumberParameter;
            if (interchangeControlNumber != null)
            {
                interchangeControlNumberParameter = new ObjectParameter("InterchangeControlNumber", interchangeControlNumber);
            }
            else
            {
                interchangeControlNumberParameter = new ObjectParameter("InterchangeControlNumber", typeof(string));
            }
    
            ObjectParameter inspectionAgencyParameter;
            if (inspectionAgency != null)
            {
                inspectionAgencyParameter = new ObjectParameter("InspectionAgency", inspectionAgency);
            }
            else
            {
                inspectionAgencyParameter = new ObjectParameter("InspectionAgency", typeof(string));
            }
    
            // The same nullable pattern as the partner ID, applied to a DateTime?. The value,
            // including its time portion, is passed through unchanged.
            ObjectParameter inspectionDateParameter;
            if (inspectionDate.HasValue)
            {
                inspectionDateParameter = new ObjectParameter("InspectionDate", inspectionDate);
            }
            else
            {
                // Declared as DateTime so that a missing inspection date still reaches the
                // procedure as a typed NULL.
                inspectionDateParameter = new ObjectParameter("InspectionDate", typeof(System.DateTime));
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
    
            ObjectParameter rampCodeParameter;
            if (rampCode != null)
            {
                rampCodeParameter = new ObjectParameter("RampCode", rampCode);
            }
            else
            {
                rampCodeParameter = new ObjectParameter("RampCode", typeof(string));
            }
    
            ObjectParameter cityNameParameter;
            if (cityName != null)
            {
                cityNameParameter = new ObjectParameter("CityName", cityName);
            }
            else
            {
                cityNameParameter = new ObjectParameter("CityName", typeof(string));
            }
    
            ObjectParameter stateParameter;
            if (state != null)
            {
                stateParameter = new ObjectParameter("State", state);
            }
            else
            {
                stateParameter = new ObjectParameter("State", typeof(string));
            }
    
            ObjectParameter inspectorIdentityCodeParameter;
            if (inspectorIdentityCode != null)
            {
                inspectorIdentityCodeParameter = new ObjectParameter("InspectorIdentityCode", inspectorIdentityCode);
            }
            else
            {
                inspectorIdentityCodeParameter = new ObjectParameter("InspectorIdentityCode", typeof(string));
            }
    
            ObjectParameter identificationCodeQualifierParameter;
            if (identificationCodeQualifier != null)
            {
                identificationCodeQualifierParameter = new ObjectParameter("IdentificationCodeQualifier", identificationCodeQualifier);
            }
            else
            {
                identificationCodeQualifierParameter = new ObjectParameter("IdentificationCodeQualifier", typeof(string));
            }
    
            ObjectParameter inspectionLocationCodeParameter;
            if (inspectionLocationCode != null)
            {
                inspectionLocationCodeParameter = new ObjectParameter("InspectionLocationCode", inspectionLocationCode);
            }
            else
            {
                inspectionLocationCodeParameter = new ObjectParameter("InspectionLocationCode", typeof(string));
            }
    
            ObjectParameter deckPositionCodeParameter;
            if (deckPositionCode != null)
            {
                deckPositionCodeParameter = new ObjectParameter("DeckPositionCode", deckPositionCode);
            }
            else
            {
                deckPositionCodeParameter = new ObjectParameter("DeckPositionCode", typeof(string));
            }
    
            ObjectParameter senderCodeParameter;
            if (senderCode != null)
            {
                senderCodeParameter = new ObjectParameter("SenderCode", senderCode);
            }
            else
            {
                senderCodeParameter = new ObjectParameter("SenderCode", typeof(string));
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
    
            ObjectParameter equipmentInitialParameter;
            if (equipmentInitial != null)
            {
                equipmentInitialParameter = new ObjectParameter("EquipmentInitial", equipmentInitial);
            }
            else
            {
                equipmentInitialParameter = new ObjectParameter("EquipmentInitial", typeof(string));
            }
    
            ObjectParameter equipmentNumberParameter;
            if (equipmentNumber != null)
            {
                equipmentNumberParameter = new ObjectParameter("EquipmentNumber", equipmentNumber);
            }
            else
            {
                equipmentNumberParameter = new ObjectParameter("EquipmentNumber", typeof(string));
            }
    
            // The waybill date follows the same DateTime? pattern as the inspection date, so the
            // two behave the same way when absent.
            ObjectParameter railroadWaybillDateParameter;
            if (railroadWaybillDate.HasValue)
            {
                railroadWaybillDateParameter = new ObjectParameter("RailroadWaybillDate", railroadWaybillDate);
            }
            else
            {
                railroadWaybillDateParameter = new ObjectParameter("RailroadWaybillDate", typeof(System.DateTime));
            }
    
            ObjectParameter sealStatusCodeParameter;
            if (sealStatusCode != null)
            {
                sealStatusCodeParameter = new ObjectParameter("SealStatusCode", sealStatusCode);
            }
            else
            {
                sealStatusCodeParameter = new ObjectParameter("SealStatusCode", typeof(string));
            }
    
            ObjectParameter carTypeCodeParameter;
            if (carTypeCode != null)
            {
                carTypeCodeParameter = new ObjectParameter("CarTypeCode", carTypeCode);
            }
            else
            {
                carTypeCodeParameter = new ObjectParameter("CarTypeCode", typeof(string));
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
    
            ObjectParameter dealerCodeParameter;
            if (dealerCode != null)
            {
                dealerCodeParameter = new ObjectParameter("DealerCode", dealerCode);
            }
            else
            {
                dealerCodeParameter = new ObjectParameter("DealerCode", typeof(string));
            }
    
            ObjectParameter routeCodeParameter;
            if (routeCode != null)
            {
                routeCodeParameter = new ObjectParameter("RouteCode", routeCode);
            }
            else
            {
                routeCodeParameter = new ObjectParameter("RouteCode", typeof(string));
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
    
            ObjectParameter automotiveManufacturersCodeParameter;
            if (automotiveManufacturersCode != null)
            {
                automotiveManufacturersCodeParameter = new ObjectParameter("AutomotiveManufacturersCode", automotiveManufacturersCode);
            }
            else
            {
                automotiveManufacturersCodeParameter = new ObjectParameter("AutomotiveManufacturersCode", typeof(string));
            }
    
            ObjectParameter factoryCarOrderNumberParameter;
            if (factoryCarOrderNumber != null)
            {
                factoryCarOrderNumberParameter = new ObjectParameter("FactoryCarOrderNumber", factoryCarOrderNumber);
            }
            else
            {
                factoryCarOrderNumberParameter = new ObjectParameter("FactoryCarOrderNumber", typeof(string));
            }
    
            ObjectParameter vesselStowageLocationParameter;
            if (vesselStowageLocation != null)
            {
                vesselStowageLocationParameter = new ObjectParameter("VesselStowageLocation", vesselStowageLocation);
            }
            else
            {
                vesselStowageLocationParameter = new ObjectParameter("VesselStowageLocation", typeof(string));
            }
    
            // The import batch ID is one of only two int inputs in this call. Like the partner ID,
            // it becomes a typed NULL when the caller has no value for it.
            ObjectParameter importBatchIDParameter;
            if (importBatchID.HasValue)
            {
                importBatchIDParameter = new ObjectParameter("ImportBatchID", importBatchID);
            }
            else
            {
                importBatchIDParameter = new ObjectParameter("ImportBatchID", typeof(int));
            }
    
            ObjectParameter applicationReceiverCodeParameter;
            if (applicationReceiverCode != null)
            {
                applicationReceiverCodeParameter = new ObjectParameter("ApplicationReceiverCode", applicationReceiverCode);
            }
            else
            {
                applicationReceiverCodeParameter = new ObjectParameter("ApplicationReceiverCode", typeof(string));
            }
    
            // Although the name suggests a date, the interchange date is handled as text. It goes
            // through the null check only, so whatever string the caller holds is what the
            // procedure receives.
            ObjectParameter interchangeDateParameter;
            if (interchangeDate != null)
            {
                interchangeDateParameter = new ObjectParameter("InterchangeDate", interchangeDate);
            }
            else
            {
                interchangeDateParameter = new ObjectParameter("InterchangeDate", typeof(string));
            }
    
            // The interchange time is also text and is handled exactly like the interchange date.
            ObjectParameter interchangeTimeParameter;
            if (interchangeTime != null)
            {
                interchangeTimeParameter = new ObjectParameter("InterchangeTime", interchangeTime);
            }
            else
            {
                interchangeTimeParameter = new ObjectParameter("InterchangeTime", typeof(string));
            }
    
            ObjectParameter transactionSetControlNumberParameter;
            if (transactionSetControlNumber != null)
            {
                transactionSetControlNumberParameter = new ObjectParameter("TransactionSetControlNumber", transactionSetControlNumber);
            }
            else
            {
                transactionSetControlNumberParameter = new ObjectParameter("TransactionSetControlNumber", typeof(string));
            }
    
            ObjectParameter applicationSenderCodeParameter;
            if (applicationSenderCode != null)
            {
                applicationSenderCodeParameter = new ObjectParameter("ApplicationSenderCode", applicationSenderCode);
            }
            else
            {
                applicationSenderCodeParameter = new ObjectParameter("ApplicationSenderCode", typeof(string));
            }
    
            // This is the last parameter block. Its position matches the last entry in the
            // ExecuteFunction argument list, which keeps the two lists easy to compare by eye.
            ObjectParameter dataInterchangeControlNumberParameter;
            if (dataInterchangeControlNumber != null)
            {
                dataInterchangeControlNumberParameter = new ObjectParameter("DataInterchangeControlNumber", dataInterchangeControlNumber);
            }
            else
            {
                dataInterchangeControlNumberParameter = new ObjectParameter("DataInterchangeControlNumber", typeof(string));
            }
    
            // ExecuteFunction runs the mapped function import with these parameters and returns
            // its rows as an ObjectResult, which can be enumerated only once. A name string that
            // does not match a function import or one of its parameters surfaces as an exception
            // here rather than at compile time. A returned row can itself be null, so callers must
            // check HasValue before using it.
            return base.ExecuteFunction<Nullable<decimal>>("import_spDamagePrevention928HeaderStageInsert", eDIPartnerIDParameter, interChangeSenderIDParameter, interchangeControlNumberParameter, inspectionAgencyParameter, inspectionDateParameter, surveyTypeParameter, rampCodeParameter, cityNameParameter, stateParameter, inspectorIdentityCodeParameter, identificationCodeQualifierParameter, inspectionLocationCodeParameter, deckPositionCodeParameter, senderCodeParameter, sCACParameter, equipmentInitialParameter, equipmentNumberParameter, railroadWaybillDateParameter, sealStatusCodeParameter, carTypeCodeParameter, vINParameter, dealerCodeParameter, routeCodeParameter, bayLocationParameter, automotiveManufacturersCodeParameter, factoryCarOrderNumberParameter, vesselStowageLocationParameter, importBatchIDParameter, applicationReceiverCodeParameter, interchangeDateParameter, interchangeTimeParameter, transactionSetControlNumberParameter, applicationSenderCodeParameter, dataInterchangeControlNumberParameter);
        }
    
        /// <summary>
        /// Inserts one detail row (area code, area type, severity code) tied to a header stage ID
        /// and returns the procedure's nullable decimal result. It uses the same null-versus-typed
        /// parameter pattern as the header insert. If the header ID is missing, it is still sent as
        /// a typed NULL int, so whether an orphan detail is rejected is decided by the database,
        /// not by this method.
        /// </summary>
        public ObjectResult<Nullable<decimal>> import_spDamagePrevention928DetailStageInsert(Nullable<int> damagePrevention928HeaderStageID, string damageAreaCode, string damageAreaType, string damageSeverityCode)
        {
            // The header stage ID is the only non-string input. The three damage fields that
            // follow are strings, each checked only for null.
            ObjectParameter damagePrevention928HeaderStageIDParameter;
            if (damagePrevention928HeaderStageID.HasValue)
            {
                damagePrevention928HeaderStageIDParameter = new ObjectParameter("DamagePrevention928HeaderStageID", damagePrevention928HeaderStageID);
            }
            else
            {
                // Without an ID, the parameter carries type int and no value, which gives the
                // procedure a NULL key rather than a zero.
                damagePrevention928HeaderStageIDParameter = new ObjectParameter("DamagePrevention928HeaderStageID", typeof(int));
            }
    
            ObjectParameter damageAreaCodeParameter;
            if (damageAreaCode != null)
            {
                damageAreaCodeParameter = new ObjectParameter("DamageAreaCode", damageAreaCode);
            }
            else
            {
                damageAreaCodeParameter = new ObjectParameter("DamageAreaCode", typeof(string));
            }
    
            ObjectParameter damageAreaTypeParameter;
            if (damageAreaType != null)
            {
                damageAreaTypeParameter = new ObjectParameter("DamageAreaType", damageAreaType);
            }
            else
            {
                damageAreaTypeParameter = new ObjectParameter("DamageAreaType", typeof(string));
            }
    
            ObjectParameter damageSeverityCodeParameter;
            if (damageSeverityCode != null)
            {
                damageSeverityCodeParameter = new ObjectParameter("DamageSeverityCode", damageSeverityCode);
            }
            else
            {
                damageSeverityCodeParameter = new ObjectParameter("DamageSeverityCode", typeof(string));
            }
    
            // The four parameters are passed in the same order they were built, under the
            // procedure name used for the function import.
            return base.ExecuteFunction<Nullable<decimal>>("import_spDamagePrevention928DetailStageInsert", damagePrevention928HeaderStageIDParameter, damageAreaCodeParameter, damageAreaTypeParameter, damageSeverityCodeParameter);
        }

        /// <summary>
        /// Looks up non-dealer location IDs by an SPLC string and a company ID and returns them as
        /// nullable ints. Either input may be null. Each null still produces a typed parameter, so
        /// the call goes ahead and the procedure decides what a missing filter means.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spGetNonDealerLocationBySPLCEF(string sPLC, Nullable<int> companyID)
        {
            // The SPLC is a string, so only a null reference becomes a typed NULL. An empty or
            // space-filled code is passed as given.
            ObjectParameter sPLCParameter;
            if (sPLC != null)
            {
                sPLCParameter = new ObjectParameter("SPLC", sPLC);
            }
            else
            {
                sPLCParameter = new ObjectParameter("SPLC", typeof(string));
            }
    
            // A null company ID is sent as a NULL int, not as zero, which keeps "no company"
            // distinct from a company whose ID is 0.
            ObjectParameter companyIDParameter;
            if (companyID.HasValue)
            {
                companyIDParameter = new ObjectParameter("CompanyID", companyID);
            }
            else
            {
                companyIDParameter = new ObjectParameter("CompanyID", typeof(int));
            }
    
            // The result is a sequence, not a single value. A caller that wants one location must
            // choose which row to use and must handle an empty result or a null row.
            return base.ExecuteFunction<Nullable<int>>("import_spGetNonDealerLocationBySPLCEF", sPLCParameter, companyIDParameter);
        }
        
        /// <summary>
        /// Reads the detail rows for one header stage ID and returns them materialised as the
        /// complex type import_spDamagePrevention928DetailStageSelectByHeaderID_Result. This is the
        /// read counterpart of the detail insert and uses the same parameter name, so both
        /// procedures accept the same ID value.
        /// </summary>
        public ObjectResult<import_spDamagePrevention928DetailStageSelectByHeaderID_Result> import_spDamagePrevention928DetailStageSelectByHeaderID(Nullable<int> damagePrevention928HeaderStageID)
        {
            ObjectParameter damagePrevention928HeaderStageIDParameter;
            if (damagePrevention928HeaderStageID.HasValue)
            {
                damagePrevention928HeaderStageIDParameter = new ObjectParameter("DamagePrevention928HeaderStageID", damagePrevention928HeaderStageID);
            }
            else
            {
                damagePrevention928HeaderStageIDParameter = new ObjectParameter("DamagePrevention928HeaderStageID", typeof(int));
            }
    
            // Rows are read only as the returned ObjectResult is enumerated, and it can be
            // enumerated once. A caller that needs the rows more than once should copy them into a
            // list first.
            return base.ExecuteFunction<import_spDamagePrevention928DetailStageSelectByHeaderID_Result>("import_spDamagePrevention928DetailStageSelectByHeaderID", damagePrevention928HeaderStageIDParameter);
        }

        /// <summary>
        /// Inserts one GM address record for an import batch and returns the procedure's nullable
        /// int result. Apart from the batch ID, all 23 other inputs are strings that pass through
        /// unchanged, and sourceCodeDate is among them, so no date parsing happens here. Its
        /// parameters follow the same null-versus-typed rule as the other methods.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spGMAddressStageInsert(Nullable<int> eDIImportBatchID, string sellingSourceCode, string businessAssociateCode, string bussinessFunctionCode, string addressTypeCode, string sellingSourceDescription, string addressTypeDescription, string addressLine1, string addressLine2, string streetName, string pOBoxNumber, string cityName, string fIPSCountyName, string postalSTEquivalentCode, string postalSTEquivalentDescription, string postalCode, string iSOAlpha2CountryCode, string countryShortName, string iSOCountryName, string sPLC, string standardPointLocationCity, string standardPointLocationCounty, string demandArea, string sourceCodeDate)
        {
            // The batch ID parameter is named EDIImportBatchID here, while the header insert uses
            // ImportBatchID. Each name must match its own function import, so the two cannot be
            // made the same in only one place.
            ObjectParameter eDIImportBatchIDParameter;
            if (eDIImportBatchID.HasValue)
            {
                eDIImportBatchIDParameter = new ObjectParameter("EDIImportBatchID", eDIImportBatchID);
            }
            else
            {
                eDIImportBatchIDParameter = new ObjectParameter("EDIImportBatchID", typeof(int));
            }
    
            ObjectParameter sellingSourceCodeParameter;
            if (sellingSourceCode != null)
            {
                sellingSourceCodeParameter = new ObjectParameter("SellingSourceCode", sellingSourceCode);
            }
            else
            {
                sellingSourceCodeParameter = new ObjectParameter("SellingSourceCode", typeof(string));
            }
    
            ObjectParameter businessAssociateCodeParameter;
            if (businessAssociateCode != null)
            {
                businessAssociateCodeParameter = new ObjectParameter("BusinessAssociateCode", businessAssociateCode);
            }
            else
            {
                businessAssociateCodeParameter = new ObjectParameter("BusinessAssociateCode", typeof(string));
            }
    
            // The parameter name string must match the function import's parameter name exactly as
            // written here. Changing its spelling on only this side would break the binding at run
            // time.
            ObjectParameter bussinessFunctionCodeParameter;
            if (bussinessFunctionCode != null)
            {
                bussinessFunctionCodeParameter = new ObjectParameter("BussinessFunctionCode", bussinessFunctionCode);
            }
            else
            {
                bussinessFunctionCodeParameter = new ObjectParameter("BussinessFunctionCode", typeof(string));
            }
    
            ObjectParameter addressTypeCodeParameter;
            if (addressTypeCode != null)
            {
                addressTypeCodeParameter = new ObjectParameter("AddressTypeCode", addressTypeCode);
            }
            else
            {
                addressTypeCodeParameter = new ObjectParameter("AddressTypeCode", typeof(string));
            }
    
            ObjectParameter sellingSourceDescriptionParameter;
            if (sellingSourceDescription != null)
            {
                sellingSourceDescriptionParameter = new ObjectParameter("SellingSourceDescription", sellingSourceDescription);
            }
            else
            {
                sellingSourceDescriptionParameter = new ObjectParameter("SellingSourceDescription", typeof(string));
            }
    
            ObjectParameter addressTypeDescriptionParameter;
            if (addressTypeDescription != null)
            {
                addressTypeDescriptionParameter = new ObjectParameter("AddressTypeDescription", addressTypeDescription);
            }
            else
            {
                addressTypeDescriptionParameter = new ObjectParameter("AddressTypeDescription", typeof(string));
            }
    
            ObjectParameter addressLine1Parameter;
            if (addressLine1 != null)
            {
                addressLine1Parameter = new ObjectParameter("AddressLine1", addressLine1);
            }
            else
            {
                addressLine1Parameter = new ObjectParameter("AddressLine1", typeof(string));
            }
    
            ObjectParameter addressLine2Parameter;
            if (addressLine2 != null)
            {
                addressLine2Parameter = new ObjectParameter("AddressLine2", addressLine2);
            }
            else
            {
                addressLine2Parameter = new ObjectParameter("AddressLine2", typeof(string));
            }
    
            ObjectParameter streetNameParameter;
            if (streetName != null)
            {
                streetNameParameter = new ObjectParameter("StreetName", streetName);
            }
            else
            {
                streetNameParameter = new ObjectParameter("StreetName", typeof(string));
            }
    
            ObjectParameter pOBoxNumberParameter;
            if (pOBoxNumber != null)
            {
                pOBoxNumberParameter = new ObjectParameter("POBoxNumber", pOBoxNumber);
            }
            else
            {
                pOBoxNumberParameter = new ObjectParameter("POBoxNumber", typeof(string));
            }
    
            // cityName and CityName also appear in the header insert. These are separate local
            // parameters in separate methods, so the same name in both does not conflict.
            ObjectParameter cityNameParameter;
            if (cityName != null)
            {
                cityNameParameter = new ObjectParameter("CityName", cityName);
            }
            else
            {
                cityNameParameter = new ObjectParameter("CityName", typeof(string));
            }
    
            ObjectParameter fIPSCountyNameParameter;
            if (fIPSCountyName != null)
            {
                fIPSCountyNameParameter = new ObjectParameter("FIPSCountyName", fIPSCountyName);
            }
            else
            {
                fIPSCountyNameParameter = new ObjectParameter("FIPSCountyName", typeof(string));
            }
    
            ObjectParameter postalSTEquivalentCodeParameter;
            if (postalSTEquivalentCode != null)
            {
                postalSTEquivalentCodeParameter = new ObjectParameter("PostalSTEquivalentCode", postalSTEquivalentCode);
            }
            else
            {
                postalSTEquivalentCodeParameter = new ObjectParameter("PostalSTEquivalentCode", typeof(string));
            }
    
            ObjectParameter postalSTEquivalentDescriptionParameter;
            if (postalSTEquivalentDescription != null)
            {
                postalSTEquivalentDescriptionParameter = new ObjectParameter("PostalSTEquivalentDescription", postalSTEquivalentDescription);
            }
            else
            {
                postalSTEquivalentDescriptionParameter = new ObjectParameter("PostalSTEquivalentDescription", typeof(string));
            }
    
            ObjectParameter postalCodeParameter;
            if (postalCode != null)
            {
                postalCodeParameter = new ObjectParameter("PostalCode", postalCode);
            }
            else
            {
                postalCodeParameter = new ObjectParameter("PostalCode", typeof(string));
            }
    
            ObjectParameter iSOAlpha2CountryCodeParameter;
            if (iSOAlpha2CountryCode != null)
            {
                iSOAlpha2CountryCodeParameter = new ObjectParameter("ISOAlpha2CountryCode", iSOAlpha2CountryCode);
            }
            else
            {
                iSOAlpha2CountryCodeParameter = new ObjectParameter("ISOAlpha2CountryCode", typeof(string));
            }
    
            ObjectParameter countryShortNameParameter;
            if (countryShortName != null)
            {
                countryShortNameParameter = new ObjectParameter("CountryShortName", countryShortName);
            }
            else
            {
                countryShortNameParameter = new ObjectParameter("CountryShortName", typeof(string));
            }
    
            ObjectParameter iSOCountryNameParameter;
            if (iSOCountryName != null)
            {
                iSOCountryNameParameter = new ObjectParameter("ISOCountryName", iSOCountryName);
            }
            else
            {
                iSOCountryNameParameter = new ObjectParameter("ISOCountryName", typeof(string));
            }
    
            // This SPLC parameter is built the same way as the one in the location lookup. An
            // address staged here and a lookup run with the same code therefore send identical
            // values.
            ObjectParameter sPLCParameter;
            if (sPLC != null)
            {
                sPLCParameter = new ObjectParameter("SPLC", sPLC);
            }
            else
            {
                sPLCParameter = new ObjectParameter("SPLC", typeof(string));
            }
    
            ObjectParameter standardPointLocationCityParameter;
            if (standardPointLocationCity != null)
            {
                standardPointLocationCityParameter = new ObjectParameter("StandardPointLocationCity", standardPointLocationCity);
            }
            else
            {
                standardPointLocationCityParameter = new ObjectParameter("StandardPointLocationCity", typeof(string));
            }
    
            ObjectParameter standardPointLocationCountyParameter;
            if (standardPointLocationCounty != null)
            {
                standardPointLocationCountyParameter = new ObjectParameter("StandardPointLocationCounty", standardPointLocationCounty);
            }
            else
            {
                standardPointLocationCountyParameter = new ObjectParameter("StandardPointLocationCounty", typeof(string));
            }
    
            ObjectParameter demandAreaParameter;
            if (demandArea != null)
            {
                demandAreaParameter = new ObjectParameter("DemandArea", demandArea);
            }
            else
            {
                demandAreaParameter = new ObjectParameter("DemandArea", typeof(string));
            }
    
            // The source code date is passed as text. A null value becomes a typed NULL string,
            // and any other value, including an empty string, goes through exactly as the caller
            // provided it.
            ObjectParameter sourceCodeDateParameter;
            if (sourceCodeDate != null)
            {
                sourceCodeDateParameter = new ObjectParameter("SourceCodeDate", sourceCodeDate);
            }
            else
            {
                sourceCodeDateParameter = new ObjectParameter("SourceCodeDate", typeof(string));
            }
    
            // All 24 parameters are passed in the order they were declared. Each is matched by its
            // name string, and the procedure's single-column result is returned as nullable ints
            // that the caller must check for null.
            return base.ExecuteFunction<Nullable<int>>("import_spGMAddressStageInsert", eDIImportBatchIDParameter, sellingSourceCodeParameter, businessAssociateCodeParameter, bussinessFunctionCodeParameter, addressTypeCodeParameter, sellingSourceDescriptionParameter, addressTypeDescriptionParameter, addressLine1Parameter, addressLine2Parameter, streetNameParameter, pOBoxNumberParameter, cityNameParameter, fIPSCountyNameParameter, postalSTEquivalentCodeParameter, postalSTEquivalentDescriptionParameter, postalCodeParameter, iSOAlpha2CountryCodeParameter, countryShortNameParameter, iSOCountryNameParameter, sPLCParameter, standardPointLocationCityParameter, standardPointLocationCountyParameter, demandAreaParameter, sourceCodeDateParameter);
        }
    }
}

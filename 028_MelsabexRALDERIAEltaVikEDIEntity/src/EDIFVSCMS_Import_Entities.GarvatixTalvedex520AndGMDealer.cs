/*
 * Lets callers invoke a set of database store functions on the import entity context as typed C#
 * methods. Each method turns each of its arguments into an ObjectParameter and passes them, with
 * the function name, to the base class's ExecuteFunction, then returns that call's ObjectResult
 * unchanged. A null argument is never dropped: it becomes a parameter built from its name and CLR
 * type alone, so the function still receives its full parameter list, with a typed null where a
 * value is missing. The methods keep no state of their own and impose no call order on one
 * another.
 */
using System;
using System.Data.Objects;
using System.Data.Objects.DataClasses;
using Melsabex.RALDERIA.EltaVik.EDI.Entity;

namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    public partial class EDIFVSCMS_Import_Entities : BaseContext
    {
        /// <summary>
        /// Passes 28 values to import_spGMDealerStageInsert: one nullable int batch ID and 27
        /// strings, every one built with the same null test. Nothing is trimmed, parsed or checked
        /// here, so the text the caller gives is the text the function receives.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spGMDealerStageInsert(Nullable<int> eDIImportBatchID, string sellingSourceCode, string businessAssociateCode, string bussinessFunctionCode, string sellingSourceDescription, string siteCode, string siteNumber, string businessFunctionEffectiveDate, string businessFunctionTerminationDate, string abbreviatedName, string dataBaseAdministratorName, string legalName, string statusCode, string statusDescription, string siteTypeNumber, string siteTypeDescription, string businessAssociateTypeCode, string businessAssociateTypeDescription, string businessTypeCode, string businessTypeDescription, string siteEnterCode, string siteEnterDescription, string languageCode, string languageDescription, string cISCOLocationCode, string gMMANumber, string gMMADescription, string sourceCodeDate)
        {
            // Worked case: eDIImportBatchID = 42 gives ObjectParameter("EDIImportBatchID", 42),
            // while null gives a parameter typed as int with no value, which reaches the function
            // as a null int rather than being left out.
            var eDIImportBatchIDParameter = eDIImportBatchID.HasValue ?
                new ObjectParameter("EDIImportBatchID", eDIImportBatchID) :
                new ObjectParameter("EDIImportBatchID", typeof(int));

            // String arguments are tested only against null, so an empty string is not treated as
            // missing: "" is sent as a real value, and only null produces the typed-null
            // parameter.
            var sellingSourceCodeParameter = sellingSourceCode != null ?
                new ObjectParameter("SellingSourceCode", sellingSourceCode) :
                new ObjectParameter("SellingSourceCode", typeof(string));

            var businessAssociateCodeParameter = businessAssociateCode != null ?
                new ObjectParameter("BusinessAssociateCode", businessAssociateCode) :
                new ObjectParameter("BusinessAssociateCode", typeof(string));

            // The doubled "ss" in "BussinessFunctionCode" is part of the parameter name the
            // function expects, so it has to stay spelled exactly this way even if the C# argument
            // is renamed.
            var bussinessFunctionCodeParameter = bussinessFunctionCode != null ?
                new ObjectParameter("BussinessFunctionCode", bussinessFunctionCode) :
                new ObjectParameter("BussinessFunctionCode", typeof(string));

            var sellingSourceDescriptionParameter = sellingSourceDescription != null ?
                new ObjectParameter("SellingSourceDescription", sellingSourceDescription) :
                new ObjectParameter("SellingSourceDescription", typeof(string));

            var siteCodeParameter = siteCode != null ?
                new ObjectParameter("SiteCode", siteCode) :
                new ObjectParameter("SiteCode", typeof(string));

            var siteNumberParameter = siteNumber != null ?
                new ObjectParameter("SiteNumber", siteNumber) :
                new ObjectParameter("SiteNumber", typeof(string));

            // The effective date and, below, the termination date are plain strings, not DateTime
            // values, so no date format is enforced on this side; a malformed date only fails
            // inside the store function, if at all.
            var businessFunctionEffectiveDateParameter = businessFunctionEffectiveDate != null ?
                new ObjectParameter("BusinessFunctionEffectiveDate", businessFunctionEffectiveDate) :
                new ObjectParameter("BusinessFunctionEffectiveDate", typeof(string));

            var businessFunctionTerminationDateParameter = businessFunctionTerminationDate != null ?
                new ObjectParameter("BusinessFunctionTerminationDate", businessFunctionTerminationDate) :
                new ObjectParameter("BusinessFunctionTerminationDate", typeof(string));

            var abbreviatedNameParameter = abbreviatedName != null ?
                new ObjectParameter("AbbreviatedName", abbreviatedName) :
                new ObjectParameter("AbbreviatedName", typeof(string));

            // Like every block here, this one builds a new ObjectParameter on each call, so
            // nothing carries over from one call to the next.
            var dataBaseAdministratorNameParameter = dataBaseAdministratorName != null ?
                new ObjectParameter("DataBaseAdministratorName", dataBaseAdministratorName) :
                new ObjectParameter("DataBaseAdministratorName", typeof(string));

            var legalNameParameter = legalName != null ?
                new ObjectParameter("LegalName", legalName) :
                new ObjectParameter("LegalName", typeof(string));

            var statusCodeParameter = statusCode != null ?
                new ObjectParameter("StatusCode", statusCode) :
                new ObjectParameter("StatusCode", typeof(string));

            var statusDescriptionParameter = statusDescription != null ?
                new ObjectParameter("StatusDescription", statusDescription) :
                new ObjectParameter("StatusDescription", typeof(string));

            var siteTypeNumberParameter = siteTypeNumber != null ?
                new ObjectParameter("SiteTypeNumber", siteTypeNumber) :
                new ObjectParameter("SiteTypeNumber", typeof(string));

            var siteTypeDescriptionParameter = siteTypeDescription != null ?
                new ObjectParameter("SiteTypeDescription", siteTypeDescription) :
                new ObjectParameter("SiteTypeDescription", typeof(string));

            var businessAssociateTypeCodeParameter = businessAssociateTypeCode != null ?
                new ObjectParameter("BusinessAssociateTypeCode", businessAssociateTypeCode) :
                new ObjectParameter("BusinessAssociateTypeCode", typeof(string));

            var businessAssociateTypeDescriptionParameter = businessAssociateTypeDescription != null ?
                new ObjectParameter("BusinessAssociateTypeDescription", businessAssociateTypeDescription) :
                new ObjectParameter("BusinessAssociateTypeDescription", typeof(string));

            var businessTypeCodeParameter = businessTypeCode != null ?
                new ObjectParameter("BusinessTypeCode", businessTypeCode) :
                new ObjectParameter("BusinessTypeCode", typeof(string));

            var businessTypeDescriptionParameter = businessTypeDescription != null ?
                new ObjectParameter("BusinessTypeDescription", businessTypeDescription) :
                new ObjectParameter("BusinessTypeDescription", typeof(string));

            var siteEnterCodeParameter = siteEnterCode != null ?
                new ObjectParameter("SiteEnterCode", siteEnterCode) :
                new ObjectParameter("SiteEnterCode", typeof(string));

            var siteEnterDescriptionParameter = siteEnterDescription != null ?
                new ObjectParameter("SiteEnterDescription", siteEnterDescription) :
                new ObjectParameter("SiteEnterDescription", typeof(string));

            var languageCodeParameter = languageCode != null ?
                new ObjectParameter("LanguageCode", languageCode) :
                new ObjectParameter("LanguageCode", typeof(string));

            var languageDescriptionParameter = languageDescription != null ?
                new ObjectParameter("LanguageDescription", languageDescription) :
                new ObjectParameter("LanguageDescription", typeof(string));

            // The name string keeps its own capitalisation ("CISCOLocationCode") and does not
            // follow the lower-case first letter of the C# argument.
            var cISCOLocationCodeParameter = cISCOLocationCode != null ?
                new ObjectParameter("CISCOLocationCode", cISCOLocationCode) :
                new ObjectParameter("CISCOLocationCode", typeof(string));

            var gMMANumberParameter = gMMANumber != null ?
                new ObjectParameter("GMMANumber", gMMANumber) :
                new ObjectParameter("GMMANumber", typeof(string));

            var gMMADescriptionParameter = gMMADescription != null ?
                new ObjectParameter("GMMADescription", gMMADescription) :
                new ObjectParameter("GMMADescription", typeof(string));

            // sourceCodeDate is a string as well, so it passes through as text in the same way as
            // the two business function dates.
            var sourceCodeDateParameter = sourceCodeDate != null ?
                new ObjectParameter("SourceCodeDate", sourceCodeDate) :
                new ObjectParameter("SourceCodeDate", typeof(string));

            // Every parameter built above appears in this list once, in the order the method
            // declares them. A new procedure parameter needs both a new block and a new entry
            // here; a block left out of the list is never sent. The function's output arrives as
            // ObjectResult<int?>.
            return base.ExecuteFunction<Nullable<int>>("import_spGMDealerStageInsert", eDIImportBatchIDParameter, sellingSourceCodeParameter, businessAssociateCodeParameter, bussinessFunctionCodeParameter, sellingSourceDescriptionParameter, siteCodeParameter, siteNumberParameter, businessFunctionEffectiveDateParameter, businessFunctionTerminationDateParameter, abbreviatedNameParameter, dataBaseAdministratorNameParameter, legalNameParameter, statusCodeParameter, statusDescriptionParameter, siteTypeNumberParameter, siteTypeDescriptionParameter, businessAssociateTypeCodeParameter, businessAssociateTypeDescriptionParameter, businessTypeCodeParameter, businessTypeDescriptionParameter, siteEnterCodeParameter, siteEnterDescriptionParameter, languageCodeParameter, languageDescriptionParameter, cISCOLocationCodeParameter, gMMANumberParameter, gMMADescriptionParameter, sourceCodeDateParameter);
        }

        /// <summary>
        /// Wraps import_spCasperImageArchiveImageMsg, which takes a single nullable int ID and is
        /// called the same way as the inserts.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spCasperImageArchiveImageMsg(Nullable<int> casperImageID)
        {
            // A null casperImageID is still sent, as a null int, so the function decides how a
            // missing ID is handled.
            var casperImageIDParameter = casperImageID.HasValue ?
                new ObjectParameter("CasperImageID", casperImageID) :
                new ObjectParameter("CasperImageID", typeof(int));

            // The returned ObjectResult<int?> can be enumerated only once, so a caller that needs
            // the value more than once should copy it out first.
            return base.ExecuteFunction<Nullable<int>>("import_spCasperImageArchiveImageMsg", casperImageIDParameter);
        }

        /// <summary>
        /// Passes 13 values to import_spGarvatixLoadAllocationStageInsert. Eleven are strings and
        /// only importBatchID and totalVINCount are nullable ints, so counts and times given as
        /// text here are not converted.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spGarvatixLoadAllocationStageInsert(string vIN, string loadNumber, string tripNumber, string origin, string destination, string driver, string eTD, string eTA, string equipment, string loadPosition, string vinCount, Nullable<int> importBatchID, Nullable<int> totalVINCount)
        {
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));

            // Several name strings in this method start lower-case ("loadNumber", "tripNumber",
            // "origin") while others are upper-case ("VIN", "ETD", "ETA", "TotalVINCount"); each
            // is copied as the function expects it and must not be made uniform.
            var loadNumberParameter = loadNumber != null ?
                new ObjectParameter("loadNumber", loadNumber) :
                new ObjectParameter("loadNumber", typeof(string));

            var tripNumberParameter = tripNumber != null ?
                new ObjectParameter("tripNumber", tripNumber) :
                new ObjectParameter("tripNumber", typeof(string));

            var originParameter = origin != null ?
                new ObjectParameter("origin", origin) :
                new ObjectParameter("origin", typeof(string));

            var destinationParameter = destination != null ?
                new ObjectParameter("destination", destination) :
                new ObjectParameter("destination", typeof(string));

            var driverParameter = driver != null ?
                new ObjectParameter("driver", driver) :
                new ObjectParameter("driver", typeof(string));

            // ETD and ETA are strings in this method, while import_spGarvatixTripStartStageInsert
            // takes ETA as a nullable DateTime, so the same concept needs a different argument
            // type depending on which function is called.
            var eTDParameter = eTD != null ?
                new ObjectParameter("ETD", eTD) :
                new ObjectParameter("ETD", typeof(string));

            var eTAParameter = eTA != null ?
                new ObjectParameter("ETA", eTA) :
                new ObjectParameter("ETA", typeof(string));

            var equipmentParameter = equipment != null ?
                new ObjectParameter("equipment", equipment) :
                new ObjectParameter("equipment", typeof(string));

            var loadPositionParameter = loadPosition != null ?
                new ObjectParameter("loadPosition", loadPosition) :
                new ObjectParameter("loadPosition", typeof(string));

            // vinCount is a string here but a nullable int in the trip start method; totalVINCount
            // beside it is a nullable int, so an empty vinCount is sent as "" while a missing
            // totalVINCount is sent as a null int.
            var vinCountParameter = vinCount != null ?
                new ObjectParameter("vinCount", vinCount) :
                new ObjectParameter("vinCount", typeof(string));

            var importBatchIDParameter = importBatchID.HasValue ?
                new ObjectParameter("importBatchID", importBatchID) :
                new ObjectParameter("importBatchID", typeof(int));

            var totalVINCountParameter = totalVINCount.HasValue ?
                new ObjectParameter("TotalVINCount", totalVINCount) :
                new ObjectParameter("TotalVINCount", typeof(int));

            // The call lists all 13 parameters in declaration order and returns the function's
            // output as ObjectResult<int?>.
            return base.ExecuteFunction<Nullable<int>>("import_spGarvatixLoadAllocationStageInsert", vINParameter, loadNumberParameter, tripNumberParameter, originParameter, destinationParameter, driverParameter, eTDParameter, eTAParameter, equipmentParameter, loadPositionParameter, vinCountParameter, importBatchIDParameter, totalVINCountParameter);
        }

        /// <summary>
        /// Passes seven values to import_spGarvatixTripCompleteStageInsert. Unlike the load
        /// allocation method, the time value here, arrival, is a nullable DateTime.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spGarvatixTripCompleteStageInsert(string vIN, string loadNumber, string tripNumber, Nullable<System.DateTime> arrival, string equipment, string melsaBexLoadID, Nullable<int> importBatchID)
        {
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));

            var loadNumberParameter = loadNumber != null ?
                new ObjectParameter("loadNumber", loadNumber) :
                new ObjectParameter("loadNumber", typeof(string));

            var tripNumberParameter = tripNumber != null ?
                new ObjectParameter("tripNumber", tripNumber) :
                new ObjectParameter("tripNumber", typeof(string));

            // A missing arrival becomes a parameter typed as System.DateTime with no value, so the
            // function sees a null date rather than a default or minimum DateTime.
            var arrivalParameter = arrival.HasValue ?
                new ObjectParameter("arrival", arrival) :
                new ObjectParameter("arrival", typeof(System.DateTime));

            var equipmentParameter = equipment != null ?
                new ObjectParameter("equipment", equipment) :
                new ObjectParameter("equipment", typeof(string));

            // The C# argument is melsaBexLoadID, but the procedure parameter is "MELSABEXLoadID". The
            // string, not the argument name, is what must match the model.
            var melsaBexLoadIDParameter = melsaBexLoadID != null ?
                new ObjectParameter("MELSABEXLoadID", melsaBexLoadID) :
                new ObjectParameter("MELSABEXLoadID", typeof(string));

            // importBatchID is built under the same lower-case name as in the other Garvatix
            // methods.
            var importBatchIDParameter = importBatchID.HasValue ?
                new ObjectParameter("importBatchID", importBatchID) :
                new ObjectParameter("importBatchID", typeof(int));

            // Parameters are passed in declaration order, with the MELSABEXLoadID parameter sixth,
            // and the output comes back as ObjectResult<int?>.
            return base.ExecuteFunction<Nullable<int>>("import_spGarvatixTripCompleteStageInsert", vINParameter, loadNumberParameter, tripNumberParameter, arrivalParameter, equipmentParameter, melsaBexLoadIDParameter, importBatchIDParameter);
        }

        /// <summary>
        /// Passes eight values to import_spGarvatixTripStartStageInsert: departure and eTA as
        /// nullable DateTime values, and vinCount and importBatchID as nullable ints.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spGarvatixTripStartStageInsert(string vIN, string loadNumber, string tripNumber, Nullable<System.DateTime> departure, string equipment, Nullable<int> vinCount, Nullable<int> importBatchID, Nullable<System.DateTime> eTA)
        {
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));

            var loadNumberParameter = loadNumber != null ?
                new ObjectParameter("loadNumber", loadNumber) :
                new ObjectParameter("loadNumber", typeof(string));

            var tripNumberParameter = tripNumber != null ?
                new ObjectParameter("tripNumber", tripNumber) :
                new ObjectParameter("tripNumber", typeof(string));

            // departure goes through the same HasValue test as the int parameters, so only a null
            // argument produces the typed null DateTime.
            var departureParameter = departure.HasValue ?
                new ObjectParameter("departure", departure) :
                new ObjectParameter("departure", typeof(System.DateTime));

            var equipmentParameter = equipment != null ?
                new ObjectParameter("equipment", equipment) :
                new ObjectParameter("equipment", typeof(string));

            // Because vinCount is an int here, a caller that holds the count as text, as the load
            // allocation method accepts it, has to convert it before calling this method.
            var vinCountParameter = vinCount.HasValue ?
                new ObjectParameter("vinCount", vinCount) :
                new ObjectParameter("vinCount", typeof(int));

            var importBatchIDParameter = importBatchID.HasValue ?
                new ObjectParameter("importBatchID", importBatchID) :
                new ObjectParameter("importBatchID", typeof(int));

            // eTA is declared last even though it is a time value like departure; its parameter is
            // placed last in the list below as well.
            var eTAParameter = eTA.HasValue ?
                new ObjectParameter("ETA", eTA) :
                new ObjectParameter("ETA", typeof(System.DateTime));

            // The eight parameters go out in declaration order and the output is returned as
            // ObjectResult<int?>.
            return base.ExecuteFunction<Nullable<int>>("import_spGarvatixTripStartStageInsert", vINParameter, loadNumberParameter, tripNumberParameter, departureParameter, equipmentParameter, vinCountParameter, importBatchIDParameter, eTAParameter);
        }

        /// <summary>
        /// Passes 16 values to import_spTalvedex520StageInsert. Unlike the other insert methods,
        /// this one returns ObjectResult&lt;decimal?&gt;, so a caller reading the result must treat
        /// it as decimal, not int.
        /// </summary>
        public ObjectResult<Nullable<decimal>> import_spTalvedex520StageInsert(Nullable<int> eDIImportBatchID, string transmissionType, string sCAC, string originSPLC, string destinationSPLC, string billOfLading, Nullable<System.DateTime> arrivalDepartureDate, string railcar, string railcarType, string wayBill, Nullable<System.DateTime> wayBillDate, string vIN, string originRouteCode, string destinationRouteCode, string vON, string dealerCode)
        {
            var eDIImportBatchIDParameter = eDIImportBatchID.HasValue ?
                new ObjectParameter("EDIImportBatchID", eDIImportBatchID) :
                new ObjectParameter("EDIImportBatchID", typeof(int));

            var transmissionTypeParameter = transmissionType != null ?
                new ObjectParameter("TransmissionType", transmissionType) :
                new ObjectParameter("TransmissionType", typeof(string));

            // SCAC, OriginSPLC and DestinationSPLC are sent as given, in upper case, matching the
            // C# argument names letter for letter apart from the first.
            var sCACParameter = sCAC != null ?
                new ObjectParameter("SCAC", sCAC) :
                new ObjectParameter("SCAC", typeof(string));

            var originSPLCParameter = originSPLC != null ?
                new ObjectParameter("OriginSPLC", originSPLC) :
                new ObjectParameter("OriginSPLC", typeof(string));

            var destinationSPLCParameter = destinationSPLC != null ?
                new ObjectParameter("DestinationSPLC", destinationSPLC) :
                new ObjectParameter("DestinationSPLC", typeof(string));

            var billOfLadingParameter = billOfLading != null ?
                new ObjectParameter("BillOfLading", billOfLading) :
                new ObjectParameter("BillOfLading", typeof(string));

            // ArrivalDepartureDate and, below, WayBillDate are nullable DateTime values, so unlike
            // the dealer method's dates they arrive already typed and are not sent as text.
            var arrivalDepartureDateParameter = arrivalDepartureDate.HasValue ?
                new ObjectParameter("ArrivalDepartureDate", arrivalDepartureDate) :
                new ObjectParameter("ArrivalDepartureDate", typeof(System.DateTime));

            var railcarParameter = railcar != null ?
                new ObjectParameter("Railcar", railcar) :
                new ObjectParameter("Railcar", typeof(string));

            var railcarTypeParameter = railcarType != null ?
                new ObjectParameter("RailcarType", railcarType) :
                new ObjectParameter("RailcarType", typeof(string));

            var wayBillParameter = wayBill != null ?
                new ObjectParameter("WayBill", wayBill) :
                new ObjectParameter("WayBill", typeof(string));

            var wayBillDateParameter = wayBillDate.HasValue ?
                new ObjectParameter("WayBillDate", wayBillDate) :
                new ObjectParameter("WayBillDate", typeof(System.DateTime));

            // The VIN name string is upper-case here, as it is in the Garvatix methods.
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));

            var originRouteCodeParameter = originRouteCode != null ?
                new ObjectParameter("OriginRouteCode", originRouteCode) :
                new ObjectParameter("OriginRouteCode", typeof(string));

            var destinationRouteCodeParameter = destinationRouteCode != null ?
                new ObjectParameter("DestinationRouteCode", destinationRouteCode) :
                new ObjectParameter("DestinationRouteCode", typeof(string));

            var vONParameter = vON != null ?
                new ObjectParameter("VON", vON) :
                new ObjectParameter("VON", typeof(string));

            var dealerCodeParameter = dealerCode != null ?
                new ObjectParameter("DealerCode", dealerCode) :
                new ObjectParameter("DealerCode", typeof(string));

            // The 16 parameters are listed in declaration order, and ExecuteFunction is called
            // with decimal? as its result type, matching the method's declared return.
            return base.ExecuteFunction<Nullable<decimal>>("import_spTalvedex520StageInsert", eDIImportBatchIDParameter, transmissionTypeParameter, sCACParameter, originSPLCParameter, destinationSPLCParameter, billOfLadingParameter, arrivalDepartureDateParameter, railcarParameter, railcarTypeParameter, wayBillParameter, wayBillDateParameter, vINParameter, originRouteCodeParameter, destinationRouteCodeParameter, vONParameter, dealerCodeParameter);
        }

        /// <summary>
        /// Runs import_spTalvedex520StageSelectUnprocessed and returns its rows as
        /// import_spTalvedex520StageSelectUnprocessed_Result objects rather than a single scalar.
        /// </summary>
        public ObjectResult<import_spTalvedex520StageSelectUnprocessed_Result> import_spTalvedex520StageSelectUnprocessed(Nullable<int> maxRetryCount)
        {
            // A null maxRetryCount is still sent, as a typed null int; what the function does with
            // it is decided in the database, not here.
            var maxRetryCountParameter = maxRetryCount.HasValue ?
                new ObjectParameter("MaxRetryCount", maxRetryCount) :
                new ObjectParameter("MaxRetryCount", typeof(int));

            // The result rows are returned as an ObjectResult that can be enumerated only once, so
            // callers that loop over them more than once should copy them into a list.
            return base.ExecuteFunction<import_spTalvedex520StageSelectUnprocessed_Result>("import_spTalvedex520StageSelectUnprocessed", maxRetryCountParameter);
        }

        /// <summary>
        /// Passes two strings, railEDICode and locationType, to
        /// import_spTalvedex520StageRALDERIALoadLocationsSelect and returns the function's output
        /// as ObjectResult&lt;int?&gt;.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spTalvedex520StageRALDERIALoadLocationsSelect(string railEDICode, string locationType)
        {
            // As with every string here, only null yields a typed null; an empty railEDICode is
            // sent as "".
            var railEDICodeParameter = railEDICode != null ?
                new ObjectParameter("RailEDICode", railEDICode) :
                new ObjectParameter("RailEDICode", typeof(string));

            var locationTypeParameter = locationType != null ?
                new ObjectParameter("LocationType", locationType) :
                new ObjectParameter("LocationType", typeof(string));

            return base.ExecuteFunction<Nullable<int>>("import_spTalvedex520StageRALDERIALoadLocationsSelect", railEDICodeParameter, locationTypeParameter);
        }

        /// <summary>
        /// Same pattern as the Talvedex520 unprocessed select: one nullable int maxRetryCount in, a
        /// sequence of import_spGMDealerAddressSelectUnprocessed_Result rows out.
        /// </summary>
        public ObjectResult<import_spGMDealerAddressSelectUnprocessed_Result> import_spGMDealerAddressSelectUnprocessed(Nullable<int> maxRetryCount)
        {
            var maxRetryCountParameter = maxRetryCount.HasValue ?
                new ObjectParameter("MaxRetryCount", maxRetryCount) :
                new ObjectParameter("MaxRetryCount", typeof(int));

            // The rows come back as an ObjectResult that can be enumerated only once, as with the
            // other select methods.
            return base.ExecuteFunction<import_spGMDealerAddressSelectUnprocessed_Result>("import_spGMDealerAddressSelectUnprocessed", maxRetryCountParameter);
        }
    }
}

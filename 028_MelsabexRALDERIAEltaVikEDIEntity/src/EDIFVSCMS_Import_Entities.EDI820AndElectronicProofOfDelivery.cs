/*
 * Runs six stored-procedure function imports that stage EDI 820 header and detail rows and
 * electronic proof-of-delivery records, read back the unprocessed staged rows, and record
 * processing times and errors. Every method takes the same path. Each argument becomes a named
 * ObjectParameter that carries the value when one is given, or only its CLR type when the argument
 * is null. All the parameters then go to the inherited ExecuteFunction under the function import's
 * name. No state is kept between calls, and each call returns an ObjectResult that the caller
 * enumerates to read what the procedure produced.
 */
using System;
using System.Data.EntityClient;
using System.Data.SqlClient;
using System.Data.Objects;
using System.Data.Objects.DataClasses;
using System.Xml.Serialization;
using Melsabex.RALDERIA.EltaVik.EDI.Entity;

namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    #region Contexts
    
    /// <summary>
    /// No Metadata Documentation available.
    /// </summary>
    public partial class EDIFVSCMS_Import_Entities : BaseContext
    {
        #region Methods
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<Nullable<decimal>> import_spEDI820StageInsert(string fdControlNumber, string fdSenderSCAC, string fdReceiverSCAC, string fdHandlingCode, string fdAmount, string fdCreditOrDebit, string fdPaymentMethod, string fdPaymentEffectiveDate, string fdCurrency, string fdTransactionReferenceIdentification, Nullable<int> fdEDIImportBatchID)
        {
            // Strings are passed through unchanged: an empty string is not null, so it is sent as
            // an empty value, and only a null reaches the procedure as a database NULL.
            ObjectParameter fdControlNumberParameter;
            if (fdControlNumber != null)
            {
                fdControlNumberParameter = new ObjectParameter("fdControlNumber", fdControlNumber);
            }
            else
            {
                // With no value to infer the type from, the parameter is declared with
                // typeof(string) and a null value, so the procedure receives NULL for this field.
                fdControlNumberParameter = new ObjectParameter("fdControlNumber", typeof(string));
            }
    
            ObjectParameter fdSenderSCACParameter;
            if (fdSenderSCAC != null)
            {
                fdSenderSCACParameter = new ObjectParameter("fdSenderSCAC", fdSenderSCAC);
            }
            else
            {
                fdSenderSCACParameter = new ObjectParameter("fdSenderSCAC", typeof(string));
            }
    
            ObjectParameter fdReceiverSCACParameter;
            if (fdReceiverSCAC != null)
            {
                fdReceiverSCACParameter = new ObjectParameter("fdReceiverSCAC", fdReceiverSCAC);
            }
            else
            {
                fdReceiverSCACParameter = new ObjectParameter("fdReceiverSCAC", typeof(string));
            }
    
            ObjectParameter fdHandlingCodeParameter;
            if (fdHandlingCode != null)
            {
                fdHandlingCodeParameter = new ObjectParameter("fdHandlingCode", fdHandlingCode);
            }
            else
            {
                fdHandlingCodeParameter = new ObjectParameter("fdHandlingCode", typeof(string));
            }
    
            // The amount travels as text and is neither parsed nor checked here. For example,
            // "12.50" is sent as the string "12.50", and malformed text reaches the procedure as
            // it is.
            ObjectParameter fdAmountParameter;
            if (fdAmount != null)
            {
                fdAmountParameter = new ObjectParameter("fdAmount", fdAmount);
            }
            else
            {
                fdAmountParameter = new ObjectParameter("fdAmount", typeof(string));
            }
    
            ObjectParameter fdCreditOrDebitParameter;
            if (fdCreditOrDebit != null)
            {
                fdCreditOrDebitParameter = new ObjectParameter("fdCreditOrDebit", fdCreditOrDebit);
            }
            else
            {
                fdCreditOrDebitParameter = new ObjectParameter("fdCreditOrDebit", typeof(string));
            }
    
            ObjectParameter fdPaymentMethodParameter;
            if (fdPaymentMethod != null)
            {
                fdPaymentMethodParameter = new ObjectParameter("fdPaymentMethod", fdPaymentMethod);
            }
            else
            {
                fdPaymentMethodParameter = new ObjectParameter("fdPaymentMethod", typeof(string));
            }
    
            // The effective date is also text, unlike the DateTime arguments of the process-date
            // update, so its format is whatever the caller supplies.
            ObjectParameter fdPaymentEffectiveDateParameter;
            if (fdPaymentEffectiveDate != null)
            {
                fdPaymentEffectiveDateParameter = new ObjectParameter("fdPaymentEffectiveDate", fdPaymentEffectiveDate);
            }
            else
            {
                fdPaymentEffectiveDateParameter = new ObjectParameter("fdPaymentEffectiveDate", typeof(string));
            }
    
            ObjectParameter fdCurrencyParameter;
            if (fdCurrency != null)
            {
                fdCurrencyParameter = new ObjectParameter("fdCurrency", fdCurrency);
            }
            else
            {
                fdCurrencyParameter = new ObjectParameter("fdCurrency", typeof(string));
            }
    
            ObjectParameter fdTransactionReferenceIdentificationParameter;
            if (fdTransactionReferenceIdentification != null)
            {
                fdTransactionReferenceIdentificationParameter = new ObjectParameter("fdTransactionReferenceIdentification", fdTransactionReferenceIdentification);
            }
            else
            {
                fdTransactionReferenceIdentificationParameter = new ObjectParameter("fdTransactionReferenceIdentification", typeof(string));
            }
    
            ObjectParameter fdEDIImportBatchIDParameter;
            // Passing the nullable itself boxes its underlying int, so a batch id of 42 becomes a
            // boxed int 42. Its type then matches the typeof(int) used when the id is null.
            if (fdEDIImportBatchID.HasValue)
            {
                fdEDIImportBatchIDParameter = new ObjectParameter("fdEDIImportBatchID", fdEDIImportBatchID);
            }
            else
            {
                fdEDIImportBatchIDParameter = new ObjectParameter("fdEDIImportBatchID", typeof(int));
            }
    
            // The name strings given to each ObjectParameter must match the function import's
            // parameter names, not the C# argument names. An ObjectResult can be enumerated only
            // once, so a caller that needs the returned value twice must copy it first.
            return base.ExecuteFunction<Nullable<decimal>>("import_spEDI820StageInsert", fdControlNumberParameter, fdSenderSCACParameter, fdReceiverSCACParameter, fdHandlingCodeParameter, fdAmountParameter, fdCreditOrDebitParameter, fdPaymentMethodParameter, fdPaymentEffectiveDateParameter, fdCurrencyParameter, fdTransactionReferenceIdentificationParameter, fdEDIImportBatchIDParameter);
        }
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<Nullable<decimal>> import_spEDI820DetailStageInsert(Nullable<int> fdEDI820ID, string fdVIN, string fdAmount, string fdServiceCode, string fdTruckersBillofLading, string fdFreightBillNumber, string fdEffectiveDate)
        {
            // The header key may be null, in which case the detail row is sent with a NULL header
            // reference; this method does no lookup of the header.
            ObjectParameter fdEDI820IDParameter;
            if (fdEDI820ID.HasValue)
            {
                fdEDI820IDParameter = new ObjectParameter("fdEDI820ID", fdEDI820ID);
            }
            else
            {
                fdEDI820IDParameter = new ObjectParameter("fdEDI820ID", typeof(int));
            }
    
            ObjectParameter fdVINParameter;
            if (fdVIN != null)
            {
                fdVINParameter = new ObjectParameter("fdVIN", fdVIN);
            }
            else
            {
                fdVINParameter = new ObjectParameter("fdVIN", typeof(string));
            }
    
            // This is the detail line's own amount text, separate from the header's fdAmount, and
            // it is passed through the same way.
            ObjectParameter fdAmountParameter;
            if (fdAmount != null)
            {
                fdAmountParameter = new ObjectParameter("fdAmount", fdAmount);
            }
            else
            {
                fdAmountParameter = new ObjectParameter("fdAmount", typeof(string));
            }
    
            ObjectParameter fdServiceCodeParameter;
            if (fdServiceCode != null)
            {
                fdServiceCodeParameter = new ObjectParameter("fdServiceCode", fdServiceCode);
            }
            else
            {
                fdServiceCodeParameter = new ObjectParameter("fdServiceCode", typeof(string));
            }
    
            ObjectParameter fdTruckersBillofLadingParameter;
            if (fdTruckersBillofLading != null)
            {
                fdTruckersBillofLadingParameter = new ObjectParameter("fdTruckersBillofLading", fdTruckersBillofLading);
            }
            else
            {
                fdTruckersBillofLadingParameter = new ObjectParameter("fdTruckersBillofLading", typeof(string));
            }
    
            ObjectParameter fdFreightBillNumberParameter;
            if (fdFreightBillNumber != null)
            {
                fdFreightBillNumberParameter = new ObjectParameter("fdFreightBillNumber", fdFreightBillNumber);
            }
            else
            {
                fdFreightBillNumberParameter = new ObjectParameter("fdFreightBillNumber", typeof(string));
            }
    
            ObjectParameter fdEffectiveDateParameter;
            if (fdEffectiveDate != null)
            {
                fdEffectiveDateParameter = new ObjectParameter("fdEffectiveDate", fdEffectiveDate);
            }
            else
            {
                fdEffectiveDateParameter = new ObjectParameter("fdEffectiveDate", typeof(string));
            }
    
            // The detail values go out under the same names as the C# arguments, and the returned
            // nullable decimal is whatever the procedure's result column holds.
            return base.ExecuteFunction<Nullable<decimal>>("import_spEDI820DetailStageInsert", fdEDI820IDParameter, fdVINParameter, fdAmountParameter, fdServiceCodeParameter, fdTruckersBillofLadingParameter, fdFreightBillNumberParameter, fdEffectiveDateParameter);
        }
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<spEDI820StageSelectUnprocessed_Result> import_spEDI820StageSelectUnprocessed(Nullable<int> eDIPartnerID, Nullable<int> maxRetryCount)
        {
            // The function import's parameter is named "EDIPartnerID", so the capitalised string,
            // not the argument name, is what the procedure binds to.
            ObjectParameter eDIPartnerIDParameter;
            if (eDIPartnerID.HasValue)
            {
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", eDIPartnerID);
            }
            else
            {
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", typeof(int));
            }
    
            // A null retry limit is sent as NULL, not as zero.
            ObjectParameter maxRetryCountParameter;
            if (maxRetryCount.HasValue)
            {
                maxRetryCountParameter = new ObjectParameter("MaxRetryCount", maxRetryCount);
            }
            else
            {
                maxRetryCountParameter = new ObjectParameter("MaxRetryCount", typeof(int));
            }
    
            // Rows come back as spEDI820StageSelectUnprocessed_Result objects, and their
            // properties are filled from the procedure's columns by name.
            return base.ExecuteFunction<spEDI820StageSelectUnprocessed_Result>("import_spEDI820StageSelectUnprocessed", eDIPartnerIDParameter, maxRetryCountParameter);
        }
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spEDI820StageUpdateProcessDate(Nullable<int> fdEDI820IDStageID, Nullable<System.DateTime> processBeginDate, Nullable<System.DateTime> processEndDate, string errorMsg)
        {
            // The stage id, both dates and the message are each optional. A caller may set any
            // subset, and every null is sent as NULL rather than as DateTime.MinValue or an empty
            // string.
            ObjectParameter fdEDI820IDStageIDParameter;
            if (fdEDI820IDStageID.HasValue)
            {
                fdEDI820IDStageIDParameter = new ObjectParameter("fdEDI820IDStageID", fdEDI820IDStageID);
            }
            else
            {
                fdEDI820IDStageIDParameter = new ObjectParameter("fdEDI820IDStageID", typeof(int));
            }
    
            ObjectParameter processBeginDateParameter;
            if (processBeginDate.HasValue)
            {
                // The boxed DateTime keeps its full value, including the time of day, when passed
                // to the procedure.
                processBeginDateParameter = new ObjectParameter("ProcessBeginDate", processBeginDate);
            }
            else
            {
                processBeginDateParameter = new ObjectParameter("ProcessBeginDate", typeof(System.DateTime));
            }
    
            ObjectParameter processEndDateParameter;
            if (processEndDate.HasValue)
            {
                processEndDateParameter = new ObjectParameter("ProcessEndDate", processEndDate);
            }
            else
            {
                processEndDateParameter = new ObjectParameter("ProcessEndDate", typeof(System.DateTime));
            }
    
            ObjectParameter errorMsgParameter;
            if (errorMsg != null)
            {
                errorMsgParameter = new ObjectParameter("ErrorMsg", errorMsg);
            }
            else
            {
                // A null message goes out as a typed NULL, so an empty string and a missing
                // message reach the procedure as different values.
                errorMsgParameter = new ObjectParameter("ErrorMsg", typeof(string));
            }
    
            return base.ExecuteFunction<Nullable<int>>("import_spEDI820StageUpdateProcessDate", fdEDI820IDStageIDParameter, processBeginDateParameter, processEndDateParameter, errorMsgParameter);
        }
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spElectronicProofOfDeliveryStageInsert(string vIN, Nullable<System.DateTime> eventDate, Nullable<int> eDIPartnerID, Nullable<int> eDIImportBatchID, Nullable<int> maxRetryCount)
        {
            // Unlike the 820 staging insert, this insert also takes the partner id and retry limit
            // alongside the VIN and event date.
            ObjectParameter vINParameter;
            if (vIN != null)
            {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new ObjectParameter("VIN", typeof(string));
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
    
            ObjectParameter eDIPartnerIDParameter;
            if (eDIPartnerID.HasValue)
            {
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", eDIPartnerID);
            }
            else
            {
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", typeof(int));
            }
    
            ObjectParameter eDIImportBatchIDParameter;
            if (eDIImportBatchID.HasValue)
            {
                eDIImportBatchIDParameter = new ObjectParameter("EDIImportBatchID", eDIImportBatchID);
            }
            else
            {
                eDIImportBatchIDParameter = new ObjectParameter("EDIImportBatchID", typeof(int));
            }
    
            ObjectParameter maxRetryCountParameter;
            if (maxRetryCount.HasValue)
            {
                maxRetryCountParameter = new ObjectParameter("MaxRetryCount", maxRetryCount);
            }
            else
            {
                maxRetryCountParameter = new ObjectParameter("MaxRetryCount", typeof(int));
            }
    
            // The procedure's result is read as nullable ints, unlike the nullable decimals
            // returned by the two 820 inserts.
            return base.ExecuteFunction<Nullable<int>>("import_spElectronicProofOfDeliveryStageInsert", vINParameter, eventDateParameter, eDIPartnerIDParameter, eDIImportBatchIDParameter, maxRetryCountParameter);
        }
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<import_spElectronicProofOfDeliveryStageSelectUnprocessed_Result> import_spElectronicProofOfDeliveryStageSelectUnprocessed(Nullable<int> maxRetryCount, Nullable<int> eDIPartnerID)
        {
            // The retry limit comes before the partner id here, which is the reverse of the 820
            // select. Both are int?, so swapped positional arguments still compile and send each
            // value under the other's name.
            ObjectParameter maxRetryCountParameter;
            if (maxRetryCount.HasValue)
            {
                maxRetryCountParameter = new ObjectParameter("MaxRetryCount", maxRetryCount);
            }
            else
            {
                maxRetryCountParameter = new ObjectParameter("MaxRetryCount", typeof(int));
            }
    
            ObjectParameter eDIPartnerIDParameter;
            if (eDIPartnerID.HasValue)
            {
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", eDIPartnerID);
            }
            else
            {
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", typeof(int));
            }
    
            // Parameters are handed over in argument order, each under its function import name,
            // and the rows come back as
            // import_spElectronicProofOfDeliveryStageSelectUnprocessed_Result objects.
            return base.ExecuteFunction<import_spElectronicProofOfDeliveryStageSelectUnprocessed_Result>("import_spElectronicProofOfDeliveryStageSelectUnprocessed", maxRetryCountParameter, eDIPartnerIDParameter);
        }

        #endregion
    }
    

    #endregion

}

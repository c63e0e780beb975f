/*
 * Exposes a set of database stored procedures as typed C# methods on an Entity Framework object
 * context. Each method with arguments turns them into named ObjectParameter objects, using a
 * value-carrying parameter when an argument is present and a type-only parameter when it is null,
 * then passes them to ExecuteFunction under the procedure's name. Results come back as
 * ObjectResult sequences: either rows of a matching *_Result type or scalar nullable int or
 * decimal values. The methods keep no state of their own between calls; the only shared state is
 * the connection and default container fixed by whichever constructor built the context.
 */
namespace Melsabex.Enterprise.ECM.EntityDataModel
{
    using System;
    using Melsabex.Enterprise.ECM.Entity;
    using System.Data.Objects;
    using System.Data.EntityClient;
    
    /// <summary>
    /// Derives from ObjectContext, so every procedure call runs over the connection and model
    /// metadata chosen at construction. ObjectContext is IDisposable, so the creator owns the
    /// instance and should read all returned results before disposing it.
    /// </summary>
    public class ECMEntities : ObjectContext
    {
        /// <summary>
        /// The "name=" form tells EntityClient to look up a connection string entry with that name
        /// in the application configuration, rather than parse this text as a full connection
        /// string.
        /// </summary>
        public const string ConnectionString = "name=ECMEntities";
        /// <summary>
        /// Every constructor passes this value as the default container. That is what lets the
        /// ExecuteFunction calls below give a bare procedure name, which is resolved as
        /// ECMEntities.&lt;procedure&gt;. If this value differs from the model's container name,
        /// every call fails to find its function import.
        /// </summary>
        public const string ContainerName = "ECMEntities";
    
        #region Constructors
    
        /// <summary>
        /// Relies on the named configuration entry from ConnectionString, so the application
        /// configuration must contain an entry called ECMEntities or the connection cannot be
        /// created.
        /// </summary>
        public ECMEntities()
            : base(ConnectionString, ContainerName)
        {
        }
    
        /// <summary>
        /// Accepts either another "name=" reference or a complete entity connection string with
        /// metadata, provider and provider connection string parts. The container name stays fixed
        /// whatever is passed.
        /// </summary>
        public ECMEntities(string connectionString)
            : base(connectionString, ContainerName)
        {
        }
    
        /// <summary>
        /// Reuses an EntityConnection built elsewhere, for example one configured in code instead
        /// of in the configuration file. Only the container name is supplied here.
        /// </summary>
        public ECMEntities(EntityConnection connection)
            : base(connection, ContainerName)
        {
        }
        #endregion
    
        /// <summary>
        /// Fetches spActiveStorageConfigurationFetchByApplicationID_Result rows for an
        /// ApplicationID and SubApplicationCode pair. For example, (3, null) sends ApplicationID 3
        /// and a typed string null for SubApplicationCode. How a null code is treated is decided
        /// inside the procedure, not here.
        /// </summary>
        public ObjectResult<spActiveStorageConfigurationFetchByApplicationID_Result> spActiveStorageConfigurationFetchByApplicationID(Nullable<int> applicationID, string subApplicationCode)
        {
            // Each parameter's name string must match the function import's parameter name.
            // Renaming the C# argument is harmless, but changing the quoted name breaks the call.
            ObjectParameter applicationIDParameter;
            // HasValue splits the two cases. A real number is sent as its value, while null still
            // produces a parameter, so the procedure always receives its full argument list.
            if (applicationID.HasValue)
            {
                applicationIDParameter = new ObjectParameter("ApplicationID", applicationID);
            }
            else
            {
                // The type-only constructor builds a parameter that has no value but declares int
                // as its type. This lets the provider send a typed database null instead of
                // dropping the argument.
                applicationIDParameter = new ObjectParameter("ApplicationID", typeof(int));
            }
    
            ObjectParameter subApplicationCodeParameter;
            // Strings are checked with a reference null test instead of HasValue. An empty string
            // is not null, so it goes down the value branch and is sent as given.
            if (subApplicationCode != null)
            {
                subApplicationCodeParameter = new ObjectParameter("SubApplicationCode", subApplicationCode);
            }
            else
            {
                subApplicationCodeParameter = new ObjectParameter("SubApplicationCode", typeof(string));
            }
    
            // ExecuteFunction finds the function import by name in the default container and maps
            // each returned row onto the result type. The returned ObjectResult can be enumerated
            // only once, so a caller that needs the rows twice must first copy them, for example
            // with ToList.
            return ExecuteFunction<spActiveStorageConfigurationFetchByApplicationID_Result>("spActiveStorageConfigurationFetchByApplicationID", applicationIDParameter, subApplicationCodeParameter);
        }
    
        /// <summary>
        /// Looks up a batch by key. BatchID 12 is sent as 12, and null is sent as a typed int null
        /// rather than rejected.
        /// </summary>
        public ObjectResult<spBatchFetchByID_Result> spBatchFetchByID(Nullable<int> batchID)
        {
            ObjectParameter batchIDParameter;
            if (batchID.HasValue)
            {
                batchIDParameter = new ObjectParameter("BatchID", batchID);
            }
            else
            {
                batchIDParameter = new ObjectParameter("BatchID", typeof(int));
            }
    
            // Nothing here checks how many rows come back. The caller's choice of First,
            // FirstOrDefault or Single decides how zero or several matching rows are handled.
            return ExecuteFunction<spBatchFetchByID_Result>("spBatchFetchByID", batchIDParameter);
        }
    
        /// <summary>
        /// Sends seven batch fields to spBatchInsert. Its output comes back as a sequence of
        /// nullable decimals rather than a single number, so the caller reads the value by
        /// enumerating the result.
        /// </summary>
        public ObjectResult<Nullable<decimal>> spBatchInsert(Nullable<int> applicationID, string subApplicationCode, string storeDestDir, Nullable<bool> encrypted, Nullable<bool> compressed, Nullable<System.DateTime> batchDate, string encryptionKey)
        {
            ObjectParameter applicationIDParameter;
            if (applicationID.HasValue)
            {
                applicationIDParameter = new ObjectParameter("ApplicationID", applicationID);
            }
            else
            {
                applicationIDParameter = new ObjectParameter("ApplicationID", typeof(int));
            }
    
            ObjectParameter subApplicationCodeParameter;
            if (subApplicationCode != null)
            {
                subApplicationCodeParameter = new ObjectParameter("SubApplicationCode", subApplicationCode);
            }
            else
            {
                subApplicationCodeParameter = new ObjectParameter("SubApplicationCode", typeof(string));
            }
    
            // StoreDestDir is forwarded as raw text. No path normalisation or validation happens
            // before it reaches the procedure.
            ObjectParameter storeDestDirParameter;
            if (storeDestDir != null)
            {
                storeDestDirParameter = new ObjectParameter("StoreDestDir", storeDestDir);
            }
            else
            {
                storeDestDirParameter = new ObjectParameter("StoreDestDir", typeof(string));
            }
    
            // For nullable bools, false and null stay distinct. False is sent as a real false
            // value, while only null takes the type-only branch and becomes a typed bool null.
            ObjectParameter encryptedParameter;
            if (encrypted.HasValue)
            {
                encryptedParameter = new ObjectParameter("Encrypted", encrypted);
            }
            else
            {
                encryptedParameter = new ObjectParameter("Encrypted", typeof(bool));
            }
    
            ObjectParameter compressedParameter;
            if (compressed.HasValue)
            {
                compressedParameter = new ObjectParameter("Compressed", compressed);
            }
            else
            {
                compressedParameter = new ObjectParameter("Compressed", typeof(bool));
            }
    
            // BatchDate is passed exactly as given. No current-time default or time zone
            // conversion is applied, so a null date reaches the procedure as a typed DateTime
            // null.
            ObjectParameter batchDateParameter;
            if (batchDate.HasValue)
            {
                batchDateParameter = new ObjectParameter("BatchDate", batchDate);
            }
            else
            {
                batchDateParameter = new ObjectParameter("BatchDate", typeof(System.DateTime));
            }
    
            // EncryptionKey follows the same rule as the other strings: non-null text is sent
            // unchanged, and null becomes a typed string null.
            ObjectParameter encryptionKeyParameter;
            if (encryptionKey != null)
            {
                encryptionKeyParameter = new ObjectParameter("EncryptionKey", encryptionKey);
            }
            else
            {
                encryptionKeyParameter = new ObjectParameter("EncryptionKey", typeof(string));
            }
    
            // The decimal type argument to ExecuteFunction must agree with the scalar type the
            // function import declares, or the returned values cannot be materialized. The ten
            // other scalar-returning methods use either int or decimal in the same way.
            return ExecuteFunction<Nullable<decimal>>("spBatchInsert", applicationIDParameter, subApplicationCodeParameter, storeDestDirParameter, encryptedParameter, compressedParameter, batchDateParameter, encryptionKeyParameter);
        }
    
        /// <summary>
        /// Updates the batch identified by BatchID with seven further fields. These include an
        /// Offline flag that spBatchInsert does not take and exclude the EncryptionKey that it
        /// does. The result is a sequence of nullable ints.
        /// </summary>
        public ObjectResult<Nullable<int>> spBatchUpdateByID(Nullable<int> batchID, Nullable<int> applicationID, string subApplicationCode, string storeDestDir, Nullable<bool> encrypted, Nullable<bool> compressed, Nullable<System.DateTime> batchDate, Nullable<bool> offline)
        {
            // Even the key may be null. A null BatchID is sent as a typed int null instead of
            // being rejected, so any check for a missing key happens in the database.
            ObjectParameter batchIDParameter;
            if (batchID.HasValue)
            {
                batchIDParameter = new ObjectParameter("BatchID", batchID);
            }
            else
            {
                batchIDParameter = new ObjectParameter("BatchID", typeof(int));
            }
    
            ObjectParameter applicationIDParameter;
            if (applicationID.HasValue)
            {
                applicationIDParameter = new ObjectParameter("ApplicationID", applicationID);
            }
            else
            {
                applicationIDParameter = new ObjectParameter("ApplicationID", typeof(int));
            }
    
            ObjectParameter subApplicationCodeParameter;
            if (subApplicationCode != null)
            {
                subApplicationCodeParameter = new ObjectParameter("SubApplicationCode", subApplicationCode);
            }
            else
            {
                subApplicationCodeParameter = new ObjectParameter("SubApplicationCode", typeof(string));
            }
    
            ObjectParameter storeDestDirParameter;
            if (storeDestDir != null)
            {
                storeDestDirParameter = new ObjectParameter("StoreDestDir", storeDestDir);
            }
            else
            {
                storeDestDirParameter = new ObjectParameter("StoreDestDir", typeof(string));
            }
    
            ObjectParameter encryptedParameter;
            if (encrypted.HasValue)
            {
                encryptedParameter = new ObjectParameter("Encrypted", encrypted);
            }
            else
            {
                encryptedParameter = new ObjectParameter("Encrypted", typeof(bool));
            }
    
            ObjectParameter compressedParameter;
            if (compressed.HasValue)
            {
                compressedParameter = new ObjectParameter("Compressed", compressed);
            }
            else
            {
                compressedParameter = new ObjectParameter("Compressed", typeof(bool));
            }
    
            ObjectParameter batchDateParameter;
            if (batchDate.HasValue)
            {
                batchDateParameter = new ObjectParameter("BatchDate", batchDate);
            }
            else
            {
                batchDateParameter = new ObjectParameter("BatchDate", typeof(System.DateTime));
            }
    
            // Offline follows the same rule as the other flags: only a bool that has a value is
            // sent as a value.
            ObjectParameter offlineParameter;
            if (offline.HasValue)
            {
                offlineParameter = new ObjectParameter("Offline", offline);
            }
            else
            {
                offlineParameter = new ObjectParameter("Offline", typeof(bool));
            }
    
            // Eight parameters go to spBatchUpdateByID. Whatever ints it produces are exposed
            // unchanged, and nothing here compares them with an expected count.
            return ExecuteFunction<Nullable<int>>("spBatchUpdateByID", batchIDParameter, applicationIDParameter, subApplicationCodeParameter, storeDestDirParameter, encryptedParameter, compressedParameter, batchDateParameter, offlineParameter);
        }
    
        /// <summary>
        /// Takes no arguments, so ExecuteFunction receives no parameters and returns every row the
        /// procedure selects, mapped to spDocumentTypeFetchAll_Result.
        /// </summary>
        public ObjectResult<spDocumentTypeFetchAll_Result> spDocumentTypeFetchAll()
        {
            return ExecuteFunction<spDocumentTypeFetchAll_Result>("spDocumentTypeFetchAll");
        }
    
        /// <summary>
        /// Takes the same ApplicationID and SubApplicationCode pair as the storage configuration
        /// lookup, but calls spDocumentTypeFetchByApplicationID and maps the rows to that
        /// procedure's own result type.
        /// </summary>
        public ObjectResult<spDocumentTypeFetchByApplicationID_Result> spDocumentTypeFetchByApplicationID(Nullable<int> applicationID, string subApplicationCode)
        {
            ObjectParameter applicationIDParameter;
            if (applicationID.HasValue)
            {
                applicationIDParameter = new ObjectParameter("ApplicationID", applicationID);
            }
            else
            {
                applicationIDParameter = new ObjectParameter("ApplicationID", typeof(int));
            }
    
            ObjectParameter subApplicationCodeParameter;
            if (subApplicationCode != null)
            {
                subApplicationCodeParameter = new ObjectParameter("SubApplicationCode", subApplicationCode);
            }
            else
            {
                subApplicationCodeParameter = new ObjectParameter("SubApplicationCode", typeof(string));
            }
    
            return ExecuteFunction<spDocumentTypeFetchByApplicationID_Result>("spDocumentTypeFetchByApplicationID", applicationIDParameter, subApplicationCodeParameter);
        }
    
        /// <summary>
        /// Passes FileID, DeletedByUserID and DeletedDate to spFileDeleteByID and returns the
        /// nullable ints it produces.
        /// </summary>
        public ObjectResult<Nullable<int>> spFileDeleteByID(Nullable<int> fileID, Nullable<int> deletedByUserID, Nullable<System.DateTime> deletedDate)
        {
            ObjectParameter fileIDParameter;
            if (fileID.HasValue)
            {
                fileIDParameter = new ObjectParameter("FileID", fileID);
            }
            else
            {
                fileIDParameter = new ObjectParameter("FileID", typeof(int));
            }
    
            ObjectParameter deletedByUserIDParameter;
            if (deletedByUserID.HasValue)
            {
                deletedByUserIDParameter = new ObjectParameter("DeletedByUserID", deletedByUserID);
            }
            else
            {
                deletedByUserIDParameter = new ObjectParameter("DeletedByUserID", typeof(int));
            }
    
            // The deletion date is not filled in here. A caller that wants the current time must
            // pass it explicitly, because null is sent as a typed DateTime null.
            ObjectParameter deletedDateParameter;
            if (deletedDate.HasValue)
            {
                deletedDateParameter = new ObjectParameter("DeletedDate", deletedDate);
            }
            else
            {
                deletedDateParameter = new ObjectParameter("DeletedDate", typeof(System.DateTime));
            }
    
            return ExecuteFunction<Nullable<int>>("spFileDeleteByID", fileIDParameter, deletedByUserIDParameter, deletedDateParameter);
        }
    
        /// <summary>
        /// Builds ten parameters for spFileInsert: batch, name, description, document type, source
        /// details link, three deletion fields, type code and size. It returns the procedure's
        /// output as nullable decimals.
        /// </summary>
        public ObjectResult<Nullable<decimal>> spFileInsert(Nullable<int> batchID, string fileName, string fileDescription, Nullable<int> documentTypeID, Nullable<int> fileSourceDetailsID, Nullable<bool> deleted, Nullable<int> deletedByUserID, Nullable<System.DateTime> deletedDate, string fileTypeCode, Nullable<int> fileSizeBytes)
        {
            // BatchID is an int?, while spBatchInsert returns decimal values. A caller that feeds
            // one into the other must convert explicitly, and an explicit decimal-to-int
            // conversion throws OverflowException above int.MaxValue.
            ObjectParameter batchIDParameter;
            if (batchID.HasValue)
            {
                batchIDParameter = new ObjectParameter("BatchID", batchID);
            }
            else
            {
                batchIDParameter = new ObjectParameter("BatchID", typeof(int));
            }
    
            ObjectParameter fileNameParameter;
            if (fileName != null)
            {
                fileNameParameter = new ObjectParameter("FileName", fileName);
            }
            else
            {
                fileNameParameter = new ObjectParameter("FileName", typeof(string));
            }
    
            ObjectParameter fileDescriptionParameter;
            if (fileDescription != null)
            {
                fileDescriptionParameter = new ObjectParameter("FileDescription", fileDescription);
            }
            else
            {
                fileDescriptionParameter = new ObjectParameter("FileDescription", typeof(string));
            }
    
            ObjectParameter documentTypeIDParameter;
            if (documentTypeID.HasValue)
            {
                documentTypeIDParameter = new ObjectParameter("DocumentTypeID", documentTypeID);
            }
            else
            {
                documentTypeIDParameter = new ObjectParameter("DocumentTypeID", typeof(int));
            }
    
            // FileSourceDetailsID is also an int?, while spFileSourceDetailsInsert yields
            // decimals. The same explicit conversion is needed when chaining the two calls.
            ObjectParameter fileSourceDetailsIDParameter;
            if (fileSourceDetailsID.HasValue)
            {
                fileSourceDetailsIDParameter = new ObjectParameter("FileSourceDetailsID", fileSourceDetailsID);
            }
            else
            {
                fileSourceDetailsIDParameter = new ObjectParameter("FileSourceDetailsID", typeof(int));
            }
    
            // Deleted, DeletedByUserID and DeletedDate are built independently. Nothing here keeps
            // them consistent, so Deleted true with a null DeletedDate reaches the procedure as
            // given.
            ObjectParameter deletedParameter;
            if (deleted.HasValue)
            {
                deletedParameter = new ObjectParameter("Deleted", deleted);
            }
            else
            {
                deletedParameter = new ObjectParameter("Deleted", typeof(bool));
            }
    
            ObjectParameter deletedByUserIDParameter;
            if (deletedByUserID.HasValue)
            {
                deletedByUserIDParameter = new ObjectParameter("DeletedByUserID", deletedByUserID);
            }
            else
            {
                deletedByUserIDParameter = new ObjectParameter("DeletedByUserID", typeof(int));
            }
    
            ObjectParameter deletedDateParameter;
            if (deletedDate.HasValue)
            {
                deletedDateParameter = new ObjectParameter("DeletedDate", deletedDate);
            }
            else
            {
                deletedDateParameter = new ObjectParameter("DeletedDate", typeof(System.DateTime));
            }
    
            ObjectParameter fileTypeCodeParameter;
            if (fileTypeCode != null)
            {
                fileTypeCodeParameter = new ObjectParameter("FileTypeCode", fileTypeCode);
            }
            else
            {
                fileTypeCodeParameter = new ObjectParameter("FileTypeCode", typeof(string));
            }
    
            // FileSizeBytes is an int?, so the largest size it can carry is 2,147,483,647 bytes.
            // Casting a larger long length down to int happens at the caller: in a checked context
            // it throws, and in an unchecked context it wraps to a wrong value.
            ObjectParameter fileSizeBytesParameter;
            if (fileSizeBytes.HasValue)
            {
                fileSizeBytesParameter = new ObjectParameter("FileSizeBytes", fileSizeBytes);
            }
            else
            {
                fileSizeBytesParameter = new ObjectParameter("FileSizeBytes", typeof(int));
            }
    
            // All ten parameters are forwarded in the order of the method signature. The caller
            // reads the decimal output by enumerating the returned sequence.
            return ExecuteFunction<Nullable<decimal>>("spFileInsert", batchIDParameter, fileNameParameter, fileDescriptionParameter, documentTypeIDParameter, fileSourceDetailsIDParameter, deletedParameter, deletedByUserIDParameter, deletedDateParameter, fileTypeCodeParameter, fileSizeBytesParameter);
        }
    
        /// <summary>
        /// Differs from the next method only by "ALL" in the procedure name and result type. The
        /// two map to separate *_Result classes, so one result cannot stand in for the other.
        /// </summary>
        public ObjectResult<spFilesAndFileSourceDetailsFetchALLByBatchID_Result> spFilesAndFileSourceDetailsFetchALLByBatchID(Nullable<int> batchID)
        {
            ObjectParameter batchIDParameter;
            if (batchID.HasValue)
            {
                batchIDParameter = new ObjectParameter("BatchID", batchID);
            }
            else
            {
                batchIDParameter = new ObjectParameter("BatchID", typeof(int));
            }
    
            // Whatever selection the "ALL" variant applies happens inside the procedure. This
            // method only supplies the BatchID parameter.
            return ExecuteFunction<spFilesAndFileSourceDetailsFetchALLByBatchID_Result>("spFilesAndFileSourceDetailsFetchALLByBatchID", batchIDParameter);
        }
    
        /// <summary>
        /// Fetches by BatchID through spFilesAndFileSourceDetailsFetchByBatchID. A null batch is
        /// sent as a typed int null.
        /// </summary>
        public ObjectResult<spFilesAndFileSourceDetailsFetchByBatchID_Result> spFilesAndFileSourceDetailsFetchByBatchID(Nullable<int> batchID)
        {
            ObjectParameter batchIDParameter;
            if (batchID.HasValue)
            {
                batchIDParameter = new ObjectParameter("BatchID", batchID);
            }
            else
            {
                batchIDParameter = new ObjectParameter("BatchID", typeof(int));
            }
    
            return ExecuteFunction<spFilesAndFileSourceDetailsFetchByBatchID_Result>("spFilesAndFileSourceDetailsFetchByBatchID", batchIDParameter);
        }
    
        /// <summary>
        /// Looks up file source details by key and returns spFileSourceDetailsFetchByID_Result
        /// rows, which the caller must enumerate only once.
        /// </summary>
        public ObjectResult<spFileSourceDetailsFetchByID_Result> spFileSourceDetailsFetchByID(Nullable<int> fileSourceDetailsID)
        {
            ObjectParameter fileSourceDetailsIDParameter;
            if (fileSourceDetailsID.HasValue)
            {
                fileSourceDetailsIDParameter = new ObjectParameter("FileSourceDetailsID", fileSourceDetailsID);
            }
            else
            {
                fileSourceDetailsIDParameter = new ObjectParameter("FileSourceDetailsID", typeof(int));
            }
    
            return ExecuteFunction<spFileSourceDetailsFetchByID_Result>("spFileSourceDetailsFetchByID", fileSourceDetailsIDParameter);
        }
    
        /// <summary>
        /// Builds ten parameters for spFileSourceDetailsInsert. They cover the source, application,
        /// sub-application, application object and user IDs, plus a comment, coordinates, a date
        /// and a VIN string. The output comes back as nullable decimals.
        /// </summary>
        public ObjectResult<Nullable<decimal>> spFileSourceDetailsInsert(Nullable<int> fileSourceID, Nullable<int> applicationID, Nullable<int> subApplicationID, Nullable<int> applicationObjectID, Nullable<int> userID, string comment, string latitude, string longitude, Nullable<System.DateTime> eXIFDateTaken, string vIN)
        {
            ObjectParameter fileSourceIDParameter;
            if (fileSourceID.HasValue)
            {
                fileSourceIDParameter = new ObjectParameter("FileSourceID", fileSourceID);
            }
            else
            {
                fileSourceIDParameter = new ObjectParameter("FileSourceID", typeof(int));
            }
    
            ObjectParameter applicationIDParameter;
            if (applicationID.HasValue)
            {
                applicationIDParameter = new ObjectParameter("ApplicationID", applicationID);
            }
            else
            {
                applicationIDParameter = new ObjectParameter("ApplicationID", typeof(int));
            }
    
            // This method takes a numeric SubApplicationID, while the batch and document type
            // methods take a SubApplicationCode string. The two cannot be swapped without a lookup
            // elsewhere.
            ObjectParameter subApplicationIDParameter;
            if (subApplicationID.HasValue)
            {
                subApplicationIDParameter = new ObjectParameter("SubApplicationID", subApplicationID);
            }
            else
            {
                subApplicationIDParameter = new ObjectParameter("SubApplicationID", typeof(int));
            }
    
            ObjectParameter applicationObjectIDParameter;
            if (applicationObjectID.HasValue)
            {
                applicationObjectIDParameter = new ObjectParameter("ApplicationObjectID", applicationObjectID);
            }
            else
            {
                applicationObjectIDParameter = new ObjectParameter("ApplicationObjectID", typeof(int));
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
    
            ObjectParameter commentParameter;
            if (comment != null)
            {
                commentParameter = new ObjectParameter("Comment", comment);
            }
            else
            {
                commentParameter = new ObjectParameter("Comment", typeof(string));
            }
    
            // Latitude and Longitude are strings, not numbers, so they are sent exactly as
            // formatted by the caller. A culture that writes a comma as the decimal separator
            // produces text with a comma.
            ObjectParameter latitudeParameter;
            if (latitude != null)
            {
                latitudeParameter = new ObjectParameter("Latitude", latitude);
            }
            else
            {
                latitudeParameter = new ObjectParameter("Latitude", typeof(string));
            }
    
            ObjectParameter longitudeParameter;
            if (longitude != null)
            {
                longitudeParameter = new ObjectParameter("Longitude", longitude);
            }
            else
            {
                longitudeParameter = new ObjectParameter("Longitude", typeof(string));
            }
    
            // The parameter name keeps its "EXIFDateTaken" casing because it must match the
            // function import's parameter name exactly.
            ObjectParameter eXIFDateTakenParameter;
            if (eXIFDateTaken.HasValue)
            {
                eXIFDateTakenParameter = new ObjectParameter("EXIFDateTaken", eXIFDateTaken);
            }
            else
            {
                eXIFDateTakenParameter = new ObjectParameter("EXIFDateTaken", typeof(System.DateTime));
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
    
            // Returns the procedure's output as nullable decimals. The order of parameters in this
            // call mirrors the method signature.
            return ExecuteFunction<Nullable<decimal>>("spFileSourceDetailsInsert", fileSourceIDParameter, applicationIDParameter, subApplicationIDParameter, applicationObjectIDParameter, userIDParameter, commentParameter, latitudeParameter, longitudeParameter, eXIFDateTakenParameter, vINParameter);
        }
    
        /// <summary>
        /// Updates the file identified by FileID with eight further fields. Unlike spFileInsert, it
        /// takes no FileTypeCode or FileSizeBytes, so those cannot be changed through this method.
        /// </summary>
        public ObjectResult<Nullable<int>> spFileUpdateByID(Nullable<int> fileID, Nullable<int> batchID, string fileName, string fileDescription, Nullable<int> documentTypeID, Nullable<int> fileSourceDetailsID, Nullable<bool> deleted, Nullable<int> deletedByUserID, Nullable<System.DateTime> deletedDate)
        {
            // A null FileID is sent as a typed int null. Which row, if any, is affected in that
            // case is up to the procedure.
            ObjectParameter fileIDParameter;
            if (fileID.HasValue)
            {
                fileIDParameter = new ObjectParameter("FileID", fileID);
            }
            else
            {
                fileIDParameter = new ObjectParameter("FileID", typeof(int));
            }
    
            ObjectParameter batchIDParameter;
            if (batchID.HasValue)
            {
                batchIDParameter = new ObjectParameter("BatchID", batchID);
            }
            else
            {
                batchIDParameter = new ObjectParameter("BatchID", typeof(int));
            }
    
            ObjectParameter fileNameParameter;
            if (fileName != null)
            {
                fileNameParameter = new ObjectParameter("FileName", fileName);
            }
            else
            {
                fileNameParameter = new ObjectParameter("FileName", typeof(string));
            }
    
            ObjectParameter fileDescriptionParameter;
            if (fileDescription != null)
            {
                fileDescriptionParameter = new ObjectParameter("FileDescription", fileDescription);
            }
            else
            {
                fileDescriptionParameter = new ObjectParameter("FileDescription", typeof(string));
            }
    
            ObjectParameter documentTypeIDParameter;
            if (documentTypeID.HasValue)
            {
                documentTypeIDParameter = new ObjectParameter("DocumentTypeID", documentTypeID);
            }
            else
            {
                documentTypeIDParameter = new ObjectParameter("DocumentTypeID", typeof(int));
            }
    
            ObjectParameter fileSourceDetailsIDParameter;
            if (fileSourceDetailsID.HasValue)
            {
                fileSourceDetailsIDParameter = new ObjectParameter("FileSourceDetailsID", fileSourceDetailsID);
            }
            else
            {
                fileSourceDetailsIDParameter = new ObjectParameter("FileSourceDetailsID", typeof(int));
            }
    
            // Passing deleted false sends an explicit false, while passing null sends a typed
            // null. Callers choosing between the two get different parameter values.
            ObjectParameter deletedParameter;
            if (deleted.HasValue)
            {
                deletedParameter = new ObjectParameter("Deleted", deleted);
            }
            else
            {
                deletedParameter = new ObjectParameter("Deleted", typeof(bool));
            }
    
            ObjectParameter deletedByUserIDParameter;
            if (deletedByUserID.HasValue)
            {
                deletedByUserIDParameter = new ObjectParameter("DeletedByUserID", deletedByUserID);
            }
            else
            {
                deletedByUserIDParameter = new ObjectParameter("DeletedByUserID", typeof(int));
            }
    
            ObjectParameter deletedDateParameter;
            if (deletedDate.HasValue)
            {
                deletedDateParameter = new ObjectParameter("DeletedDate", deletedDate);
            }
            else
            {
                deletedDateParameter = new ObjectParameter("DeletedDate", typeof(System.DateTime));
            }
    
            // Nine parameters are forwarded, and the nullable ints the procedure produces are
            // returned unchanged.
            return ExecuteFunction<Nullable<int>>("spFileUpdateByID", fileIDParameter, batchIDParameter, fileNameParameter, fileDescriptionParameter, documentTypeIDParameter, fileSourceDetailsIDParameter, deletedParameter, deletedByUserIDParameter, deletedDateParameter);
        }
    
        /// <summary>
        /// Adds a UserID to the BatchID lookup and calls the UserPermissions variant. Any filtering
        /// by user happens inside that procedure, not in this method.
        /// </summary>
        public ObjectResult<spFilesAndFileSourceDetailsFetchByBatchIDUserPermissions_Result> spFilesAndFileSourceDetailsFetchByBatchIDUserPermissions(Nullable<int> batchID, Nullable<int> userID)
        {
            ObjectParameter batchIDParameter;
            if (batchID.HasValue)
            {
                batchIDParameter = new ObjectParameter("BatchID", batchID);
            }
            else
            {
                batchIDParameter = new ObjectParameter("BatchID", typeof(int));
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
    
            return ExecuteFunction<spFilesAndFileSourceDetailsFetchByBatchIDUserPermissions_Result>("spFilesAndFileSourceDetailsFetchByBatchIDUserPermissions", batchIDParameter, userIDParameter);
        }
    
        /// <summary>
        /// Looks up a file source by a string code. Null is not rejected here and is sent as a
        /// typed string null.
        /// </summary>
        public ObjectResult<spFileSourceFetchByCode_Result> spFileSourceFetchByCode(string fileSourceCode)
        {
            ObjectParameter fileSourceCodeParameter;
            if (fileSourceCode != null)
            {
                fileSourceCodeParameter = new ObjectParameter("FileSourceCode", fileSourceCode);
            }
            else
            {
                fileSourceCodeParameter = new ObjectParameter("FileSourceCode", typeof(string));
            }
    
            return ExecuteFunction<spFileSourceFetchByCode_Result>("spFileSourceFetchByCode", fileSourceCodeParameter);
        }
    
        /// <summary>
        /// Sends ApplicationID, SubApplicationCode, DocumentTypeID and PrivilegeID to
        /// spApplicationDocumentTypeXrefInsert and returns its output as nullable decimals.
        /// </summary>
        public ObjectResult<Nullable<decimal>> spApplicationDocumentTypeXrefInsert(Nullable<int> applicationID, string subApplicationCode, Nullable<int> documentTypeID, Nullable<int> privilegeID)
        {
            ObjectParameter applicationIDParameter;
            if (applicationID.HasValue)
            {
                applicationIDParameter = new ObjectParameter("ApplicationID", applicationID);
            }
            else
            {
                applicationIDParameter = new ObjectParameter("ApplicationID", typeof(int));
            }
    
            ObjectParameter subApplicationCodeParameter;
            if (subApplicationCode != null)
            {
                subApplicationCodeParameter = new ObjectParameter("SubApplicationCode", subApplicationCode);
            }
            else
            {
                subApplicationCodeParameter = new ObjectParameter("SubApplicationCode", typeof(string));
            }
    
            ObjectParameter documentTypeIDParameter;
            if (documentTypeID.HasValue)
            {
                documentTypeIDParameter = new ObjectParameter("DocumentTypeID", documentTypeID);
            }
            else
            {
                documentTypeIDParameter = new ObjectParameter("DocumentTypeID", typeof(int));
            }
    
            ObjectParameter privilegeIDParameter;
            if (privilegeID.HasValue)
            {
                privilegeIDParameter = new ObjectParameter("PrivilegeID", privilegeID);
            }
            else
            {
                privilegeIDParameter = new ObjectParameter("PrivilegeID", typeof(int));
            }
    
            return ExecuteFunction<Nullable<decimal>>("spApplicationDocumentTypeXrefInsert", applicationIDParameter, subApplicationCodeParameter, documentTypeIDParameter, privilegeIDParameter);
        }
    
        /// <summary>
        /// Fetches a document type by key. The caller decides how to treat an empty or multi-row
        /// result.
        /// </summary>
        public ObjectResult<spDocumentTypeFetchByID_Result> spDocumentTypeFetchByID(Nullable<int> documentTypeID)
        {
            ObjectParameter documentTypeIDParameter;
            if (documentTypeID.HasValue)
            {
                documentTypeIDParameter = new ObjectParameter("DocumentTypeID", documentTypeID);
            }
            else
            {
                documentTypeIDParameter = new ObjectParameter("DocumentTypeID", typeof(int));
            }
    
            return ExecuteFunction<spDocumentTypeFetchByID_Result>("spDocumentTypeFetchByID", documentTypeIDParameter);
        }
    
        /// <summary>
        /// Fetches a file by key and returns spFileFetchByID_Result rows. A null FileID is sent as
        /// a typed int null.
        /// </summary>
        public ObjectResult<spFileFetchByID_Result> spFileFetchByID(Nullable<int> fileID)
        {
            ObjectParameter fileIDParameter;
            if (fileID.HasValue)
            {
                fileIDParameter = new ObjectParameter("FileID", fileID);
            }
            else
            {
                fileIDParameter = new ObjectParameter("FileID", typeof(int));
            }
    
            return ExecuteFunction<spFileFetchByID_Result>("spFileFetchByID", fileIDParameter);
        }
    
        /// <summary>
        /// Changes a file's description and document type together. Passing null for either sends a
        /// typed null rather than leaving that field out of the call.
        /// </summary>
        public ObjectResult<Nullable<int>> spFileUpdateDescriptionByID(Nullable<int> fileID, string description, Nullable<int> documentTypeID)
        {
            ObjectParameter fileIDParameter;
            if (fileID.HasValue)
            {
                fileIDParameter = new ObjectParameter("FileID", fileID);
            }
            else
            {
                fileIDParameter = new ObjectParameter("FileID", typeof(int));
            }
    
            // The parameter is named "Description" here, while spFileInsert and spFileUpdateByID
            // use "FileDescription". Each name must match its own procedure's import.
            ObjectParameter descriptionParameter;
            if (description != null)
            {
                descriptionParameter = new ObjectParameter("Description", description);
            }
            else
            {
                descriptionParameter = new ObjectParameter("Description", typeof(string));
            }
    
            ObjectParameter documentTypeIDParameter;
            if (documentTypeID.HasValue)
            {
                documentTypeIDParameter = new ObjectParameter("DocumentTypeID", documentTypeID);
            }
            else
            {
                documentTypeIDParameter = new ObjectParameter("DocumentTypeID", typeof(int));
            }
    
            return ExecuteFunction<Nullable<int>>("spFileUpdateDescriptionByID", fileIDParameter, descriptionParameter, documentTypeIDParameter);
        }
    
        /// <summary>
        /// Extends the application document type lookup with a UserID. All three arguments are
        /// sent, null ones as typed nulls.
        /// </summary>
        public ObjectResult<spDocumentTypeFetchByApplicationIDUserPrivileges_Result> spDocumentTypeFetchByApplicationIDUserPrivileges(Nullable<int> applicationID, string subApplicationCode, Nullable<int> userID)
        {
            ObjectParameter applicationIDParameter;
            if (applicationID.HasValue)
            {
                applicationIDParameter = new ObjectParameter("ApplicationID", applicationID);
            }
            else
            {
                applicationIDParameter = new ObjectParameter("ApplicationID", typeof(int));
            }
    
            ObjectParameter subApplicationCodeParameter;
            if (subApplicationCode != null)
            {
                subApplicationCodeParameter = new ObjectParameter("SubApplicationCode", subApplicationCode);
            }
            else
            {
                subApplicationCodeParameter = new ObjectParameter("SubApplicationCode", typeof(string));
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
    
            return ExecuteFunction<spDocumentTypeFetchByApplicationIDUserPrivileges_Result>("spDocumentTypeFetchByApplicationIDUserPrivileges", applicationIDParameter, subApplicationCodeParameter, userIDParameter);
        }
    
        /// <summary>
        /// Sends FileID, UserID and NoteText to spFileNoteInsert and returns nullable decimals.
        /// NoteText is forwarded without trimming or length checks.
        /// </summary>
        public ObjectResult<Nullable<decimal>> spFileNoteInsert(Nullable<int> fileID, Nullable<int> userID, string noteText)
        {
            ObjectParameter fileIDParameter;
            if (fileID.HasValue)
            {
                fileIDParameter = new ObjectParameter("FileID", fileID);
            }
            else
            {
                fileIDParameter = new ObjectParameter("FileID", typeof(int));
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
    
            ObjectParameter noteTextParameter;
            if (noteText != null)
            {
                noteTextParameter = new ObjectParameter("NoteText", noteText);
            }
            else
            {
                noteTextParameter = new ObjectParameter("NoteText", typeof(string));
            }
    
            return ExecuteFunction<Nullable<decimal>>("spFileNoteInsert", fileIDParameter, userIDParameter, noteTextParameter);
        }
    
        /// <summary>
        /// Fetches notes for one file as spFileNotesFetchByFileID_Result rows. A null FileID is
        /// sent as a typed int null.
        /// </summary>
        public ObjectResult<spFileNotesFetchByFileID_Result> spFileNotesFetchByFileID(Nullable<int> fileID)
        {
            ObjectParameter fileIDParameter;
            if (fileID.HasValue)
            {
                fileIDParameter = new ObjectParameter("FileID", fileID);
            }
            else
            {
                fileIDParameter = new ObjectParameter("FileID", typeof(int));
            }
    
            return ExecuteFunction<spFileNotesFetchByFileID_Result>("spFileNotesFetchByFileID", fileIDParameter);
        }
    
        /// <summary>
        /// Sends a note key and the deleting user to spFileNotesDeleteByID. Unlike
        /// spFileDeleteByID, it takes no date parameter.
        /// </summary>
        public ObjectResult<Nullable<int>> spFileNotesDeleteByID(Nullable<int> fileNoteID, Nullable<int> deletedByUserID)
        {
            ObjectParameter fileNoteIDParameter;
            if (fileNoteID.HasValue)
            {
                fileNoteIDParameter = new ObjectParameter("FileNoteID", fileNoteID);
            }
            else
            {
                fileNoteIDParameter = new ObjectParameter("FileNoteID", typeof(int));
            }
    
            ObjectParameter deletedByUserIDParameter;
            if (deletedByUserID.HasValue)
            {
                deletedByUserIDParameter = new ObjectParameter("DeletedByUserID", deletedByUserID);
            }
            else
            {
                deletedByUserIDParameter = new ObjectParameter("DeletedByUserID", typeof(int));
            }
    
            return ExecuteFunction<Nullable<int>>("spFileNotesDeleteByID", fileNoteIDParameter, deletedByUserIDParameter);
        }
    
        /// <summary>
        /// Looks up batches by a VIN string. An empty string is sent as text, and only null becomes
        /// a typed string null.
        /// </summary>
        public ObjectResult<spBatchFetchByVIN_Result> spBatchFetchByVIN(string vIN)
        {
            ObjectParameter vINParameter;
            if (vIN != null)
            {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
    
            return ExecuteFunction<spBatchFetchByVIN_Result>("spBatchFetchByVIN", vINParameter);
        }
    
        /// <summary>
        /// Uses the same VIN parameter as the batch lookup but calls the "ALL" files procedure and
        /// maps to its own result type.
        /// </summary>
        public ObjectResult<spFilesAndFileSourceDetailsFetchALLByVIN_Result> spFilesAndFileSourceDetailsFetchALLByVIN(string vIN)
        {
            ObjectParameter vINParameter;
            if (vIN != null)
            {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
    
            return ExecuteFunction<spFilesAndFileSourceDetailsFetchALLByVIN_Result>("spFilesAndFileSourceDetailsFetchALLByVIN", vINParameter);
        }
    
        /// <summary>
        /// Runs a report over a date range. Neither date is required and nothing checks that
        /// startDate precedes endDate; a null end is sent as a typed DateTime null.
        /// </summary>
        public ObjectResult<report_spFileUploadSummary_Result> report_spFileUploadSummary(Nullable<System.DateTime> startDate, Nullable<System.DateTime> endDate)
        {
            ObjectParameter startDateParameter;
            if (startDate.HasValue)
            {
                // The names "startDate" and "endDate" are lower camel case, unlike the other
                // parameters. They are matched exactly as written, so their casing must stay in
                // step with the function import.
                startDateParameter = new ObjectParameter("startDate", startDate);
            }
            else
            {
                startDateParameter = new ObjectParameter("startDate", typeof(System.DateTime));
            }
    
            ObjectParameter endDateParameter;
            if (endDate.HasValue)
            {
                endDateParameter = new ObjectParameter("endDate", endDate);
            }
            else
            {
                endDateParameter = new ObjectParameter("endDate", typeof(System.DateTime));
            }
    
            return ExecuteFunction<report_spFileUploadSummary_Result>("report_spFileUploadSummary", startDateParameter, endDateParameter);
        }
    
        /// <summary>
        /// Adds an ApplicationID to the upload report's date range. For example, (7, null, null)
        /// sends 7 and two typed DateTime nulls to report_spWebFileUploadUsageByUserSummary.
        /// </summary>
        public ObjectResult<report_spWebFileUploadUsageByUserSummary_Result> report_spWebFileUploadUsageByUserSummary(Nullable<int> applicationID, Nullable<System.DateTime> startDate, Nullable<System.DateTime> endDate)
        {
            ObjectParameter applicationIDParameter;
            if (applicationID.HasValue)
            {
                applicationIDParameter = new ObjectParameter("ApplicationID", applicationID);
            }
            else
            {
                applicationIDParameter = new ObjectParameter("ApplicationID", typeof(int));
            }
    
            ObjectParameter startDateParameter;
            if (startDate.HasValue)
            {
                startDateParameter = new ObjectParameter("startDate", startDate);
            }
            else
            {
                startDateParameter = new ObjectParameter("startDate", typeof(System.DateTime));
            }
    
            ObjectParameter endDateParameter;
            if (endDate.HasValue)
            {
                endDateParameter = new ObjectParameter("endDate", endDate);
            }
            else
            {
                endDateParameter = new ObjectParameter("endDate", typeof(System.DateTime));
            }
    
            // The three parameters are forwarded in the order of the method signature, and the
            // report rows come back as a single-pass ObjectResult.
            return ExecuteFunction<report_spWebFileUploadUsageByUserSummary_Result>("report_spWebFileUploadUsageByUserSummary", applicationIDParameter, startDateParameter, endDateParameter);
        }
    }
}

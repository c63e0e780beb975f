/*
 * A partial class of settable properties that holds one record's values; being partial, other
 * declarations may add members to it.
 */
namespace Melsabex.Enterprise.ECM.Entity
{
    using System;
    
    public partial class spBatchFetchByID_Result
    {
        public int fdApplicationID { get; set; }
        public Nullable<int> fdSubApplicationID { get; set; }
        public string fdSubApplicationCode { get; set; }
        public string fdStoreDestDir { get; set; }
        public bool fdEncrypted { get; set; }
        public bool fdCompressed { get; set; }
        public System.DateTime fdBatchDate { get; set; }
        public System.DateTime fdCreateDate { get; set; }
        public string fdEncryptionKey { get; set; }
        /// <summary>
        /// Here fdMaxFileSizeBytes is nullable, unlike the plain int of the same name in
        /// spActiveStorageConfigurationFetchByApplicationID_Result, so code that copies between the
        /// two must handle null.
        /// </summary>
        public Nullable<int> fdMaxFileSizeBytes { get; set; }
        public string fdCachePath { get; set; }
        public string fdCacheURL { get; set; }
    }
}

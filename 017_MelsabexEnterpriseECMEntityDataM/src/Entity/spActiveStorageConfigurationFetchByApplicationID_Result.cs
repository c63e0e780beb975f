/*
 * A partial class of settable properties that carries one set of values; being partial, other
 * declarations may add members to it. The bool and int members read as false and 0 when unset, and
 * only fdSubApplicationID can be null.
 */
namespace Melsabex.Enterprise.ECM.Entity
{
    using System;
    
    public partial class spActiveStorageConfigurationFetchByApplicationID_Result
    {
        public Nullable<int> fdSubApplicationID { get; set; }
        public string fdActiveStoreDestDir { get; set; }
        public bool fdEncryptByDefault { get; set; }
        public bool fdCompressByDefault { get; set; }
        public string fdEncryptionKey { get; set; }
        public int fdMaxFileSizeBytes { get; set; }
        public string fdCachePath { get; set; }
        public string fdCacheURL { get; set; }
    }
}

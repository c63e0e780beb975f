using System;

using System.Collections.Generic;
using System.Linq;
using System.IO;
using System.Drawing;
using System.Drawing.Imaging;
using System.Text;

using Melsabex.Transactions;

using Melsabex.Enterprise.ECM.Entity;
using Melsabex.Enterprise.ECM.EntityDataModel;
using Melsabex.Library;
using Melsabex.Common;

using System.Transactions;
using Ionic.Zip;
using Ionic.Zlib;

namespace Melsabex.Enterprise.ECM.BO
{
    /// <summary>
    /// Business Object for ECM Batch. Contains collection of import information and points to a storage device
    /// </summary>
    public class Batch
    {
        /// <summary>
        /// Gets or sets the ID for this object
        /// </summary>
        public Int32 ID { get; set; }
        /// <summary>
        /// Gets the list of File objects that belong to the 
        /// </summary>
        List<File> Files { get; set; }
        /// <summary>
        /// Gets or sets whether the files are contained within a compressed storage device.
        /// </summary>
        public Boolean Compressed { get; set; }
        /// <summary>
        /// Gets or sets whether the files are encrypted.
        /// </summary>
        public Boolean Encrypted { get; set; }
        /// <summary>
        /// Gets or sets the storage path where the batch files are stored
        /// </summary>
        public String StoreDestDir { get; set; }
        /// <summary>
        /// Gets or sets whether the batch is offline or online. Offline batches
        /// must be made active to access the files.
        /// </summary>
        public Boolean Offline { get; set; }
        /// <summary>
        /// Gets or sets the CreateDate for the batch
        /// </summary>
        public DateTime CreateDate { get; set; }
        /// <summary>
        /// Gets or sets the ApplicationID of the batch
        /// </summary>
        public Int32 ApplicationID { get; set; }
        /// <summary>
        /// Gets or sets the SubApplicationID of the batch
        /// </summary>
        public Int32? SubApplicationID { get; set; }
        /// <summary>
        /// Gets or sets the SubApplicationCode of the Batch
        /// </summary>
        public String SubApplicationCode { get; set; }
        /// <summary>
        /// Gets or sets the BatchDate of the batch
        /// </summary>
        public DateTime BatchDate { get; set; }
        /// <summary>
        /// Gets or sets the EncryptionKey of the batch
        /// </summary>
        String EncryptionKey { get; set; }
        /// <summary>
        /// Gets or sets the MaxFileSizeBytes for the batch
        /// </summary>
        public Int32 MaxFileSizeBytes { get; set; }
        /// <summary>
        /// Gets or sets the CachePath for this batch. Used for Web Applications.
        /// </summary>
        public String CachePath { get; set; }
        /// <summary>
        /// Gets or sets the CacheURL for this batch. Used for Web Applications.
        /// </summary>
        public String CacheURL { get; set; }

        /// <summary>
        /// Uses the ApplicationID to retrieve settings.
        /// </summary>
        void SetConfig()
        {
            // ApplicationID 0 means unset; the storage configuration lookup is keyed on it.
            if (ApplicationID == 0)
            {
                throw new ValidationException("ApplicationID is required to set the configuration for the batch");
            }

            using (ECMEntities entities = new ECMEntities())
            {
                // If no active configuration exists, storageConfig is null and the next line
                // throws a NullReferenceException.
                var storageConfig = entities.spActiveStorageConfigurationFetchByApplicationID(ApplicationID, SubApplicationCode).FirstOrDefault();
                StoreDestDir = storageConfig.fdActiveStoreDestDir;
                Encrypted = storageConfig.fdEncryptByDefault;
                EncryptionKey = storageConfig.fdEncryptionKey;
                SubApplicationID = storageConfig.fdSubApplicationID;
                CachePath = storageConfig.fdCachePath;
                CacheURL = storageConfig.fdCacheURL;

                Compressed = storageConfig.fdCompressByDefault;
                // BatchDate picks the dated folder yyyyMMdd that holds the zip, so every later
                // read and write of this batch depends on it keeping this value.
                BatchDate = DateTime.Now;

                MaxFileSizeBytes = storageConfig.fdMaxFileSizeBytes;
            }
        }

        /// <summary>
        /// Ctor to create a new batch. Batching is used to store
        /// multiple files together together. The application's configuration
        /// is used to retrieve defaults.
        /// </summary>
        /// <param name="applicationID"></param>
        /// <param name="subApplicationCode"></param>
        public Batch(Int32 applicationID, String subApplicationCode)
        {
            // Config read and batch insert share one ambient transaction, so a failed insert
            // leaves no partial batch row.
            using (TxScope ms = new TxScope(TransactionScopeOption.Required))
            {

                ApplicationID = applicationID;
                SubApplicationCode = subApplicationCode;

                SetConfig();

                using (ECMEntities entities = new ECMEntities())
                {
                    ID = (Int32)entities.spBatchInsert(ApplicationID, SubApplicationCode, StoreDestDir, Encrypted, Compressed, BatchDate, EncryptionKey).FirstOrDefault();
                    // ID 0 is taken as a failed insert; throwing before Complete rolls the
                    // transaction back.
                    if (ID == 0)
                    {
                        throw new Exception("Unable to Insert Batch");
                    }
                }

                // Without Complete the scope is disposed uncommitted and the insert is rolled
                // back.
                ms.Complete();
            }
        }

        /// <summary>
        /// Ctor to retrieve a batch from the database
        /// </summary>
        /// <param name="batchID"></param>
        public Batch(Int32 batchID)
        {
            ID = batchID;

            using (ECMEntities entities = new ECMEntities())
            {
                spBatchFetchByID_Result spBatch = entities.spBatchFetchByID(batchID).FirstOrDefault();

                // An unknown batchID leaves every property at its default while ID keeps the
                // requested value.
                if (spBatch != null)
                {
                    StoreDestDir = spBatch.fdStoreDestDir;
                    Compressed = spBatch.fdCompressed;
                    BatchDate = spBatch.fdBatchDate;
                    CreateDate = spBatch.fdCreateDate;
                    Encrypted = spBatch.fdEncrypted;
                    SubApplicationID = spBatch.fdSubApplicationID;
                    ApplicationID = spBatch.fdApplicationID;
                    SubApplicationCode = spBatch.fdSubApplicationCode;
                    EncryptionKey = spBatch.fdEncryptionKey;
                    CachePath = spBatch.fdCachePath;
                    CacheURL = spBatch.fdCacheURL;
                    // When no limit is stored, 4194304 bytes (4 * 1024 * 1024, i.e. 4 MB) is used.
                    MaxFileSizeBytes = spBatch.fdMaxFileSizeBytes.HasValue ? spBatch.fdMaxFileSizeBytes.Value : 4194304;
                }
            }
        }

        /// <summary>
        /// Retrieves a list of files that the requesting application
        /// user has privileges to see. File objects are returned
        /// but the FileData object created by the file is not filled.
        /// This must be called using the Retrieve method. This is used for
        /// out of browser applications
        /// </summary>
        /// <param name="userID"></param>
        /// <returns></returns>
        public List<File> GetActiveFiles(Int32 userID)
        {
            // Files is reset each call; ExtractToCache compares its count with the cached files to
            // decide whether to re-extract.
            Files = new List<File>();


            using (ECMEntities entities = new ECMEntities())
            {
                var list = entities.spFilesAndFileSourceDetailsFetchByBatchIDUserPermissions(ID,userID).ToList();

                foreach (var s in list)
                {
                    Files.Add(new File()
                    {
                      
                        Description = s.fdFileDescription,
                        DeletedByUserID = s.fdDeletedByUserID,
                        ID = s.fdFileID,
                        FileName = s.fdFileName,
                        ImageURL = String.Format("{0}/{1}/{2}", this.CacheURL, this.ID, s.fdFileName),
                        DocumentTypeID = s.fdDocumentTypeID,
                        DocumentTypeDisplay = s.fdDocumentType,
                        BatchID = ID,
                        CreateDate = s.fdCreateDate,
                        FileTypeCode = s.fdFileTypeCode,
                        DeletedDate = s.fdDeletedDate,
                        FileSizeBytes = s.fdfilesizebytes,
                      
                        FileSourceInfo = new FileSourceDetail()
                        {
                            CreateDate = s.fdFileSourceDetailsCreateDate,
                            UserID = s.fdUserID,
                            ApplicationID = s.fdApplicationID,
                            ApplicationObjectID = s.fdApplicationObjectID.HasValue ? s.fdApplicationObjectID.Value : 0,
                            SubApplicationID = s.fdSubApplicationID,
                            SubApplicationCode = s.fdSubApplicationCode,
                            Comment = s.fdComment,
                            SourceCode = s.fdFileSourceCode,
                            SourceDescription = s.fdSourceDescription,
                            FileSourceName = s.fdFileSourceName,
                            FileSourceID = s.fdFileSourceID,
                            ID = s.fdFileSourceDetailsID,
                            UserDisplayName = s.fdUserDisplayName ?? "",
                            Latitude = s.fdLatitude,
                            Longitude = s.fdLongitude,
                            EXIFDateTaken = s.fdEXIFDateTaken,
                            VIN = s.fdVIN
                        }
                    }); //end add file
                }

            }

            // Runs after Files is filled so the count check sees the rows just fetched.
            ExtractToCache();


            return this.Files;

        }

        /// <summary>
        /// Retrieves a list of Files that the requesting application
        /// user has privilege to uses. This method is used for non-secure applications
        /// </summary>
        /// <returns></returns>
        public List<File> GetActiveFiles()
        {
            // Same reset as the user overload, without the permission filter on the query.
            Files = new List<File>();


            using (ECMEntities entities = new ECMEntities())
            {
                var list = entities.spFilesAndFileSourceDetailsFetchByBatchID(ID).ToList();

                foreach (var s in list)
                {
                    Files.Add(new File()
                        {
                    
                            Description = s.fdFileDescription,
                            DeletedByUserID = s.fdDeletedByUserID,
                            ID = s.fdFileID,
                            FileName = s.fdFileName,
                            ImageURL = String.Format("{0}/{1}/{2}", this.CacheURL, this.ID, s.fdFileName),
                            DocumentTypeID = s.fdDocumentTypeID,
                            DocumentTypeDisplay = s.fdDocumentType,
                            BatchID = ID,
                            CreateDate = s.fdCreateDate,
                            FileTypeCode = s.fdFileTypeCode,
                            DeletedDate = s.fdDeletedDate,
                            FileSizeBytes = s.fdfilesizebytes,
                     
                            FileSourceInfo = new FileSourceDetail()
                            {
                                CreateDate = s.fdFileSourceDetailsCreateDate,
                                UserID = s.fdUserID,
                                ApplicationID = s.fdApplicationID,
                                ApplicationObjectID = s.fdApplicationObjectID.HasValue ? s.fdApplicationObjectID.Value : 0,
                                SubApplicationID = s.fdSubApplicationID,
                                SubApplicationCode = s.fdSubApplicationCode,
                                Comment = s.fdComment,
                                SourceCode = s.fdFileSourceCode,
                                SourceDescription = s.fdSourceDescription,
                                FileSourceName = s.fdFileSourceName,
                                FileSourceID = s.fdFileSourceID,
                                ID = s.fdFileSourceDetailsID,
                                UserDisplayName = s.fdUserDisplayName ?? "",
                                Latitude = s.fdLatitude,
                                Longitude = s.fdLongitude,
                                EXIFDateTaken = s.fdEXIFDateTaken,
                                VIN = s.fdVIN
                            }
                        }); //end add file

                }

            }

            // Runs after Files is filled so the count check sees the rows just fetched.
            ExtractToCache();


            return this.Files;

        }


        /// <summary>
        /// Accesses the cached folder's zip files. Extracts the
        /// any non-extracted files to the cache location for being read.
        /// </summary>
        internal void ExtractToCache(String fileName)
        {
            //get the master directory location zip name
            String MasterLocation = String.Format(@"{0}\{1}\{2}.zip",
                this.StoreDestDir,
                String.Format("{0}{1}{2}", this.BatchDate.Year.ToString(), this.BatchDate.Month.ToString().PadLeft(2, '0'), this.BatchDate.Day.ToString().PadLeft(2, '0')), this.ID);

            //this is the final target location to extract to
            String TargetStore = String.Format(@"{0}\{1}\", this.CachePath, this.ID);

            //set to false to the update method will be called
            bool bResetCache = false;

            //checks to verify cache folder exists
            System.IO.DirectoryInfo TargetDirectory = new System.IO.DirectoryInfo(TargetStore);


            // Create is a no-op for an existing directory, so this check only avoids the call.
            if (!TargetDirectory.Exists)
            {
                TargetDirectory.Create();
            }

            // TargetDirectory converts to the path it was built from, which ends in a separator,
            // so appending fileName gives the file inside the cache folder.
            System.IO.FileInfo FileDestInfo = new System.IO.FileInfo(TargetDirectory + fileName);

            if (!FileDestInfo.Exists)
            {
                bResetCache = true;
            }

            // When the requested file is missing, the whole archive is extracted, not just that
            // entry.
            if (bResetCache == true)
            {
                //opens up the zip
                using (ZipFile zip = ZipFile.Read(MasterLocation))
                {
                    foreach (ZipEntry e in zip)
                    {
                        // Entries whose names resolve outside the cache folder (for example
                        // through "..") are skipped.
                        if (!IsInsideFolder(TargetStore, e.FileName))
                        {
                            continue;
                        }
                        if (this.Encrypted)
                        {
                            // The password must match the key used in AddFileToZip when the
                            // entries were written.
                            e.ExtractWithPassword(TargetStore, ExtractExistingFileAction.OverwriteSilently, this.EncryptionKey);
                        }
                        else
                        {
                            e.Extract(TargetStore, ExtractExistingFileAction.OverwriteSilently);
                        }
                    }
                } //end using
            }
        }

        /// <summary>
        /// Accesses the cached folder's zip files. Extracts the
        /// any non-extracted files to the cache location for being read.
        /// </summary>
        internal void ExtractToCache()
        {
            //get the master directory location zip name
            String MasterLocation = String.Format(@"{0}\{1}\{2}.zip",
                this.StoreDestDir,
                String.Format("{0}{1}{2}", this.BatchDate.Year.ToString(), this.BatchDate.Month.ToString().PadLeft(2, '0'), this.BatchDate.Day.ToString().PadLeft(2, '0')),this.ID );

            //this is the final target location to extract to
            String TargetStore = String.Format(@"{0}\{1}\", this.CachePath, this.ID);

            //set to false to the update method will be called
            bool bResetCache = false;

            //checks to verify cache folder exists
            System.IO.DirectoryInfo TargetDirectory = new System.IO.DirectoryInfo(TargetStore);


            if (!TargetDirectory.Exists)
            {
                TargetDirectory.Create();
            }

            if (this.Files != null)
            {
                // Fewer cached files than listed files triggers full re-extraction; equal or more
                // counts are taken as a complete cache, even if the names differ.
                if (TargetDirectory.GetFiles().Length < this.Files.Count)
                {
                    bResetCache = true;
                }
            }
            else
            {
                // With no file list loaded, only an empty cache folder triggers extraction.
                if (TargetDirectory.GetFiles().Length == 0)
                {
                    bResetCache = true;
                }
            }

            if (bResetCache == true)
            {

                //opens up the zip
                using (ZipFile zip = ZipFile.Read(MasterLocation))
                {
                    foreach (ZipEntry e in zip)
                    {
                        // Entries whose names resolve outside the cache folder are skipped.
                        if (!IsInsideFolder(TargetStore, e.FileName))
                        {
                            continue;
                        }
                        if (this.Encrypted)
                        {
                            e.ExtractWithPassword(TargetStore, ExtractExistingFileAction.OverwriteSilently, this.EncryptionKey);
                        }
                        else
                        {
                            e.Extract(TargetStore, ExtractExistingFileAction.OverwriteSilently);
                        }
                    }
                } //end using
            }
        }

        /// <summary>
        /// Determines whether an entry name resolves to a location within the folder.
        /// </summary>
        private static Boolean IsInsideFolder(String folder, String entryName)
        {
            // GetFullPath resolves ".." segments so the prefix check compares real locations.
            String root = Path.GetFullPath(folder);
            // The trailing separator stops a sibling folder such as "12" matching "1" by prefix.
            if (!root.EndsWith(Path.DirectorySeparatorChar.ToString()))
            {
                root += Path.DirectorySeparatorChar;
            }
            String target = Path.GetFullPath(Path.Combine(root, entryName));
            // The comparison ignores case, matching Windows path handling.
            return target.StartsWith(root, StringComparison.OrdinalIgnoreCase);
        }

        /// <summary>
        /// Validates the configured sizes.
        /// Checks for duplicates
        /// </summary>
        /// <param name="f"></param>
        void ValidateAddFile(File f)
        {
            // An empty or missing payload is rejected before any database or zip work.
            if (f.ContentToSave == null || f.ContentToSave.Length == 0)
            {
                throw new ValidationException("File does not have any content. Cannot add to batch.");
            }

            if (f.FileSourceInfo == null)
            {
                throw new ValidationException("File does not have any source information. Cannot add to batch");
            }
            // An ApplicationID of 0 is treated as missing source information.
            if (f.FileSourceInfo.ApplicationID == 0)
            {
                throw new ValidationException("File does not have any source information. Cannot add to batch");
            }

            // The message shows the limit in whole megabytes; for example, 4194304 bytes displays
            // as 4MB.
            if (f.ContentToSave.Length > this.MaxFileSizeBytes)
            {
                throw new ValidationException("File exceeds max length accepted by the application: " + (this.MaxFileSizeBytes / 1024 / 1024) + "MB");
            }

            List<spFilesAndFileSourceDetailsFetchALLByBatchID_Result> allFiles;

            using (ECMEntities entities = new ECMEntities())
            {
                // The ALL procedure is used so that files marked deleted still count toward name
                // collisions.
                allFiles = entities.spFilesAndFileSourceDetailsFetchALLByBatchID(this.ID).ToList();
            }

            //get a count of all files that have the same filename
            Int32 rows = allFiles
             .Where(fi => fi.fdFileName == f.FileName).ToList().Count;

            // The suffix starts at the number of exact name matches. For example, with report.pdf already
            // stored once, the next upload becomes report_1.pdf. The suffix is raised until the
            // renamed name matches no existing entry.
            if (rows > 0) 
            {
                //add a count to the filename if the filename is already in use
                String candidate;
                do
                {
                    candidate = Path.GetFileNameWithoutExtension(f.FileName) +
                        "_" + rows.ToString() +
                        Path.GetExtension(f.FileName);
                    rows++;
                } while (allFiles.Any(fi => fi.fdFileName == candidate));
                f.FileName = candidate;
            }

            return;
        }

        /// <summary>
        /// Adds a single file to the Batch. Validates sizes, moves the file to the
        /// zipped folder
        /// </summary>
        /// <param name="file"></param>
        public void AddFile(File file, Boolean mineImageEXIFDateTaken = true)
        {
            using (TxScope ms = new TxScope(TransactionScopeOption.Required))
            {

                // Validation may rename the file, so it must run before ImageURL and the zip entry
                // name are built from FileName.
                ValidateAddFile(file);

                file.BatchID = this.ID;

                file.ImageURL = String.Format("{0}/{1}/{2}", this.CacheURL, this.ID, file.FileName);

                // Tag 306 is the EXIF DateTime value, in the form "yyyy:MM:dd HH:mm:ss". The date
                // colons are replaced with dashes so DateTime.Parse accepts it.
                if (mineImageEXIFDateTaken && file.FileTypeCode == "IMAGE")
                {
                    // Any failure, such as a missing tag or an unreadable image, leaves
                    // EXIFDateTaken unchanged and does not stop the upload.
                    try
                    {
                        MemoryStream ms1 = new MemoryStream(file.ContentToSave);
                        Image img = Image.FromStream(ms1);
                        PropertyItem pItem = img.GetPropertyItem(306);
                        String ss = System.Text.Encoding.UTF8.GetString(pItem.Value).Trim();
                        String stime = ss.Substring(ss.IndexOf(" "), ss.Length - ss.IndexOf(" "));
                        String sdate = ss.Substring(0, 10);
                        sdate = sdate.Replace(":", "-");
                        ss = sdate + stime;

                        file.FileSourceInfo.EXIFDateTaken = DateTime.Parse(ss);
                    }
                    catch (Exception)
                    { }
                }

                //before adding the file to the large file store
                //save the size and then insert.
                file.FileSizeBytes = file.ContentToSave.Length;

            
                // The zip is written before the database insert. A failed insert rolls back the
                // row, but the entry already saved in the archive stays.
                AddFileToZip(file);

                file.Insert();
            
                ms.Complete();
            }
        }

        /// <summary>
        /// Adds the file into a compressed page using Ionic.
        /// If the file is unavailable, a new zip is created with the
        /// requested properties of the batch. All files are located within a batch for
        /// easy backup and recovery
        /// </summary>
        /// <param name="file"></param>
        void AddFileToZip(File file)
        {
            // Same dated folder as ExtractToCache builds, so readers find the archive this writes.
            String DestPath = String.Format(@"{0}\{1}\",
                this.StoreDestDir,
                String.Format("{0}{1}{2}", this.BatchDate.Year.ToString(), this.BatchDate.Month.ToString().PadLeft(2, '0'), this.BatchDate.Day.ToString().PadLeft(2, '0'))  );

            String ZipName = String.Format("{0}.zip", this.ID);

            DirectoryInfo dInfo = new DirectoryInfo(DestPath);
            if (!dInfo.Exists)
            {
                dInfo.Create();
            }

            // Constructing ZipFile with a path reads an existing archive when the file exists, so
            // new entries are added to the batch's earlier ones.
            using (ZipFile zip = new ZipFile(DestPath + ZipName))
            {
                // Compression and encryption settings apply to the entries being written. AddEntry
                // throws if an entry with the same name already exists, which is why names are
                // made unique beforehand.
                if (this.Compressed)
                {
                    zip.CompressionLevel = CompressionLevel.BestCompression;
                }
                if (this.Encrypted)
                {
                    zip.Password = this.EncryptionKey;
                    zip.Encryption = EncryptionAlgorithm.WinZipAes256;
                }

                zip.AddEntry(file.FileName, file.ContentToSave);
                zip.Save();
            }
        }

        /// <summary>
        /// Fetches all BatchIDs related to a VIN from the FileImportEntry's table
        /// </summary>
        /// <param name="VIN"></param>
        /// <returns></returns>
        public static List<int> FetchBatchIDListByVIN(String VIN)
        {
            using (ECMEntities entities = new ECMEntities())
            {
                // Each returned row contributes its batch ID, so duplicates are kept as returned
                // by the procedure.
                var batchList = entities.spBatchFetchByVIN(VIN).ToList();
                return batchList.Select(batch => batch.fdBatchID).ToList();
            }
        }
    }
}

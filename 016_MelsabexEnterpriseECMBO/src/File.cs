/*
 * Represents one stored file in a batch and moves it between memory and the database through
 * stored procedures. The ID constructor loads the file row with its source details and builds an
 * image URL from the batch cache. Insert writes the source detail first when it has no ID, then
 * the file row, inside one transaction scope. ThumbnailImageURL lazily builds and caches a 180 by
 * 180 thumbnail on disk, and FileTypeCode falls back to classifying by extension. Note methods and
 * Delete act on a stored file, so they rely on ID being set.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Data.SqlClient;
using Melsabex.Enterprise.ECM.EntityDataModel;
using System.Drawing;

namespace Melsabex.Enterprise.ECM.BO
{
    public class File
    {

        public int ID { get; internal set; }
        public byte[] ContentToSave { get; set; }

        public int? FileSizeBytes { get; set; }
        public string FileName { get; set; }
        public string ImageURL { get; set; }

        /// <summary>
        /// An empty value makes the getter find or rebuild the thumbnail.
        /// </summary>
        private string _thumbURL = null;
        public string ThumbnailImageURL 
        {
            get
            {
               
                // Only files classed as IMAGE get thumbnails; every other type yields an empty
                // string, never null.
                if (this.FileTypeCode != "IMAGE")
                {
                    return "";
                }
                else
                {
                    if (string.IsNullOrEmpty(this._thumbURL))
                    {
                        // Example: CachePath C:\cache, BatchID 42 and FileName a.jpg give the
                        // thumbnail file C:\cache\THUMBS\42\a.jpg and the URL
                        // CacheURL/THUMBS/42/a.jpg.
                        string thumbPath = String.Format(@"{0}\THUMBS\{1}\", this.FileBatch.CachePath, this.BatchID);
                        System.IO.FileInfo fi = new System.IO.FileInfo(thumbPath + this.FileName);
                        if (fi.Exists)
                        {
                            this._thumbURL = String.Format("{0}/THUMBS/{1}/{2}", this.FileBatch.CacheURL, this.BatchID, this.FileName);
                            return this._thumbURL;
                        }

                        // The directory has to exist before Save writes into it.
                        System.IO.DirectoryInfo dirInf = new System.IO.DirectoryInfo(thumbPath);
                        if (!dirInf.Exists)
                        {
                            dirInf.Create();
                        }

                        // The original must be in the batch cache at CachePath\BatchID\FileName
                        // before it can be loaded, so extraction runs first.
                        FileBatch.ExtractToCache(this.FileName);
                        string photoPath = String.Format(@"{0}\{1}\{2}", this.FileBatch.CachePath, this.BatchID, this.FileName);
                        // GetThumbnailImage scales to exactly 180 by 180 pixels, so non-square
                        // images are stretched; disposing both images releases the lock
                        // Image.FromFile holds on the source file.
                        using (System.Drawing.Image photo = System.Drawing.Image.FromFile(photoPath))
                        using (System.Drawing.Image thumbNail = photo.GetThumbnailImage(180, 180, ThumbnailCallback, IntPtr.Zero))
                        {
                            thumbNail.Save(thumbPath + this.FileName);
                        }
                        this._thumbURL = String.Format("{0}/THUMBS/{1}/{2}", this.FileBatch.CacheURL, this.BatchID, this.FileName);

                    }

                    return this._thumbURL;

                }
            }
            set
            {
                this._thumbURL = value;
            }
        }

        public int? DocumentTypeID { get; set; }
        public string DocumentTypeDisplay { get; internal set; }
        public string Description { get; set; }
        public bool Deleted { get; set; }
        public int? DeletedByUserID { get; set; }
        public FileSourceDetail FileSourceInfo { get; set; }
        public int BatchID { get; internal set; }
        private Batch _batch;

        /// <summary>
        /// Loaded on first use from BatchID; stays null while BatchID is 0, so the thumbnail code
        /// needs a stored batch.
        /// </summary>
        private Batch FileBatch
        {
            get
            {
                if(this._batch == null)
                {
                    if (this.BatchID != 0)
                    {
                        this._batch = new Batch(this.BatchID);
                    }
                }

                return this._batch;

            }
            set
            {
                this._batch = value;
            }
        }
        private string _fileTYpeCode;
        public string FileTypeCode
        {
            get
            {
                // Derived only when nothing was assigned; setting null or an empty string makes
                // the next read derive it again from FileName.
                if(string.IsNullOrEmpty(this._fileTYpeCode))
                {
                    string ext = "-1";
                    // The text after the last dot is the extension; with no dot the placeholder -1
                    // matches no list and the code stays UNKNOWN. Example: report.final.PDF gives
                    // PDF, lowered to pdf, so PDF.
                    string[] arrFileName = this.FileName.Split('.');
                    if (arrFileName.Length > 1)
                    {
                        ext = arrFileName[arrFileName.Length - 1];
                    }

                    this._fileTYpeCode = "UNKNOWN";

                    // Each comma-separated list is split and the extension must match one entry
                    // exactly.
                    if ("jpg,jpeg,png,gif,bmp".Split(',').Contains(ext.ToLower())) { this._fileTYpeCode = "IMAGE"; };
                    if ("doc,docx".Split(',').Contains(ext.ToLower())) { this._fileTYpeCode = "DOC"; };
                    if ("pdf".Split(',').Contains(ext.ToLower())) { this._fileTYpeCode = "PDF"; };
                    if ("xls,xlsx".Split(',').Contains(ext.ToLower())) { this._fileTYpeCode = "XLS"; };
                    if ("txt".Split(',').Contains(ext.ToLower())) { this._fileTYpeCode = "TXT"; };
                    if ("csv".Split(',').Contains(ext.ToLower())) { this._fileTYpeCode = "CSV"; };
                }

                return this._fileTYpeCode;
            }
            set
            {
                this._fileTYpeCode = value;
            }
        }
        public DateTime CreateDate { get; internal set; }
        public DateTime? DeletedDate { get; internal set; }

        public File()
        {
        }

        /// <summary>
        /// Loads a stored file by ID; the procedure must return a row, and the batch is loaded only
        /// to read CacheURL for ImageURL.
        /// </summary>
        public File(int fileID)
        {
            this.ID = fileID;
            using (ECMEntities dc = new ECMEntities())
            {
                var r = dc.spFileFetchByID(this.ID).FirstOrDefault();
                Batch b = new Batch(r.fdBatchID);
                this.Description = r.fdFileDescription;
                this.DeletedByUserID = r.fdDeletedByUserID;
                this.ID = r.fdFileID;
                this.FileName = r.fdFileName;
                this.BatchID = r.fdBatchID;
                // ImageURL has the form CacheURL/BatchID/FileName, the same layout the thumbnail
                // code reads from on disk.
                this.ImageURL = string.Format("{0}/{1}/{2}", b.CacheURL, this.BatchID, r.fdFileName);
                this.DocumentTypeID = r.fdDocumentTypeID;
                this.DocumentTypeDisplay = r.fdDocumentType;
                this.CreateDate = r.fdCreateDate;
                // A stored type code wins; if the row holds none, the getter classifies by
                // FileName's extension.
                this.FileTypeCode = r.fdFileTypeCode;
                this.DeletedDate = r.fdDeletedDate;
                // A null ApplicationObjectID becomes 0 and a null user display name becomes an
                // empty string; other source fields are copied as stored.
                this.FileSourceInfo = new FileSourceDetail()
                {
                     CreateDate = r.fdFileSourceDetailsCreateDate
                    ,UserID = r.fdUserID
                    ,ApplicationID = r.fdApplicationID
                    ,ApplicationObjectID = r.fdApplicationObjectID ?? 0
                    ,SubApplicationID = r.fdSubApplicationID
                    ,SubApplicationCode = r.fdSubApplicationCode
                    ,Comment = r.fdComment
                    ,SourceCode = r.fdFileSourceCode
                    ,SourceDescription = r.fdSourceDescription
                    ,FileSourceName = r.fdFileSourceName
                    ,FileSourceID = r.fdFileSourceID
                    ,ID = r.fdFileSourceDetailsID
                    ,UserDisplayName = r.fdUserDisplayName ?? ""
                    ,Latitude = r.fdLatitude
                    ,Longitude = r.fdLongitude
                    ,EXIFDateTaken = r.fdEXIFDateTaken
                    ,VIN = r.fdVIN
                };
            }

        }

        /// <summary>
        /// Requires an unsaved object: any nonzero ID is rejected.
        /// </summary>
        private void ValidateInsert()
        {
            if (this.ID != 0)
            {
                throw new Library.ValidationException("ID must be 0 to insert a new file object");
            }
        }

        internal void Insert()
        {
            // Uses the Required option, so the source detail and file inserts share one ambient
            // transaction and Complete is reached only when both succeed.
            using (Transactions.TxScope tx = new Transactions.TxScope(System.Transactions.TransactionScopeOption.Required))
            {

                // A source detail with no ID is inserted first so its new ID can be passed to
                // spFileInsert; an existing one is reused.
                if (this.FileSourceInfo.ID == 0)
                {
                    this.FileSourceInfo.Insert();
                }

                // A missing or zero size is taken from ContentToSave's length when content is
                // present; otherwise the size is passed unchanged.
                if (this.FileSizeBytes == null || this.FileSizeBytes == 0)
                {
                    if (this.ContentToSave != null)
                    {
                        this.FileSizeBytes = this.ContentToSave.Length;
                    }
                }

                using (ECMEntities dc = new ECMEntities())
                {
                    // The procedure's first result is taken as the new ID; BatchID, FileName and
                    // the derived FileTypeCode must be set beforehand.
                    this.ID = (int)dc.spFileInsert(this.BatchID
                        , this.FileName
                        , this.Description
                        , this.DocumentTypeID
                        , this.FileSourceInfo.ID
                        , false
                        , null
                        , null
                        , this.FileTypeCode
                        , this.FileSizeBytes).FirstOrDefault().Value;

                }
                // An ID of 0 means the insert did not take; throwing here skips Complete.
                if (this.ID == 0)
                {
                    throw new Library.ValidationException("File insert failed.");
                }

                tx.Complete();
            }
        }

        /// <summary>
        /// Updates the object first, then the stored row; the procedure's result is not checked.
        /// </summary>
        public void UpdateDescriptionAndDocumentType(string description, int documentTypeID)
        {
            this.Description = description;
            this.DocumentTypeID = documentTypeID;

            using (ECMEntities dc = new ECMEntities())
            {
                dc.spFileUpdateDescriptionByID(this.ID, this.Description, documentTypeID);
            }

        }


        /// <summary>
        /// Deleted and DeletedByUserID are set in memory before the database call, so they stay set
        /// even when the delete fails.
        /// </summary>
        public void Delete(int userID)
        {
            this.Deleted = true;
            this.DeletedByUserID = userID;
            using (ECMEntities dc = new ECMEntities())
            {
                // The delete time comes from the local clock; a result of 0 is treated as failure.
                if (dc.spFileDeleteByID(this.ID, userID, DateTime.Now).FirstOrDefault().Value == 0)
                {
                    throw new Exception("Delete failed.");
                }
            }

        }

        /// <summary>
        /// ToList runs the query before the context is disposed, so the returned list stays usable.
        /// </summary>
        public List<Entity.spFileNotesFetchByFileID_Result> FetchNotes()
        {

            using (ECMEntities dc = new ECMEntities())
            {
                return dc.spFileNotesFetchByFileID(this.ID).ToList();
            }
        }

        /// <summary>
        /// Removes a note by its note ID with an optional user ID; the procedure's result is
        /// ignored.
        /// </summary>
        public void DeleteNote(int noteID, int? userID)
        {
            using (ECMEntities dc = new ECMEntities())
            {
                dc.spFileNotesDeleteByID(noteID, userID);
            }

        }

        public void InsertNote(string noteText, int userID)
        {
            using (ECMEntities dc = new ECMEntities())
            {
                // The first result is the new note ID; 0 means the insert failed.
                int noteID = (int)dc.spFileNoteInsert(this.ID, userID, noteText).FirstOrDefault().Value;
                if (noteID == 0)
                {
                    throw new Exception("Note Insert failed. Contact support for assistance.");
                }
            }
        }


        /// <summary>
        /// Passed only because GetThumbnailImage's signature requires an abort callback.
        /// </summary>
        private static bool ThumbnailCallback()
        {
            return false;
        }

    }
}

/*
 * Records where a file came from (application, user, optional location, VIN and EXIF date) and
 * writes that record through a stored procedure. Insert is internal and is run from File.Insert
 * before the file row, so the ID produced here becomes the file's source reference.
 */
using System;
using System.Linq;
using System.Data.SqlClient;
using Melsabex.Enterprise.ECM.EntityDataModel;

namespace Melsabex.Enterprise.ECM.BO
{
    public class FileSourceDetail
    {
        public int ID { get; internal set; }

        public int FileSourceID { get; set; }

        public string FileSourceName { get; internal set; }
        public string SourceDescription { get; internal set; }
        public string SourceCode { get; set; }
        public int? UserID { get; set; }
        public DateTime CreateDate { get; internal set; }
        public int ApplicationID { get; set; }
        public string SubApplicationCode { get; set; }
        public int ApplicationObjectID { get; set; }
        public int? SubApplicationID { get; set; }

        public string Comment { get; set; }

        public string UserDisplayName{get;set;}
        public string Latitude { get; set; }
        public string Longitude { get; set; }
        public DateTime? EXIFDateTaken { get; set; }
        public string VIN { get; set; }

        #region internal
        /// <summary>
        /// Validates first, then resolves the source ID from SourceCode when none was given; an
        /// unknown code makes FileSource throw a ValidationException before anything is written.
        /// </summary>
        internal void Insert()
        {
            ValidateInsert();

            if(this.FileSourceID == 0)
            {
                FileSource f = new FileSource(this.SourceCode);
                this.FileSourceID = f.ID;

            }
           using (ECMEntities dc = new ECMEntities())
            {
                // The procedure's first result is taken as the new ID; 0 is treated as failure
                // below.
                this.ID = (int)dc.spFileSourceDetailsInsert(this.FileSourceID
                    , this.ApplicationID
                    , this.SubApplicationID
                    , this.ApplicationObjectID
                    , this.UserID
                    , this.Comment
                    , this.Latitude
                    , this.Longitude
                    , this.EXIFDateTaken
                    , this.VIN).FirstOrDefault().Value;
            }

            if (this.ID == 0)
            {
                throw new Library.ValidationException("FileSourceDetail record failed to insert.");
            }
        }
        #endregion

        private void ValidateInsert()
        {
            // ApplicationID is the only field checked, and 0 counts as missing.
            if (this.ApplicationID == 0)
            {
                throw new Library.ValidationException("ApplicationID is Required for FileSourceDetails");
            }
        }
    }

}

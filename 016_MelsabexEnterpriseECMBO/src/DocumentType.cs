/*
 * Reads document types through stored procedures on a short-lived ECMEntities context: the
 * constructor fills one instance from a single row, and FetchAll returns every row as generated
 * result objects.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Data.SqlClient;
using Melsabex.Enterprise.ECM.EntityDataModel;

namespace Melsabex.Enterprise.ECM.BO
{
    public class DocumentType
    {
        public int ID { get; set; }
        public string DocumentTypeName { get; set; }
        public string Description { get; set; }
        public DateTime CreateDate { get; set; }

        public DocumentType()
        {
        }

        public DocumentType(int documentTypeID)
        {
            using (ECMEntities dc = new ECMEntities())
            {
                // Only the first row is used, and the procedure is expected to return one for the
                // given ID so the fields below can be filled.
                var row = dc.spDocumentTypeFetchByID(documentTypeID).FirstOrDefault();
                this.ID = row.fdDocumentTypeID;
                this.DocumentTypeName = row.fdDocumentType;
                this.Description = row.fdDescription;

            }
        }

        public static List<Entity.spDocumentTypeFetchAll_Result> FetchAll()
        {
            using (ECMEntities dc = new ECMEntities())
            {
                // ToList runs the query before the context is disposed, so the returned list stays
                // usable.
                return dc.spDocumentTypeFetchAll().ToList();
            }
        }

    }
}

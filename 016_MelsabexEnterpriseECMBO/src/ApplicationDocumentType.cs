using System;
using System.Collections.Generic;
using System.Linq;

using Melsabex.Enterprise.ECM.Entity;
using Melsabex.Enterprise.ECM.EntityDataModel;

namespace Melsabex.Enterprise.ECM.BO
{
    /// <summary>
    /// Contains information regarding what documents can be uploaded and available as document types within the
    /// application.
    /// </summary>
    public class ApplicationDocumentType
    {
        /// <summary>
        /// Gets or sets the ID for the bridge
        /// </summary>
        public Int32 ID { get; set; }
        /// <summary>
        /// Gets or sets the docType lookup that the application has assigned
        /// </summary>
        public DocumentType docType { get; set; }
        /// <summary>
        /// Gets or sets the PrivilegeID that is required to use the docType
        /// </summary>
        public Int32 PrivilegeID { get; set; }
        /// <summary>
        /// Gets or sets the CreateDate for the bridge
        /// </summary>
        public DateTime CreateDate { get; set; }
        
        /// <summary>
        /// Gets or sets the ApplicationID of the bridge
        /// </summary>
        public Int32 ApplicationID { get; set; }
        /// <summary>
        /// Gets or sets the SubApplicationID of the bridge
        /// </summary>
        public Int32 SubApplicationID { get; set; }
        /// <summary>
        /// Gets or sets the SubApplicationCode of the Bridge
        /// </summary>
        public String SubApplicationCode { get; set; }

        /// <summary>
        /// Ctor for new document type
        /// </summary>
        public ApplicationDocumentType()
        {

        }

        /// <summary>
        /// Uses the user privileges as a filter. Only documents allowed for
        /// the user privileges will be fetched
        /// </summary>
        /// <param name="applicationID"></param>
        /// <param name="subApplicationCode"></param>
        /// <param name="userID"></param>
        /// <returns></returns>
        public static List<spDocumentTypeFetchByApplicationIDUserPrivileges_Result> 
            FetchDocumentTypesByApplicationIDUserPrivileges(Int32 applicationID, String subApplicationCode, Int32 userID)
        {
            // The stored procedure applies the privilege filter; this method only materializes its
            // rows before the context is disposed.
            using (ECMEntities entities = new ECMEntities())
            {
                // ToList runs the query inside the using block, since enumerating the result after
                // the context is disposed would fail.
                return entities.spDocumentTypeFetchByApplicationIDUserPrivileges(applicationID, subApplicationCode, userID).ToList();
            }
        }

        /// <summary>
        /// Uses the user privileges as a filter. Only documents allowed for
        /// the user privileges will be fetched
        /// </summary>
        /// <param name="applicationID"></param>
        /// <param name="subApplicationCode"></param>
        /// <returns></returns>
        public static List<spDocumentTypeFetchByApplicationID_Result> FetchDocumentTypesByApplicationID(Int32 applicationID, String subApplicationCode)
        {
            // Unlike the user overload, no privilege filter is applied here, so every document
            // type linked to the application and sub application is returned.
            using (ECMEntities entities = new ECMEntities())
            {
                // Materialized before the context is disposed, as in the user overload.
                return entities.spDocumentTypeFetchByApplicationID( applicationID, subApplicationCode).ToList();
            }
        }

        /// <summary>
        /// Creates a connection between the application and the document for the user
        /// </summary>
        /// <param name="applicationID"></param>
        /// <param name="subAppCode"></param>
        /// <param name="documentTypeID"></param>
        /// <param name="privilegeID"></param>
        /// <returns></returns>
        public Int32 Insert(Int32 applicationID, String subAppCode, Int32 documentTypeID, Int32? privilegeID)
        {
            // A null privilegeID is passed through to the procedure, so the link can be created
            // without a required privilege.
            using (ECMEntities entities = new ECMEntities())
            {
                // FirstOrDefault followed by .Value throws if the procedure returns no row or a
                // null identity, so a failed insert surfaces as an exception rather than ID 0.
                ID = (Int32)entities.spApplicationDocumentTypeXrefInsert(applicationID, subAppCode, documentTypeID, privilegeID).FirstOrDefault().Value;
            }

            // ID is also kept on this instance, so the object reflects the inserted row.
            return ID;
        }
    }
}

/*
 * Reads and maintains announcements through stored procedures, with a new entity context for each
 * call. The static methods return view, edit and admin-edit lists scoped by user. The instance
 * methods insert, update, flag and delete, and each one throws when the procedure's first result
 * is 0. Flagging expires the announcement and emails a notice inside one transaction scope, which
 * is completed only after both steps succeed.
 */
#region

using System;
using System.Collections.Generic;
using System.Linq;
using System.Transactions;
using Melsabex.Common;
using Melsabex.RALDERIA.EltaVik.Entity;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.Transactions;

#endregion

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class Announcement
    {
        #region Constants

        /// <summary>
        /// Application name handed to the Email constructor as its first argument when a flag
        /// notice is sent.
        /// </summary>
        private const string APP_NAME = "RALDERIA";

        #endregion

        #region Static Methods

        public static List<spAnnouncementViewFetchByUserPermissions_Result> FetchUserAnnouncementsForView(int userID)
        {
            using (var dm = new RALDERIAEntities())
            {
                return dm.spAnnouncementViewFetchByUserPermissions(userID).ToList();
            }
        }

        public static List<spAnnouncementEditFetchByUserPermissions_Result> FetchUserAnnouncementsForEdit(int userID)
        {
            using (var dm = new RALDERIAEntities())
            {
                return dm.spAnnouncementEditFetchByUserPermissions(userID).ToList();
            }
        }

        public static List<spAnnouncementEditFetchForAdmin_Result> FetchAnnouncementsForEditForAdmin(int userID, string adminPrivName)
        {
            using (var dm = new RALDERIAEntities())
            {
                return dm.spAnnouncementEditFetchForAdmin(userID, adminPrivName).ToList();
            }
        }

        #endregion

        #region Instance Methods

        public void Insert(string headline, string body, Int32 authorID, DateTime? expirationDate, string audienceGroupList, Boolean allowFlagging)
        {
            int result = 0;
            using (var dm = new RALDERIAEntities())
            {
                // Because .Value is read from the first row, an empty or null result throws
                // InvalidOperationException before the 0 check is reached.
                result = dm.spAnnouncementInsert(headline, body, authorID, expirationDate, audienceGroupList, allowFlagging).FirstOrDefault().Value;
            }

            if (result == 0)
            {
                throw new Exception("Unable to add announcement");
            }
        }

        public void Update(int announcementID, string headline, string body, int? expiredByUserID, DateTime? expirationDate, Boolean allowReactivate)
        {
            int result = 0;
            using (var dm = new RALDERIAEntities())
            {
                result = dm.spAnnouncementUpdate(
                    announcementID, 
                    headline, 
                    body, 
                    expirationDate, 
                    expiredByUserID,
                    allowReactivate
                    ).FirstOrDefault().Value;
            }

            if (result == 0)
            {
                throw new Exception("Unable to update announcement");
            }
        }

        public void FlagAsInappropriate(int announcementID, int reportingUserID)
        {
            // The Required option joins an ambient transaction if one exists and otherwise starts
            // a new one.
            using (var scope = new TxScope(TransactionScopeOption.Required))
            {
                int result;
                using (var dm = new RALDERIAEntities())
                {
                    // Moves the expiration date ten years before now, so the announcement is
                    // already expired, and passes false for the reactivate flag.
                    result =
                        dm.spAnnouncementUpdateExpirationDate(announcementID, reportingUserID,
                            DateTime.Now.AddYears(-10), false).FirstOrDefault().Value;
                }
                if (result == 0)
                {
                    throw new Exception("Unable to update announcement");
                }

                var body = "";
                // The body is HTML, as set on the message below. It tells the recipient how to
                // bring the announcement back: set allowReactivate to true and clear the
                // expiration date or move it into the future.
                body = "AnnouncementID: " + announcementID + "<br>"
                    + "Was flagged as inappropriate by userID:" + reportingUserID + "<br>"
                    + "The announcement was removed from the site and can be reviewed in the database. To reactivate this announcement, update the allowReactivate field to true, and set the expirationdate to null or a date/time in the future.";
                
                var toEmail = "support@company.example";
                var email = new Email(APP_NAME, "Announcement Flagged as Inappropriate", body, toEmail, "", "DoNotReply@company.example", "development@company.example");
                email.Message.IsBodyHtml = true;
                email.Send();

                // Reached only after the update check and the send both return, so an exception
                // from either leaves the scope uncompleted.
                scope.Complete();
            }
        }

        public void Delete(int announcementID, int userID)
        {
            int result;
            using (var dm = new RALDERIAEntities())
            {
                // As in Insert and Update, a 0 result from the delete procedure is turned into an
                // exception.
                result = dm.spAnnouncementDelete(announcementID, userID).FirstOrDefault().Value;
            }
            if (result == 0)
            {
                throw new Exception("Unable to delete announcement");
            }
        }

        #endregion
    }
}

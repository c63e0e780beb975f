using System;
using System.Linq;
using System.Data.Objects;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.RALDERIA.EltaVik.Entity;
using Melsabex.RALDERIA.BO;
using System.IO;
using Melsabex.Common;
using Melsabex.RALDERIA.EltaVik.BusinessEntity;


namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class LocationAlert
    {
        #region Constants
        private const String APP_NAME = "RALDERIA.EltaVik";
        #endregion

        #region Methods

        /// <summary>
        /// Retrieve the semicolon delimited list of who should receive the alerts based on the failure location ID
        /// </summary>
        /// <param name="locationId">Location ID</param>
        /// <returns>Semicolon delimited list of alert recipients</returns>
        public static string FetchDistributionList(int? locationId, int? customerId, string alertTypeCode)
        {
            // Stays null when the procedure returns no row, so callers then get an empty string
            // rather than null.
            spLocationAlertSelectDistributionList_Result dl = null;
            string strDL = string.Empty;

            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                // The output parameter is created but never read back; the list comes only from
                // the first result row.
                dl = context.spLocationAlertSelectDistributionList(locationId, customerId, alertTypeCode, new ObjectParameter("DistributionList", typeof(string))).FirstOrDefault();
            }

            // No row means nobody subscribes to this alert, so the empty string is returned.
            if (dl != null)
            {
                strDL = dl.DistributionList;
            }

            return strDL;
        }

        /// <summary>
        /// Send an HTML alert mail
        /// </summary>
        /// <param name="subject">Subject</param>
        /// <param name="body">Body</param>
        /// <param name="sendTo">To</param>
        /// <param name="eventSourceId">Event source ID</param>
        /// <param name="messageId">Message ID</param>
        /// <param name="fromAddress">From address</param>
        /// <param name="replyTo">Reply-to address</param>
        public static void SendMail
        (
            string subject,
            StringWriter body,
            string sendTo,
            int eventSourceId,
          string messageId,
            string fromAddress,
            string replyTo
        )
        {
            // The body is taken as the writer's current text, so everything must be written before
            // this call.
            Email email = new Email(
                APP_NAME,
                subject,
              body.ToString(),
                sendTo,
                messageId,
                fromAddress,
                replyTo);

            // Set after construction so the alert body is rendered as HTML rather than plain text.
            email.Message.IsBodyHtml = true;
            // The footer carries the event source ID so a received alert can be traced back to its
            // source.
            email.AdditionalFooterText = string.Format("Event Source ID: {0}", eventSourceId.ToString());
            email.Send();
        }

        /// <summary>
        /// Determine recipient from location type and send notification
        /// </summary>
        /// <param name="subject"></param>
        /// <param name="message"></param>
        /// <param name="locationId"></param>
        /// <param name="alertTypeCode"></param>
        /// <param name="eventSourceId"></param>
        public static void SendNotification(
            string subject,
            StringWriter message,
            int locationId,
            string alertTypeCode,
            int eventSourceId)
        {
            // The customer ID is fixed at 68 here and in the options lookup below, so both must
            // stay in step.
            string dl = FetchDistributionList(locationId, 68, alertTypeCode);
            // Fetched even when no mail is sent; a null result would throw once mail is sent.
            var notification = AlertTypeNotificationOptions.Fetch(68, alertTypeCode);

            // An empty list skips sending, so alerts with no recipients fail silently.
            if (dl != string.Empty)
            {
                SendMail(
                    subject,
                    message,
                    dl,
                    eventSourceId,
                    string.Format("ATC {0}", alertTypeCode),
                    notification.fdEmailFromAddress,
                    notification.fdEmailReplyToAddress);
            }
        }

        #endregion
    }
}

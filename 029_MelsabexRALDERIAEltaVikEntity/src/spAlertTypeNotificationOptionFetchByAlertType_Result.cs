/*
 * Carries two email address strings: a sender address and a reply-to address.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spAlertTypeNotificationOptionFetchByAlertType_Result
    {
        public string fdEmailFromAddress { get; set; }
        public string fdEmailReplyToAddress { get; set; }
    }
}

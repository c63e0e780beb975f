/*
 * Settable pedimento row: type, number, transport type, fdApprovalInit, fdRFC, broker code and
 * destination country, with a nullable customer ID.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class cdm_spPedimentoSelectByRoute_Result
    {
        public Nullable<int> fdCustomerID { get; set; }
        public string fdPedimentoType { get; set; }
        public string fdPedimentoNumber { get; set; }
        public string fdTransportType { get; set; }
        public string fdApprovalInit { get; set; }
        public string fdRFC { get; set; }
        public string fdBrokerCode { get; set; }
        public string fdDestinationCountryCode { get; set; }
        /// <summary>
        /// The only non-nullable value; the strings and the customer ID may be absent.
        /// </summary>
        public int fdPedimentoID { get; set; }
    }
}

/*
 * Plain data holder that mirrors spDriveAwayFetchByID_Result member for member, with no logic or
 * validation of its own.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spDriveAwayFetchByVehicleEventID_Result
    {
        /// <summary>
        /// Value-type IDs default to 0, so an unset ID cannot be told apart from a stored 0.
        /// </summary>
        public int fdDriveAwayID { get; set; }
        public int fdCarrierID { get; set; }
        public string fdChargeToCode { get; set; }
        public System.DateTime fdCreateDate { get; set; }
        public string fdCustomNumber { get; set; }
        public int fdDestinationLocationID { get; set; }
        public int fdEventID { get; set; }
        public string fdExceptionAuthorization { get; set; }
        public string fdExceptionCode { get; set; }
        public int fdOriginLocationID { get; set; }
        public string fdPlateNumber { get; set; }
        public int fdVehicleEventID { get; set; }
        public int fdVehicleID { get; set; }
        /// <summary>
        /// Nullable, unlike the other IDs here, so null stays distinct from 0.
        /// </summary>
        public Nullable<int> fdScannerProfileID { get; set; }
    }
}

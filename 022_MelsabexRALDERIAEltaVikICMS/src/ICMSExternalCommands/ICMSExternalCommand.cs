/*
 * Declares the abstract contract for handing one dispatch's vehicle, damage, inspection and repair
 * details, with a user name and password, to an external service. Each subclass supplies Execute
 * and decides what its bool result means.
 */
using System;

namespace Melsabex.RALDERIA.EltaVik.ICMS.ICMSExternalCommands
{
    /// <summary>
    /// A command that passes an ICMS record to an external claims service.
    /// </summary>
    public abstract class ICMSExternalCommand
    {
        /// <summary>
        /// Only DispatchID and AssignmentGuid cannot be null; every date, amount and string may
        /// arrive as null. Many string parameters sit side by side, so a swapped pair still
        /// compiles, and named arguments at call sites guard against that.
        /// </summary>
        public abstract bool Execute(int DispatchID, int? fdDVOVehicleID, int? CustomerID, DateTime? InitialInspectionRequested, string DamageCategoryField, string RepairsAuthorizedBy, DateTime? InspectedDate, decimal? InitialTotalEstimate, string RepairingDealer, string RailRampCode, string RailRampLocation, string RailRampState, string VIN, string Year, string Make, string Model, string Color, string VehicleLocationName, string VehicleLocationAddress1, string VehicleLocationAddress2, string VehicleLocationCity, string VehicleLocationState, string VehicleLocationZip, DateTime? DateOfLoss, string DamageDescriptionApparentCause, string PostRepairSignOffPerson, DateTime? CompletedDate, string RepairInspectionNotes, Guid AssignmentGuid, decimal? InitialDisclosableDamage, string UserName, string Password);
    }
}

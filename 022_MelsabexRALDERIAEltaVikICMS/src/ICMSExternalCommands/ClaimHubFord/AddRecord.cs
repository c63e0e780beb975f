/*
 * Sends one vehicle damage claim record to the external Ford claim hub service and saves the
 * identifier the service returns. Execute copies the caller's values into a VINInfo envelope,
 * fills in defaults for missing nullable values, looks up the rail ramp location name in the local
 * database, and calls AddVIN. It then throws on a negative status or writes the returned value
 * back against the vehicle.
 */
#region Namespaces

using System;
using Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using System.Linq;

#endregion // Namespaces

namespace Melsabex.RALDERIA.EltaVik.ICMS.ICMSExternalCommands.ClaimHubFord
{
    public class AddRecord : ICMSExternalCommands.ICMSExternalCommand
    {
        public override bool Execute(
            int DispatchID,
            int? fdDVOVehicleID,
            int? CustomerID,
            DateTime? InitialInspectionRequested,
            string DamageCategoryField,
            string RepairsAuthorizedBy,
            DateTime? InspectedDate,
            decimal? InitialTotalEstimate,
            string RepairingDealer,
            string RailRampCode,
            string RailRampLocation,
            string RailRampState,
            string VIN,
            string Year,
            string Make,
            string Model,
            string Color,
            string VehicleLocationName,
            string VehicleLocationAddress1,
            string VehicleLocationAddress2,
            string VehicleLocationCity,
            string VehicleLocationState,
            string VehicleLocationZip,
            DateTime? DateOfLoss,
            string DamageDescriptionApparentCause,
            string PostRepairSignOffPerson,
            DateTime? CompletedDate,
            string RepairInspectionNotes,
            Guid AssignmentGuid,
            decimal? InitialDisclosableDamage,
            string UserName, 
            string Password)
        {
        // The service client is disposed when this block ends, after both the remote call and the
        // database update.
        using (FordServiceClient client = new FordServiceClient())
            {
                VINInfo envelope = new VINInfo();

                envelope.UserName = UserName;
                envelope.Password = Password;

                // A missing vehicle ID becomes -1, and that same envelope value is later passed to
                // the database update.
                envelope.DVOVehicleID = fdDVOVehicleID ?? -1;
                envelope.InitialInspectionRequested = InitialInspectionRequested ?? DateTime.MinValue;
                envelope.DamageCategory = DamageCategoryField;
                envelope.RepairsAuthorizedBy = RepairsAuthorizedBy;
                envelope.InspectedDate = InspectedDate ?? DateTime.MinValue;
                // Missing amounts become 0, and the decimal is converted to double because the
                // envelope field takes a double.
                envelope.InitialTotalEstimate = (double) (InitialTotalEstimate ?? 0);
                envelope.InitialDisclosableDamage = (double) (InitialDisclosableDamage ?? 0);
                envelope.RepairingDealer = RepairingDealer;
                envelope.RailRampCode = RailRampCode;
                using(var ent = new RALDERIAEntities())
                {
                    // The RailRampLocation parameter holds a location ID, but the envelope gets
                    // that location's name. For "12", location 12 is read and its fdLocationName
                    // is sent. A non-numeric value makes int.Parse throw, and Single throws unless
                    // exactly one row comes back.
                    envelope.RailRampLocation = ent.dbo_spGetLocationByID(int.Parse(RailRampLocation)).Single().fdLocationName;
                }
                    envelope.RailRampState = RailRampState;
                envelope.VIN = VIN;
                envelope.Year = Year;
                envelope.Make = Make;
                envelope.Model = Model;
                envelope.Color = Color;
                envelope.VehicleLocationName = VehicleLocationName;
                envelope.VehicleLocationAddress1 = VehicleLocationAddress1;
                envelope.VehicleLocationAddress2 = VehicleLocationAddress2;
                envelope.VehicleLocationCity = VehicleLocationCity;
                envelope.VehicleLocationState = VehicleLocationState;
                // The claim number is always sent as "0".
                envelope.MelsabexClaimNumber = "0";
                envelope.VehicleLocationZip = VehicleLocationZip;
                envelope.DateOfLoss = DateOfLoss ?? DateTime.MinValue;
                envelope.DamageDescriptionApparentCause = DamageDescriptionApparentCause;
                envelope.PostRepairSignOffPerson= PostRepairSignOffPerson;
                envelope.CompletedDate = CompletedDate ?? DateTime.MinValue;
                envelope.RepairInspectionNotes = RepairInspectionNotes;
                envelope.ClaimHubAssignmentGUID = AssignmentGuid;
                guidPayload result = client.AddVIN(envelope);
                using (var ent = new RALDERIAEntities())
                {
                    // A negative status means the service rejected the record; the exception
                    // carries the status and message, and nothing is stored. Otherwise the
                    // returned value is saved against the vehicle.
                    if ((int)result.Status < 0)
                        throw new Exception("Add command did not complete successfully " + result.Status.ToString() + ": " + result.Message);
                     else 
                        ent.dvo_spUpdateDVOVehicleExternalAssignmentGuid(envelope.DVOVehicleID, result.Value);
                }
                    
                    // True is the only result; failures surface as exceptions instead.
                    return true;
            }
        }

    }
}

/*
 * Sends a vehicle record to the remote UpdateVIN operation, building the VINInfo the same way the
 * close command does. Null arguments fall back to -1, DateTime.MinValue or 0, the rail ramp
 * location ID is swapped for its name from the database, and a missing assignment Guid is read
 * from the vehicle's row. The reply's Guid Value is not read; only Status matters, and any
 * negative status becomes an exception.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Xml.Serialization;
using Melsabex.RALDERIA.EltaVik.ICMS;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService;
using Melsabex.RALDERIA.EltaVik.Entity;

namespace Melsabex.RALDERIA.EltaVik.ICMS.ICMSExternalCommands.ClaimHubFord
{
    public class UpdateRecord : ICMSExternalCommand
    {
        /// <summary>
        /// Returns true only after a non-negative status, so callers learn of a failure by catching
        /// an exception rather than by testing the result.
        /// </summary>
        public override bool Execute(int DispatchID, int? fdDVOVehicleID, int? CustomerID, DateTime? InitialInspectionRequested, string DamageCategoryField, string RepairsAuthorizedBy, DateTime? InspectedDate, decimal? InitialTotalEstimate, string RepairingDealer, string RailRampCode, string RailRampLocation, string RailRampState, string VIN, string Year, string Make, string Model, string Color, string VehicleLocationName, string VehicleLocationAddress1, string VehicleLocationAddress2, string VehicleLocationCity, string VehicleLocationState, string VehicleLocationZip, DateTime? DateOfLoss, string DamageDescriptionApparentCause, string PostRepairSignOffPerson, DateTime? CompletedDate, string RepairInspectionNotes, Guid AssignmentGuid, decimal? InitialDisclosableDamage, string UserName, string Password)
        {
            using (FordServiceClient client = new FordServiceClient())
            {
                VINInfo theVinInfo = new VINInfo();
                theVinInfo.UserName = UserName;
                theVinInfo.Password = Password;
                // -1 stands in for a null vehicle ID, because DVOVehicleID is a plain int in the
                // contract.
                theVinInfo.DVOVehicleID = fdDVOVehicleID ?? -1;
                theVinInfo.InitialInspectionRequested = InitialInspectionRequested ?? DateTime.MinValue;
                theVinInfo.DamageCategory = DamageCategoryField;
                theVinInfo.RepairsAuthorizedBy = RepairsAuthorizedBy;
                theVinInfo.InspectedDate = InspectedDate ?? DateTime.MinValue;
                // Decimal amounts are cast to double, and null becomes 0.0.
                theVinInfo.InitialTotalEstimate = (double)(InitialTotalEstimate ?? 0);
                theVinInfo.InitialDisclosableDamage = (double)(InitialDisclosableDamage ?? 0);
                theVinInfo.RepairingDealer = RepairingDealer;
                theVinInfo.RailRampCode = RailRampCode;
                // The caller's Guid is kept unless it is Guid.Empty, in which case the database
                // lookup below replaces it.
                theVinInfo.ClaimHubAssignmentGUID = AssignmentGuid;

                using (RALDERIAEntities entities = new RALDERIAEntities())
                {
                    // int.Parse throws on null or non-numeric RailRampLocation text, and Single
                    // throws unless the ID matches exactly one location.
                    theVinInfo.RailRampLocation = entities.dbo_spGetLocationByID(int.Parse(RailRampLocation)).Single().fdLocationName;
                    if (AssignmentGuid == Guid.Empty)
                    {
                        // The one-element ID list goes to the stored procedure as XML, with a null
                        // ID sent as -1. Single requires exactly one matching vehicle row.
                        Guid? extAssignmentGuid = entities.dvo_spGetDVOVehiclesFromDVOVehicleIDs(ICMSUtilities.ListToXML(new List<int> { fdDVOVehicleID ?? -1 })).Single().fdExternalAssignmentGuid;
                        if (extAssignmentGuid.HasValue)
                        {
                            theVinInfo.ClaimHubAssignmentGUID = extAssignmentGuid.Value;
                        }
                        else
                        {
                            // With no Guid from either source, the update is never sent.
                            throw new Exception("Couldn't locate External Assignment Guid in DVOVehicle");
                        }
                    }
                }
                
                theVinInfo.RailRampState = RailRampState;
                theVinInfo.VIN = VIN;
                theVinInfo.Year = Year;
                theVinInfo.Make = Make;
                theVinInfo.Model = Model;
                theVinInfo.Color = Color;
                theVinInfo.VehicleLocationName = VehicleLocationName;
                theVinInfo.VehicleLocationAddress1 = VehicleLocationAddress1;
                theVinInfo.VehicleLocationAddress2 = VehicleLocationAddress2;
                theVinInfo.VehicleLocationCity = VehicleLocationCity;
                theVinInfo.VehicleLocationState = VehicleLocationState;
                // The claim number is sent as "0" on every update.
                theVinInfo.MelsabexClaimNumber = "0";
                theVinInfo.VehicleLocationZip = VehicleLocationZip;
                // GetValueOrDefault yields DateTime.MinValue on null, the same as the ?? fallbacks
                // above.
                theVinInfo.DateOfLoss = DateOfLoss.GetValueOrDefault();
                theVinInfo.DamageDescriptionApparentCause = DamageDescriptionApparentCause;
                theVinInfo.PostRepairSignOffPerson = PostRepairSignOffPerson;
                theVinInfo.CompletedDate = CompletedDate ?? DateTime.MinValue;
                theVinInfo.RepairInspectionNotes = RepairInspectionNotes;

                // The call blocks until the service replies, and faults in the channel propagate
                // as exceptions from here.
                guidPayload payload = client.UpdateVIN(theVinInfo);

                // Only the sign is tested. A Status of -226 throws "Update command did not
                // complete successfully
                // VALIDATION_ERROR_VIN_PASSED_IN_DOES_NOT_MATCH_EXISTING_VIN: " plus the service's
                // Message, while 0 (OK) falls through.
                if (((int)payload.Status) < 0)
                {
                    throw new Exception("Update command did not complete successfully " + payload.Status + ": " + payload.Message);
                }
            }

            // Reached only when no exception was thrown above, so true here means the service
            // accepted the update.
            return true;
        }
    }
}

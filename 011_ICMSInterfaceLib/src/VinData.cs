/*
 * Carries one damaged vehicle's claim data across a service contract and fills it from the
 * database given a DVO vehicle id. loadVin first fetches the DVO record, whose vehicle, customer,
 * ramp location, category and repairing dealer ids drive the later stored procedure calls. It then
 * fetches the vehicle record, whose manufacturer, model, year and colour ids drive the descriptive
 * lookups. Missing optional rows leave their fields unset or null, while a missing DVO or vehicle
 * row throws. Errors leave the method as a FaultException carrying the exception detail, except an
 * ArgumentNullException, which marks the ids with -1 and returns normally.
 */
using System.Runtime.Serialization;
using Melsabex;
using System.ServiceModel;
using System;
using Melsabex.RALDERIA.EltaVik.Entity;
using System.Linq;
using Melsabex.RALDERIA.EltaVik.ICMS;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using System.Collections.Generic;
using System.Transactions;

namespace ICMSInterfaceLib
{
    /// <summary>
    /// DataMember Order fixes the order in which members are written in the serialized contract.
    /// Members with private setters can still be filled by the data contract serializer when a
    /// message is read, and within this class only loadVin sets them.
    /// </summary>
    [DataContract]
    public sealed class VinData
    {
        [DataMember(Order = 0)]
        public string VIN { get; private set; }
        [DataMember(Order = 1)]
        public int DVOVehicleID { get; private set; }
        [DataMember(Order = 2)]
        public int VehicleID { get; private set; }
        [DataMember(Order = 3)]
        public int VehicleLocationID { get; private set; }
        [DataMember(Order = 4)]
        public bool MelsabexOrgin { get; private set; }
        [DataMember(Order = 5)] // INPUT
        public string DamageDescription { get; set; }
        [DataMember(Order = 6)] // INPUT   
        public string DamageDescriptionApparentCause { get; set; }
        [DataMember(Order = 7)] // INPUT
        public DateTime? DateOfLoss { get; set; }
        [DataMember(Order = 8)] // INPUT
        public string DamageCategory { get; set; }
        [DataMember(Order = 9)] // INPUT
        public string RepairsAuthorizedBy { get; set; }
        [DataMember(Order = 10)] // INPUT
        public DateTime? InspectedDate { get; set; }
        [DataMember(Order = 11)] // INPUT
        public double InitialTotalEstimatedDamage { get; set; }
        [DataMember(Order = 12)] // INPUT
        public double InitialDisclosableDamage { get; set; }
        [DataMember(Order = 13)] // INPUT
        public string RepairingDealer { get; set; }
        [DataMember(Order = 14)] // INPUT
        public string RailRampCode { get; set; }
        [DataMember(Order = 15)] // INPUT
        public string VehicleYear { get; set; }
        [DataMember(Order = 16)] // INPUT
        public string VehicleMake { get; set; }
        [DataMember(Order = 17)] // INPUT
        public string VehicleModel { get; set; }
        [DataMember(Order = 18)] // INPUT
        public string VehicleColor { get; set; }
        [DataMember(Order = 19)]
        public string VehicleLocationName { get; private set; }
        [DataMember(Order = 20)]
        public string VehicleLocationAddress1 { get; private set; }
        [DataMember(Order = 21)]
        public string VehicleLocationAddress2 { get; private set; }
        [DataMember(Order = 22)]
        public string VehicleLocationCity { get; private set; }
        [DataMember(Order = 23)]
        public string VehicleLocationState { get; private set; }
        [DataMember(Order = 24)]
        public string VehicleLocationZip { get; private set; }
        [DataMember(Order = 25)]
        public DateTime? InitialInspectionRequested { get; private set; }
        [DataMember(Order = 26)]
        public int CustomerID { get; set; }
        [DataMember(Order = 27)]
        public string RailRampLocation { get; private set; }
        [DataMember(Order = 28)]
        public string RailRampState { get; private set; }
        [DataMember(Order = 29)]
        public DateTime? InitialInspectionCompleted { get; private set; }
        [DataMember(Order = 30)]
        public DateTime? RepairsCompleted { get; private set; }
        [DataMember(Order = 31)]
        public string PostRepairSignOffPerson { get; private set; }
        [DataMember(Order = 32)]
        public string RepairInspectionNotes { get; private set; }
        [DataMember(Order = 33)]
        public int MelsabexClaimNumber { get; set; }
        /// <summary>
        /// Leaves every member at its default, for callers that fill the input members themselves
        /// or call loadVin later.
        /// </summary>
        public VinData()
        {
        }


        public VinData(int dvoVehicleID)
        {
            // Delegates all loading to loadVin, so this constructor throws the same faults.
            loadVin(dvoVehicleID);
        }

        public void loadVin(int dvoVehicleID)
        {
            try
            {
                // The context is disposed when this block ends, on the exception paths as well.
                using (RALDERIAEntities entities = new RALDERIAEntities())
                {
                    try
                    {


                        // The single id is wrapped in a list and passed through ListToXML. Single
                        // throws InvalidOperationException unless exactly one DVO row comes back,
                        // and the vehicle lookup below behaves the same way.
                        var dvo = entities.dvo_spGetDVOVehiclesFromDVOVehicleIDs(new List<int>() { dvoVehicleID }.ListToXML()).Single();
                        var vehicle = entities.dbo_spGetVehicleRecordByVehicleID(dvo.fdVehicleID).Single();
                        // The ramp location and the customer's ramp code are optional:
                        // SingleOrDefault gives null when no row comes back, but it still throws
                        // when several rows come back.
                        var loc = entities.dbo_spGetLocationByID(dvo.fdRampLocationID).SingleOrDefault();
                        var customerLoc = entities.dbo_spGetCustomerLocationByCustomerIDAndLocationID(dvo.fdCustomerID, dvo.fdRampLocationID).SingleOrDefault();
                        if (customerLoc != null)
                        {
                            this.RailRampCode = customerLoc.fdRampCode;
                        }



                        if (loc != null)
                        {
                            this.VehicleLocationID = loc.fdLocationID;
                            // The name and address fields come from a second lookup by the found
                            // location's id, so they stay null if that lookup returns nothing.
                            var locationDetails = entities.dbo_spGetLocationByID(this.VehicleLocationID).SingleOrDefault();
                            if (locationDetails != null)
                            {
                                this.VehicleLocationName = locationDetails.fdLocationName;
                                this.VehicleLocationAddress1 = locationDetails.fdAddress;
                                this.VehicleLocationAddress2 = locationDetails.fdAddress2;
                                this.VehicleLocationCity = locationDetails.fdCity;
                                this.VehicleLocationState = locationDetails.fdState;
                                this.VehicleLocationZip = locationDetails.fdZIP;
                            }
                        }

                        this.VIN = vehicle.fdWholeVIN;
                        this.DVOVehicleID = dvo.fdDVOVehicleID;
                        this.VehicleID = vehicle.fdVehicleID;
                        // A DVO row with no customer gives CustomerID -1.
                        this.CustomerID = dvo.fdCustomerID ?? -1;

                        var category = entities.dvo_spGetDVOCategoryFromCategoryID(dvo.fdCategoryID).SingleOrDefault();
                        if (category != null)
                        {
                            this.DamageCategory = category.fdManufacturerCode;
                        }

                        this.RepairsAuthorizedBy = dvo.fdRepairsAuthorized;
                        this.InspectedDate = dvo.fdInitialInspectionCompletedDate;
                        // TryParse writes 0 to the out value on failure. A null, empty or
                        // non-numeric estimate such as "n/a" therefore gives 0, while "1250.75"
                        // gives 1250.75, parsed with the current culture.
                        double doubleBuffer = 0;
                        double.TryParse(dvo.fdInitialTotalEstimate ?? "", out doubleBuffer);
                        this.InitialTotalEstimatedDamage = doubleBuffer;
                        doubleBuffer = 0;
                        double.TryParse(dvo.fdInitialDisclosableValue ?? "", out doubleBuffer);
                        this.InitialDisclosableDamage = doubleBuffer;
                        this.RepairsCompleted = dvo.fdRepairsCompletedDate;
                        this.RepairInspectionNotes = dvo.fdRepairInspectionNotes;
                        // InspectedDate, InitialInspectionCompleted and DateOfLoss all take the
                        // same initial inspection completed date from the DVO row.
                        this.InitialInspectionCompleted = dvo.fdInitialInspectionCompletedDate;
                        this.DateOfLoss = dvo.fdInitialInspectionCompletedDate;

                        // When no ramp location row exists, both ramp fields are set to null,
                        // which also clears values from an earlier load on the same object.
                        this.RailRampState = (loc != null) ? loc.fdState : null;
                        this.RailRampLocation = (loc != null) ? loc.fdLocationName : null;

                        if (dvo.fdRepairingDealer != null)
                        {
                            // SingleOrDefault returns null when no location row exists, and
                            // RepairingDealer is then left unset.
                            var dealerLoc = entities.dbo_spGetLocationByID(dvo.fdRepairingDealer).SingleOrDefault();
                            if (dealerLoc != null) this.RepairingDealer = dealerLoc.fdLocationName;
                        }


                        //Vin Specific Options
                        this.VehicleYear = entities.dbo_spGetYearFromVINYearAndManufacturer(vehicle.fdManufacturerID, vehicle.fdVINYear).FirstOrDefault();
                        // These lookups use FirstOrDefault, so a missing year, manufacturer, model
                        // or colour row sets the field to null instead of throwing, and any extra
                        // rows are ignored.
                        this.VehicleMake = entities.dbo_spGetManufacturerByID(vehicle.fdManufacturerID).Select((mfg) => mfg.fdManufacturerName).FirstOrDefault();
                        this.VehicleModel = entities.dbo_spGetVINModelByID(vehicle.fdVINModelID).Select((vm) => vm.fdVINModelName).FirstOrDefault();
                        this.VehicleColor = entities.remarketing_spGetColorByID(vehicle.fdExteriorColorID).Select((col) => col.fdColor).FirstOrDefault();

                        this.DamageDescriptionApparentCause = dvo.fdApparentCause;
                        this.DamageDescription = dvo.fdDamageDescription;
                        this.InitialInspectionRequested = dvo.fdInitialInspectionRequested;
                        this.PostRepairSignOffPerson = dvo.fdManager;
                    }
                    catch (ArgumentNullException)
                    {
                        // Fields assigned before the null argument stay filled. The three ids are
                        // set to -1 and the method returns without a fault, so -1 in these ids is
                        // the only sign of a partial load.
                        this.VehicleLocationID = -1;
                        this.VehicleID = -1;
                        this.DVOVehicleID = -1;
                    }
                    catch (InvalidOperationException e)
                    {
                        // The message joins the exception's message, its inner message and its
                        // stack trace. VIN is still null if the failure came before it was set, so
                        // the parentheses then show nothing.
                        string innerExceptionMessage = "";
                        if (e.InnerException != null) innerExceptionMessage += e.InnerException.Message;
                        throw new FaultException<ExceptionDetail>(new ExceptionDetail(e), "Invalid Operation While Loading Vin (" + this.VIN + "). " + e.Message + " " + innerExceptionMessage + " " + e.StackTrace);
                    }
                }
            }
            catch(Exception ex)
            {
                // This handler catches every exception from the block above and wraps it again
                // with the same kind of message. That includes errors from creating the entity
                // context and the FaultException raised by the InvalidOperationException handler.
                string innerExceptionMessage = "";
                if (ex.InnerException != null) innerExceptionMessage += ex.InnerException.Message;
                throw new FaultException<ExceptionDetail>(new ExceptionDetail(ex), "Problem Loading Vin (" + this.VIN + "). " + ex.Message + " " + innerExceptionMessage + " " + ex.StackTrace);
            }
        }

    }
}

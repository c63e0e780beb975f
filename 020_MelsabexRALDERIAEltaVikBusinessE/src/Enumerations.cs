/*
 * Groups the integer-backed enums used by the business entities inside the Enumerations class, so
 * each one is referenced as Enumerations.EventType and so on. Each member has a fixed integer
 * value, so any code that casts to or from int depends on these numbers staying as they are.
 */
namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    public class Enumerations
    {
        /// <summary>
        /// Only NONE and Plant are set explicitly, and the rest count up from Plant: Yard = 2,
        /// Dealer = 3, Unknown = 4, RepairFacility = 5, RailHead = 6, TrainingLocation = 7 and
        /// BodyVendor = 8. Inserting a member before BodyVendor shifts every later value.
        /// </summary>
        public enum LocationType { NONE = 0, Plant = 1, Yard, Dealer, Unknown, RepairFacility, RailHead, TrainingLocation, BodyVendor }

        /// <summary>
        /// Values are explicit and not contiguous: no member is 2 to 7, 9, 11 or 13. Casting an
        /// arbitrary int therefore yields an unnamed value rather than an error, and Enum.IsDefined
        /// is needed to check membership.
        /// </summary>
        public enum EventType
        {
            ArrivedInYard = 1,
            OutGate = 8,
            PutHoldOnVehicle = 10,
            ReleaseHoldFromVehicle = 12,
            YardTransferIn = 14,
            YardTransferOut = 15,
            BillableMove = 16,
            NonBillableMove = 17,
            BillableInspection = 23,
            NonBillableInspection = 24,
            AssignProductionStatus = 27,
            InspectVehicle = 28,
            DeleteVehicle = 29,
            InsertVehicle = 30,
            UpdateVehicle = 31,
            PutHoldOnYard = 32,
            ReleaseHoldFromYard = 33,
            AssignMelsabexStatus = 34,
            Papering = 35,
            ForcedLoadChange = 36,
            InventoryCheck = 37,
            PutVINonLoad = 38,
            RemoveVINfromLoad = 39,
            InventoryReconciliation = 40,
            NonBillablePapering = 41,
            YardTransfer = 42,
            ArrivalInspection = 43,
            OutgateInspection = 44,
            YardInspection = 45,
            ZoneBayStatusCorrection = 46,
            Insurance = 47,
            VehicleBuildComplete = 48,
            VehicleAllocationChange = 49,
            VehicleReleasetoCarrier = 50,
            VehiclePriorityChange = 51,
            PutVehicleInProcess = 55,
            RemoveVehicleInProcess = 56,
            DeallocateCarrier = 57,
            DriveAway = 58,
            NonbillableDriveAway = 59,
            LoadVehicleETA = 60,
            DealerUpdate = 61,
            DVOOriginated = 62,
            DVODamageFoundBeforeUnloading = 63,
            DVOAdjustingAgencyContacted = 64,
            RFIDTagAssignment = 65,
            RFIDTagUpdate = 66,
            RFIDInstalledTag = 67,
            ITRNotificationSent = 68,
            ITRStatusChange = 69,
            DVOClosed = 70,
            ITRCategoryChange = 71,
            PlantRelease = 72,
            TALLERIX21Created = 73,
            TALLERIX21SignOFF = 74,
            TALLERIX21EDISent = 75,
            TALLERIX21MelsabexSignOff = 76,
            TALLERIX21MelsabexReject = 77,
            AddPendingLoadAssignment = 78,
            DeletePendingLoadAssignment = 79,
        }

        public enum UndoType
        {
            UndoOutGate = 1,
            UndoInGate = 2,
            UndoNonBillableMove = 3,
            UndoBillableMove = 4,
            UndoPapering = 5,
            UndoYardTransferIn = 6,
            UndoYardTransferOut = 7,
            UndoZoneBayStatusCorrection = 8,
            UndoRemoveVINFromLoad = 9,
            UndoPutVINOnLoad = 10,
            UndoArrivalInspection = 11,
            UndoOutgateInspection = 12,
            UndoYardInspection = 13,
        }

        public enum UserOptions
        {
            CurrentLocation = 18,
            CurrentManufacturer = 19,
            CurrentCustomer = 20
        }
        /// <summary>
        /// Both values are negative, so they are distinct from zero and from every positive number.
        /// </summary>
        public enum ErrorCodeType
        {
            VINInvalid = -1,
            VINModelInvalid = -2
        }
    }
}

/*
 * Load vehicle for manually built legacy loads. It uses the base for construction and for
 * departure and arrival checks, and adds its own rules for joining a load and its own arrival
 * step. validateAdditionToLoad checks, in order: the record is unsaved; a non-SINGLE vehicle has
 * an origin or a destination; the record is not closed; and, unless holds are ignored, the vehicle
 * has no open holds. It then sets AddToLoadValidated without calling the base. Arrive runs in one
 * transaction scope. It first closes an earlier open leg of the same vehicle heading elsewhere,
 * then performs the base arrival.
 */
using System;
using System.Linq;
using System.Data.SqlClient;
using Melsabex.RALDERIA.EltaVik.DA;
using Melsabex.RALDERIA.BO;
using Melsabex.RALDERIA.DA;


namespace Melsabex.RALDERIA.EltaVik.BO
{
    public class LegacyManualLoadVehicle : LoadVehicle
    {
        #region Constructors
        public LegacyManualLoadVehicle(LoadVehicleType enumLoadVehicleType)
            : base(enumLoadVehicleType)
        {
            
        }
        public LegacyManualLoadVehicle(int intLoadVehicleID, LoadVehicleType enumLoadVehicleType)
            : base(intLoadVehicleID, enumLoadVehicleType)
        {
        }
        public LegacyManualLoadVehicle(Melsabex.RALDERIA.EltaVik.BusinessEntity.LoadVehicle objLVBE, LoadVehicleType enumLoadVehicleType)
            : base(objLVBE, enumLoadVehicleType)
        {
        }
        #endregion

        #region Public Functions
        /// <summary>
        /// Each failed check throws LoadVehicleAdditionValidationException carrying the VIN, and
        /// AddToLoadValidated is left as it was. The closed check fails when EndDate is set, or
        /// when both arrival and departure dates are set. For example, a departure date with an
        /// arrival date still at MinValue passes.
        /// </summary>
        public override void validateAdditionToLoad(int intLoadID)
        {
            //load Vehicle Cannot be previously saved
            if (this.Properties.LoadVehicleID != 0)
                throw new LoadVehicleAdditionValidationException(this.innerVehicle.Properties.VIN, 0, "Cannot add vehicle: " + this.innerVehicle.Properties.VIN + " to load , LoadID: " + intLoadID + " Can only add new load vehicle objects to a load");

            //make sure a single dest or origin
            if (this.Type != LoadVehicleType.SINGLE)
                if (this.Properties.OriginLocationID == 0 && this.Properties.DestinationLocationID == 0)
                    throw new LoadVehicleAdditionValidationException(this.innerVehicle.Properties.VIN, 0, "Cannot add vehicle: " + this.innerVehicle.Properties.VIN + " to load without an origin or destination");

            //load cannot be closed previously
            if (!this.Properties.EndDate.Equals(DateTime.MinValue) || (!this.Properties.ActualArrivalDate.Equals(DateTime.MinValue) && !this.Properties.ActualDepartureDate.Equals(DateTime.MinValue)))
                throw new LoadVehicleAdditionValidationException(this.innerVehicle.Properties.VIN, 0, "Cannot add vehicle: " + this.innerVehicle.Properties.VIN + " to load, LoadID: " + intLoadID + " This load Vehicle Record is already closed: " + this.Properties.LoadVehicleID);


            // The hold lookup is skipped entirely when IgnoreHolds is true.
            if (!this.Properties.IgnoreHolds)
            {                
                // The reader is disposed by the using block, including when the hold exception is
                // thrown from inside it.
                using (SqlDataReader dataReader = (SqlDataReader)VehicleHoldDetails.GetVehicleHolds(innerVehicle.Properties.VehicleID, innerVehicle.Properties.ManufacturerID, ResultSetType.OpenHolds))
                {
                    // Any row in the open-holds result blocks the addition, whatever the hold
                    // details are.
                    if (dataReader.HasRows)
                        throw new LoadVehicleAdditionValidationException(innerVehicle.Properties.VIN, 0, $"{innerVehicle.Properties.VIN}, VID: {innerVehicle.Properties.VehicleID.ToString()} is currently on Hold.");
                }

            }

            //if all this validation went well, then the properties should be set to true
            Properties.AddToLoadValidated = true;
            //WE ARE NOT CALLING BASE because if the load vehicle is not in the DB it will cause an issue

        }
        /// <summary>
        /// Replaces the vehicle's property object with the one given, so the caller and this
        /// vehicle share that object afterwards.
        /// </summary>
        public override void setBaseProperties(Melsabex.RALDERIA.EltaVik.BusinessEntity.LoadVehicle objLVBase)
        {
            base.Properties = objLVBase;
            this.Properties.createFromBase(objLVBase);
        }
        /// <summary>
        /// Both validation overrides pass straight to the base checks with the same arguments.
        /// </summary>
        public override void validateDeparture(System.DateTime dtActualDeparture, EventLogItem objEventLogItem)
        {
            base.validateDeparture(dtActualDeparture, objEventLogItem);
        }
        public override void validateArrival(System.DateTime dtActualArrival, EventLogItem objEventLogItem)
        {
            base.validateArrival(dtActualArrival, objEventLogItem);
        }

        /// <summary>
        /// The close step and the base arrival share one TxScope, so the earlier leg is closed only
        /// in a scope that also completes the arrival.
        /// </summary>
        public override void Arrive(System.DateTime dtmActualArrival, EventLogItem objEventLogItem)
        {
            using (Melsabex.Transactions.TxScope tx = new Melsabex.Transactions.TxScope())
            {
                var testTime = dtmActualArrival.AddMinutes(-1);
                var vlTest = new Melsabex.RALDERIA.BO.LoadVehicleCollection();
                // Collects this vehicle's load-vehicle records that have departed but not arrived
                // and whose destination differs from this record's, that is, a leg still open
                // toward another place.
                var vlv = findByVehicleID(this.innerVehicle.Properties.VehicleID).Cast<LoadVehicle>().Where(lvopen => lvopen.Properties.ActualDepartureDate != DateTime.MinValue && lvopen.Properties.ActualArrivalDate == DateTime.MinValue && lvopen.Properties.DestinationLocationID != this.Properties.DestinationLocationID).ToList();

                // Only when exactly one such leg exists is it closed. With none or several, the
                // vehicle just arrives through the base call.
                if (vlv.Count == 1)
                {
                    // Logs arrival at the final destination, then a CancelLoad event; the
                    // CancelLoad history ID is used to close the open leg.
                    Melsabex.RALDERIA.BO.Vehicle.LogEvent(EnumEvent.ArriveAtCompoundFinalDestination, innerVehicle.Properties.VehicleID, objEventLogItem.m_intUserID, Properties.Shift, Properties.WorkDate.ToString(), Properties.Operator, Properties.Driver, objEventLogItem.Comments, 0, objEventLogItem.m_intEventSourceID, objEventLogItem.m_intEventSourceRecordID, Properties.EventDate.ToString());
                    // Unlike the first event call, this one sends Operator and Driver as empty
                    // strings when they are null.
                    int intHistoryID = (int)Melsabex.RALDERIA.BO.Vehicle.LogEvent(EnumEvent.CancelLoad, this.innerVehicle.Properties.VehicleID, objEventLogItem.m_intUserID, Properties.Shift, Properties.WorkDate.ToString(), Properties.Operator == null ? "" : Properties.Operator, Properties.Driver == null ? "" : Properties.Driver, objEventLogItem.Comments, 0, objEventLogItem.m_intEventSourceID, objEventLogItem.m_intEventSourceRecordID, Properties.EventDate.ToString());
                    // Closes the other leg's record using this vehicle's EventDate in general
                    // ("G") date format.
                    new Melsabex.RALDERIA.EltaVik.DA.LoadVehicle().CloseVehicleOnLoad(vlv[0].Properties, intHistoryID, Properties.EventDate.ToString("G"));
                }



                // If base.Arrive throws, tx.Complete is never reached and the scope is disposed
                // uncompleted, together with the close step above.
                base.Arrive(dtmActualArrival, objEventLogItem);

                tx.Complete();
            }
     
        }
        #endregion
    }
}

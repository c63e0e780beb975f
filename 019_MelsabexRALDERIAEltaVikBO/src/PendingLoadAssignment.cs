/*
 * Business object for a vehicle's pending load assignment, loaded either by vehicle and carrier or
 * by vehicle event ID. Save and Delete each run inside a transaction scope that is completed only
 * after all of their steps return, so the event log entry and the record change are grouped
 * together. A new assignment first logs a pending-load vehicle event, then makes sure a
 * vehicle-carrier link exists, then inserts the record carrying the event ID. An existing
 * assignment is only updated.
 */
using System;
using System.Data.SqlClient;
using System.Transactions;

using Melsabex.RALDERIA.EltaVik.BusinessEntity;
using Melsabex.RALDERIA.EltaVik.DA;
using Melsabex.RALDERIA.DA;
using Melsabex.RALDERIA.BO;
using Melsabex.Transactions;

namespace Melsabex.RALDERIA.EltaVik.BO
{
    public class PendingLoadAssignment
    {
        private Melsabex.RALDERIA.EltaVik.BusinessEntity.PendingLoadAssignment m_objProperties;
        private int intVehicleEventID;

        public Melsabex.RALDERIA.EltaVik.BusinessEntity.PendingLoadAssignment Properties
        {
            get { return m_objProperties; }
            set { m_objProperties = value; }
        }

        public PendingLoadAssignment()
        {
            m_objProperties = new Melsabex.RALDERIA.EltaVik.BusinessEntity.PendingLoadAssignment();
        }

        public PendingLoadAssignment(int intVehicleID, int intCarrierID) : this()
        {
            Melsabex.RALDERIA.EltaVik.DA.PendingLoadAssignment objDA = new DA.PendingLoadAssignment();
            objDA.getObjectInfo(intVehicleID,intCarrierID,m_objProperties);
        }

        public PendingLoadAssignment(int intVehicleEventID)
            : this()
        {
            this.intVehicleEventID = intVehicleEventID;
            Melsabex.RALDERIA.EltaVik.DA.PendingLoadAssignment objDA = new DA.PendingLoadAssignment();
            objDA.getObjectInfo(intVehicleEventID, m_objProperties);
        }
        #region Methods

        public void Save(int intEventSourceID, int intEventSourceRecordID)
        {
            // TransactionScopeOption.Required joins an ambient transaction when one exists rather
            // than starting a separate one.
            using (TxScope scope = new TxScope(TransactionScopeOption.Required))
            {
                Melsabex.RALDERIA.EltaVik.DA.PendingLoadAssignment objDA = new DA.PendingLoadAssignment();
                if (this.Properties.PendingLoadAssignmentID == 0)
                {
                    // The event is logged before the insert because its returned ID is stored on
                    // the record below.
                    int intLogEventID = (int)Melsabex.RALDERIA.BO.Vehicle.LogEvent(EnumEvent.VehiclePendingLoad, this.Properties.VehicleID, 0, 1,
                            DateTime.Now.ToString(), "", "", "", this.Properties.OriginLocationID,
                            intEventSourceID, intEventSourceRecordID, DateTime.Now.ToString());

                    // A VehicleCarrierID of 0 means no link is known yet. An existing link for
                    // this vehicle and carrier is looked up first, and only if none is found is a
                    // carrier allocation created and the lookup repeated.
                    if(Properties.VehicleCarrierID == 0)
                    {
                        int intvehcarrierid = Melsabex.RALDERIA.DA.VehicleCarrier.FetchVehicleCarrierIDByVehicleIDCarrierID(Properties.VehicleID, Properties.CarrierID);
                        if(intvehcarrierid != 0)
                        {
                        
                            Properties.VehicleCarrierID = intvehcarrierid;
                        }
                        else
                        {
                            Allocation objA = new Allocation();
                            objA.UpdateCarrierAllocation(Properties.VehicleID, Properties.CarrierID, System.DateTime.Now, 0, 1);
                            // If this second lookup also returns 0, VehicleCarrierID stays 0 and
                            // the insert goes ahead with that value.
                            Properties.VehicleCarrierID = Melsabex.RALDERIA.DA.VehicleCarrier.FetchVehicleCarrierIDByVehicleIDCarrierID(Properties.VehicleID, Properties.CarrierID);
                        }
                    }                    

                    this.Properties.VehicleEventID = intLogEventID;
                    // Insert's returned ID is written back, so a later Save on this object takes
                    // the update branch.
                    this.Properties.PendingLoadAssignmentID = objDA.Insert(this.Properties);
                }
                else
                {
                    // Updates log no vehicle event, unlike inserts.
                    objDA.Update(this.Properties);
                }
                // Reached only when every step above returned normally; an exception skips it and
                // the scope is disposed without being completed.
                scope.Complete();
            }
        }

        public void Delete(int intEventSourceID, int intEventSourceRecordID, int intVehicleID)
        {
            using (TxScope scope = new TxScope(TransactionScopeOption.Required))
            {
                // The vehicle ID here comes from the parameter, not from Properties, and the
                // location argument is 0. The event is logged before the delete, within the same
                // scope.
                Melsabex.RALDERIA.BO.Vehicle.LogEvent(EnumEvent.DeletePendingLoadAssignment, intVehicleID, 0, 1,
                              DateTime.Now.ToString(), "", "", "", 0,
                              intEventSourceID, intEventSourceRecordID, DateTime.Now.ToString());

                Melsabex.RALDERIA.EltaVik.DA.PendingLoadAssignment objDA = new Melsabex.RALDERIA.EltaVik.DA.PendingLoadAssignment();
                objDA.DeletePendingRecord(this.Properties);
                scope.Complete();
            }
        }
        #endregion
    }
}

/*
 * Represents one damage report for a vehicle and inspection. The constructor loads it through a
 * master-details stored procedure, and later calls change it through procedures keyed on the
 * loaded ID. Sign-off and rejection each run inside a TxScope with TransactionScopeOption.Required
 * and call Complete only after every step returns, so any exception leaves the scope uncompleted.
 * The four update methods each call one procedure directly, outside any scope, and throw when it
 * returns no log ID. All of these rely on the constructor having found a report, because only then
 * is ID set.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Transactions;
using Melsabex.Common;
using Melsabex.RALDERIA.BO;
using Melsabex.RALDERIA.DA;
using Report21 = Melsabex.RALDERIA.BO.Report21;
using Melsabex.RALDERIA.EltaVik.Entity;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.Transactions;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class TALLERIX21Report
    {
        public int? ID { get; set; }
        public int? InspectionID { get; set; }
        public int? VehicleID { get; set; }
        public int? OffLoadCompanyID { get; set; }
        /// <summary>
        /// The private setter means only the constructor assigns this, from the fetched record's
        /// off-load company.
        /// </summary>
        public string OffLoadCompanyName { get; private set; }
        public string UnloadDate { get; set; }
        public string RailCar { get; set; }
        public DateTime ReportDate { get; set; }
        public string DamageReportLocation { get; set; }
        public string InspectorName { get; set; }
        public string LiabilityStatement { get; set; }
        public string SignOffName { get; set; }
        public DateTime? SignOffDate { get; set; }
        public string TDSIComments { get; set; }
        public string PictureComments { get; set; }
        public string MelsabexSignOffName { get; set; }
        public DateTime? MelsabexSignOffDate { get; set; }
        public string MelsabexComments { get; set; }
        public bool Active { get; set; }

        public List<TALLERIX21ReportComments> Comments { get; set; }
        
        public TALLERIX21Report(int vehicleID, int inspectionID)
        {
            using (RALDERIAEntities entDB = new RALDERIAEntities())
            {
                // If the vehicle and inspection have no report, the object holds only the given
                // vehicle and inspection IDs, and its ID stays unset.
                tallerix_sp21ReportMasterDetailsFetch_Result record = 
                    entDB.tallerix_sp21ReportMasterDetailsFetch(vehicleID, inspectionID).FirstOrDefault();
                if (record == null)
                {
                    this.VehicleID = vehicleID;
                    this.InspectionID = inspectionID;
                    return;
                }
                // Runs only when a report row was found; from here every property except VehicleID
                // and Comments is copied from that row.
                this.Active = record.fdActive;
                this.DamageReportLocation = record.fdDamageReportLocation;
                this.ID = record.fd21ReportID;
                this.InspectionID = record.fdInspectionID;
                this.InspectorName = record.fdInspectorName;
                this.LiabilityStatement = record.fdLiabilityStatement;
                this.OffLoadCompanyID = record.fdLocationOffLoadCompanyID;
                this.OffLoadCompanyName = record.fdLocationOffLoadCompany;
                this.PictureComments = record.fdPIctureComments;
                this.RailCar = record.fdRailCar;
                // ReportDate is not nullable, so a null database date becomes DateTime.MinValue,
                // which readers must treat as no date.
                this.ReportDate = record.fdReportDate ?? DateTime.MinValue;
                this.SignOffDate = record.fdSignOffDate;
                this.SignOffName = record.fdSignOffName;
                this.TDSIComments = record.fdTDSIComments;
                this.UnloadDate = record.UnloadDate;
                this.MelsabexComments = record.fdMelsabexComments;
                this.MelsabexSignOffDate = record.fdMelsabexSignOffDate;
                this.MelsabexSignOffName = record.fdMelsabexSignOffName;
                this.VehicleID = vehicleID;
            }
        }
        /// <summary>
        /// Stops objects built for a vehicle and inspection with no report, where ID is still null,
        /// and also an ID of 0.
        /// </summary>
        public void MelsabexSignOff(string signOffName, string comments, int userID)
        {
            if (ID == null || ID == 0)
            {
                throw new Exception("ID must be set on TALLERIX21 Report before signoff");
            }
            using (TxScope txScope = new TxScope(TransactionScopeOption.Required))
            {
                // These Report21 calls run in this order before the sign-off procedure. The
                // pending notification receives the VIN loaded through BO.Vehicle, the location ID
                // resolved from OffLoadCompanyID, and the report's inspector and date.
                Report21.Send21EDI(InspectionID.To<int>(), VehicleID.To<int>());
                int locationID = Report21.GetLocationIDforLocationOffloadCompanyID(OffLoadCompanyID.To<int>());
                BO.Vehicle vehicle = new BO.Vehicle(VehicleID.To<int>());
                string vinNumber = vehicle.Properties.VIN;
                Report21.SendPendingReport21Notification(VehicleID.To<int>(), vinNumber, InspectionID.To<int>(),
                    ID.To<int>(), locationID, InspectorName, ReportDate, userID, 1);

                
                using (RALDERIAEntities entDB = new RALDERIAEntities())
                {
                    // The procedure's first value is read as the number of rows updated. A null or
                    // missing value becomes 0 and throws here, before Complete is reached.
                    int records = entDB.tallerix_sp21ReportMasterMelsabexSignOff_EF(ID, signOffName, comments).FirstOrDefault() ?? 0;
                    if (records == 0)
                    {
                        throw new Exception("No records were updated during signoff.");
                    }
                }

                // Reached only when every call above returned without throwing.
                txScope.Complete();
            }
        }

        /// <summary>
        /// Resolves the location from OffLoadCompanyID and records a TALLERIX21ReportRejected
        /// vehicle event with the user, the current time, the comments and that location. It then
        /// runs the reject procedure, all inside one scope.
        /// </summary>
        public void MelsabexReject(string signOffName, string comments, int userID)
        {
            using (TxScope txScope = new TxScope(TransactionScopeOption.Required))
            {

                int locationID = Report21.GetLocationIDforLocationOffloadCompanyID(OffLoadCompanyID.To<int>());
                BO.Vehicle vehicle = new BO.Vehicle(VehicleID.To<int>());

                // The event insert runs before the reject procedure on the same context, and both
                // run inside the scope opened above.
                using (RALDERIAEntities entDB = new RALDERIAEntities())
                {
                    // Save the event
                    decimal? vehicleEventID = entDB.spVehicleEventInsert_EF(this.VehicleID,
                        EnumEvent.TALLERIX21ReportRejected.To<int>(), userID, null, DateTime.Now,
                        String.Empty, String.Empty, 0, DateTime.Now, 1, comments,
                        locationID, null, String.Empty, String.Empty).FirstOrDefault();

                    // Same rule as sign-off: a null or missing count becomes 0 and throws, leaving
                    // the scope uncompleted.
                    int records = entDB.tallerix_sp21ReportMasterMelsabexReject_EF(ID, signOffName, comments).FirstOrDefault() ?? 0;
                    if (records == 0)
                    {
                        throw new Exception("No records were updated during Melsabex Reject.");
                    }
                }
                txScope.Complete();
            }
        }
        /// <summary>
        /// Sends the new statement for this.ID without a transaction scope and leaves the
        /// LiabilityStatement property on this object unchanged. A missing result row or an fdLogID
        /// of 0 counts as nothing updated and throws.
        /// </summary>
        public void UpdateLiabilityStatement(string liabilityStatementNew, int userID)
        {
            using (RALDERIAEntities entDB = new RALDERIAEntities())
            {

                tallerix_sp21ReportMasterUpdateLiabilityStatementByID_Result record = 
                    entDB.tallerix_sp21ReportMasterUpdateLiabilityStatementByID(this.ID, liabilityStatementNew, userID).FirstOrDefault();
                if (record == null || record.fdLogID == 0)
                {
                    throw new Exception("no records were updated for ReportID: " + this.ID);
                }
            }
        }
        /// <summary>
        /// Writes the in-yard comments for this.ID and checks fdLogID the same way as
        /// UpdateLiabilityStatement.
        /// </summary>
        public void UpdateYardComments(string comments, int userID)
        {
          using (RALDERIAEntities entDB = new RALDERIAEntities())
            {

                tallerix_sp21ReportMasterUpdateInYardCommentsByID_Result record =
                    entDB.tallerix_sp21ReportMasterUpdateInYardCommentsByID(this.ID, comments, userID).FirstOrDefault();
                if (record == null || record.fdLogID == 0)
                {
                    throw new Exception("no records were updated for ReportID: " + this.ID);
                }
            }
        }
        /// <summary>
        /// Writes through the on-board comments procedure for this.ID; a missing row or a zero
        /// fdLogID throws.
        /// </summary>
        public void UpdateRailComments(string comments, int userID)
        {
           using (RALDERIAEntities entDB = new RALDERIAEntities())
            {

                tallerix_sp21ReportMasterUpdateOnBoardCommentsByID_Result record =
                    entDB.tallerix_sp21ReportMasterUpdateOnBoardCommentsByID(this.ID, comments, userID).FirstOrDefault();
                if (record == null || record.fdLogID == 0)
                {
                    throw new Exception("no records were updated for ReportID: " + this.ID);
                }
            }
        }
        /// <summary>
        /// Writes picture comments for this.ID without updating PictureComments on this object; a
        /// missing row or a zero fdLogID throws.
        /// </summary>
        public void UpdatePictureComments(string comments, int userID)
        {
                       using (RALDERIAEntities entDB = new RALDERIAEntities())
            {

                tallerix_sp21ReportMasterUpdatePictureCommentsByID_Result record =
                    entDB.tallerix_sp21ReportMasterUpdatePictureCommentsByID(this.ID, comments, userID).FirstOrDefault();
                if (record == null || record.fdLogID == 0)
                {
                    throw new Exception("no records were updated for ReportID: " + this.ID);
                }
            }
        }
    }
}

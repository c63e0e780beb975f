/*
 * Tests RALDERIA EltaVik data-access classes with no database. A DataTable reader feeds Vessel's
 * row mapping, PendingLoadAssignment's insert check fails before any connection, and reused DA
 * instances are each called twice, expecting a SqlException both times.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using Melsabex.Transactions;
using Xunit;
using BE = Melsabex.RALDERIA.EltaVik.BusinessEntity;
using DA = Melsabex.RALDERIA.EltaVik.DA;

namespace Backend.Tests
{
    public class P004_EltaVikDATests
    {
        [Fact]
        public void VesselMapsItsColumnsAndNullsToDefaults()
        {
            var tbl = new DataTable();
            foreach (var c in new[] { "fdVesselID", "fdName", "fdCode", "fdEventSourceID", "fdEventSourceRecordID", "fdComment", "fdActive", "fdCarrierID", "fdCarrierName" })
                tbl.Columns.Add(c, typeof(object));
            // EventSourceID, Comment, CarrierID and CarrierName are DBNull here, and the asserts
            // below expect 0 or null for them.
            tbl.Rows.Add(7, "Aurora", "AUR", DBNull.Value, 12, DBNull.Value, true, DBNull.Value, DBNull.Value);

            var objBE = new BE.Vessel();
            using (IDataReader dr = tbl.CreateDataReader())
            {
                // Read moves to the only row; setPropertiesBasic reads the current row and does
                // not advance it.
                Assert.True(dr.Read());
                DA.Vessel.setPropertiesBasic(dr, objBE);
            }

            Assert.Equal(7, objBE.VesselID);
            Assert.Equal("AUR", objBE.Code);
            Assert.Equal(0, objBE.EventSourceID);
            Assert.Equal(12, objBE.EventSourceRecordID);
            Assert.Null(objBE.Comment);
            Assert.True(objBE.Active);
            Assert.Equal(0, objBE.CarrierID);
        }

        [Fact]
        public void PendingLoadAssignmentInsertNeedsVehicleCarrierBeforeTheDatabase()
        {
            // Only VehicleID is set, so the missing VehicleCarrierID is refused; Assert.Throws
            // needs exactly Exception, not a subclass.
            var ex = Assert.Throws<Exception>(() => new DA.PendingLoadAssignment().Insert(new BE.PendingLoadAssignment { VehicleID = 5 }));
            Assert.Contains("VehicleCarrierID is required", ex.Message);
        }

        // A second call on the same instance must reach the (unreachable) server again instead of
        // failing on parameters left by the first call.
        [Fact]
        public void ReusedInstancesSendTheirCallsAgain()
        {
            var colorCode = new DA.ManufacturerColorCode();
            var region = new DA.Region();
            var shipperOverride = new DA.CdMExportShipperDocumentOverride();
            var calls = new Action[]
            {
                () => colorCode.Select(3, new BE.ManufacturerColorCode()),
                () => colorCode.Select(new BE.ManufacturerColorCode(), 1, "K", "RED", "Red", 48),
                () => colorCode.Insert(new BE.ManufacturerColorCode(), 48),
                () => region.getObjectProperties(4, new BE.Region()),
                () => shipperOverride.Insert(new BE.CdMExportShipperDocumentOverride { VehicleID = 5 }),
            };
            using (new CnScope())
            {
                foreach (Action call in calls)
                {
                    // A first call that left parameters behind would make the second call fail
                    // with some other exception, which ThrowsAny<SqlException> would not accept.
                    Assert.ThrowsAny<SqlException>(call);
                    Assert.ThrowsAny<SqlException>(call);
                }
            }
        }
    }
}

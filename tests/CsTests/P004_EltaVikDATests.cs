using System;
using System.Data;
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
            tbl.Rows.Add(7, "Aurora", "AUR", DBNull.Value, 12, DBNull.Value, true, DBNull.Value, DBNull.Value);

            var objBE = new BE.Vessel();
            using (IDataReader dr = tbl.CreateDataReader())
            {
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
            var ex = Assert.Throws<Exception>(() => new DA.PendingLoadAssignment().Insert(new BE.PendingLoadAssignment { VehicleID = 5 }));
            Assert.Contains("VehicleCarrierID is required", ex.Message);
        }
    }
}

/*
 * Holds one vehicle inventory record, loaded through a stored procedure either by vehicle ID or by
 * URN. The parameterless constructor leaves every property at its default.
 */
using System.Linq;
using Melsabex.RALDERIA.EltaVik.Common;
using TransactionScope = Melsabex.Transactions.TxScope;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.RALDERIA.EltaVik.Entity;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class TdMVehicleInventory
    {
        #region Accessors

        public int VehicleInventoryID { get; set; }
        public int VehicleID { get; set; }
        public string UnitID { get; set; }
        public string URN { get; set; }
        public string SON { get; set; }
        public decimal? Pricing { get; set; }

        #endregion

        public TdMVehicleInventory()
        {
        }

        /// <summary>
        /// Copies the first matching row into the properties. If the procedure returns nothing, the
        /// object keeps its defaults: both IDs are 0, and the strings and Pricing are null.
        /// </summary>
        public TdMVehicleInventory(int vehicleID)
        {
            using (var ralderiaEntities = new RALDERIAEntities())
            {
                var vehRow = ralderiaEntities.tdm_spVehicleInventorySelectByVehicleID(vehicleID).FirstOrDefault();
                if (vehRow != null)
                {
                    this.VehicleInventoryID = vehRow.fdVehicleInventoryID;
                    this.VehicleID = vehRow.fdVehicleID;
                    this.UnitID = vehRow.fdUnitID;
                    this.URN = vehRow.fdURN;
                    this.SON = vehRow.fdSON;
                    this.Pricing = vehRow.fdPricing;
                }
            }
        }

        /// <summary>
        /// Looks the record up by URN instead of vehicle ID and otherwise works the same way. With
        /// several matches only the first row is used, and with none the defaults remain.
        /// </summary>
        public TdMVehicleInventory(string urn)
        {
            using (var ralderiaEntities = new RALDERIAEntities())
            {
                var vehRow = ralderiaEntities.tdm_spVehicleInventorySelectByURN(urn).FirstOrDefault();
                if (vehRow != null)
                {
                    this.VehicleInventoryID = vehRow.fdVehicleInventoryID;
                    this.VehicleID = vehRow.fdVehicleID;
                    this.UnitID = vehRow.fdUnitID;
                    this.URN = vehRow.fdURN;
                    this.SON = vehRow.fdSON;
                    this.Pricing = vehRow.fdPricing;
                }
            }
        }
    }
}

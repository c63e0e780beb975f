/*
 * Updates one yard plan vehicle, matched by VIN and plan ID, with its deck, wagon, park order and
 * dimension values through a single stored procedure call, and treats a zero row count as failure.
 */
using System;
using System.Linq;

using Melsabex.Library;
using Melsabex.Common;

using Melsabex.RALDERIA.EltaVik.Entity;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class ASNYardPlanVehicle
    {
        #region constructor

        public ASNYardPlanVehicle()
        {
        }

        #endregion

        #region methods
        public static void UpdateByVIN(string vin, int planID, string prefDeck, int deckht, int wagonNumber, string deckLetter, int deckHt2, int parkOrderOrig, string parkOrderBayOrig, int parkOrderDest, string parkOrderBayDest, int length, int width, int height)
        {
            using (var dm = new RALDERIAEntities())
            {
                int? numRows = dm.dorvilor_spWagonYardBayPlanVehicleUpdateByVIN(vin, planID, prefDeck, deckht, wagonNumber, deckLetter, deckHt2, parkOrderOrig, parkOrderBayOrig,parkOrderDest,parkOrderBayDest,length,width,height).FirstOrDefault();
                // Only an explicit 0 throws. A null count, when no row is returned, does not equal
                // 0, so the method returns normally.
                if(numRows == 0)
                {
                    throw new Exception("0 rows updated");
                }
            }
        }
        #endregion
    }
}

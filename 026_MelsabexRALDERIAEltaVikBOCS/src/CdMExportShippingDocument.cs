/*
 * Wraps stored procedures that read and write export shipping documents (shippers) for a load,
 * override records for a vehicle, and pedimento, price and route lookups for a vehicle. Every
 * method is static and opens its own entity context. Each runs one procedure, copies the result
 * out with ToList or FirstOrDefault, and disposes the context before returning, so calls share no
 * state. DeleteShippersByLoadID is the one method that uses two databases, and it runs its two
 * deletes inside one transaction scope.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Transactions;

using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.RALDERIA.EltaVik.Entity;
using Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel;
using Melsabex.Transactions;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class CdMExportShippingDocument
    {
        /// <summary>
        /// The rows are copied into a list while the context is open, so callers get data that no
        /// longer depends on the disposed context.
        /// </summary>
        public static List<cdm_spExportShippingDocumentsSelectByLoadID_Result> SelectShippersByLoadID(int loadID)
        {
            using (RALDERIAEntities entities = new RALDERIAEntities())
            {
                return entities.cdm_spExportShippingDocumentsSelectByLoadID(loadID).ToList();
            }
        }

        public static List<cdm_spExportShippingDocumentsSelectByShipperNumber_Result> SelectShippersByShipperNumber(String shipperNumber)
        {
            using (RALDERIAEntities entities = new RALDERIAEntities())
            {
                return entities.cdm_spExportShippingDocumentsSelectByShipperNumber(shipperNumber).ToList();
            }
        }

        /// <summary>
        /// The grouped and ungrouped insert variants take the same arguments. The ediOnHold flag
        /// goes straight to the procedure, and the procedure's first returned value, cast to int,
        /// is the result.
        /// </summary>
        public static int InsertDefaultGroupedByLoadID(int loadID, bool ediOnHold)
        {
            using (RALDERIAEntities entities = new RALDERIAEntities())
            {
                return (int)entities.cdm_spExportShippingDocumentInsertDefaultByLoadID(loadID, ediOnHold).FirstOrDefault();
            }
        }

        public static int InsertDefaultUngroupedByLoadID(int loadID, bool ediOnHold)
        {
            using (RALDERIAEntities entities = new RALDERIAEntities())
            {
                return (int)entities.cdm_spExportShippingDocumentInsertDefaultUngroupedByLoadID(loadID, ediOnHold).FirstOrDefault();
            }
        }

        /// <summary>
        /// Works on shippers that already exist for the load rather than inserting defaults, and
        /// passes the same on-hold flag through.
        /// </summary>
        public static int GroupExistingShippersByLoadID(int loadID, bool ediOnhold)
        {
            using (RALDERIAEntities entities = new RALDERIAEntities())
            {
                return (int)entities.cdm_spExportShippingDocumentUpdateGroupByLoadID(loadID, ediOnhold).FirstOrDefault();
            }
        }

        public static int UngroupExistingShippersByLoadID(int loadID, bool ediOnHold)
        {
            using (RALDERIAEntities entities = new RALDERIAEntities())
            {
                return (int)entities.cdm_spExportShippingDocumentUpdateUngroupByLoadID(loadID, ediOnHold).FirstOrDefault();
            }
        }

        /// <summary>
        /// Returns the procedure's first value cast to int.
        /// </summary>
        public static int SendEDIByLoadID(int loadID)
        {
            using (RALDERIAEntities entities = new RALDERIAEntities())
            {
                return (int)entities.cdm_spExportShippingDocumentsSendEDIByLoadID(loadID).FirstOrDefault();
            }
        }

        /// <summary>
        /// Arguments are passed in the procedure's order, not this method's. Dealer and
        /// haulawayNumber come first, pedimentoType comes before pedimentoNumber, and userID comes
        /// ahead of the five stickers. Keep this mapping when adding or reordering parameters.
        /// </summary>
        public static int UpdateOverwriteByID(int exportShippingDocumentOverwriteID, string pedimentoNumber, string pedimentoType, string approvalInit, string transportType, string brokerCode, string destinationCountryCode, string rfc, string dealer, string haulawayNumber, string sticker1, string sticker2, string sticker3, string sticker4, string sticker5, int userID)
        {
            using (RALDERIAEntities entities = new RALDERIAEntities())
            {
                return (int)entities.cdm_spExportShippingDocumentOverwriteUpdateByID(exportShippingDocumentOverwriteID, dealer, haulawayNumber, pedimentoType, pedimentoNumber, transportType, approvalInit, rfc, brokerCode, destinationCountryCode, userID, sticker1, sticker2, sticker3, sticker4, sticker5).FirstOrDefault();
            }
        }

        /// <summary>
        /// Uses the same argument reordering as UpdateOverwriteByID, but is keyed by vehicleID and
        /// creates an override record instead of changing one.
        /// </summary>
        public static int InsertOverwrite(int vehicleID, string pedimentoNumber, string pedimentoType, string approvalInit, string transportType, string brokerCode, string destinationCountryCode, string rfc, string dealer, string haulawayNumber, string sticker1, string sticker2, string sticker3, string sticker4, string sticker5, int userID)
        {
            using (RALDERIAEntities entities = new RALDERIAEntities())
            {
                return (int)entities.cdm_spExportShippingDocumentOverwriteInsert(vehicleID, dealer, haulawayNumber, pedimentoType, pedimentoNumber, transportType, approvalInit, rfc, brokerCode, destinationCountryCode, userID, sticker1, sticker2, sticker3, sticker4, sticker5).FirstOrDefault();
            }
        }

        /// <summary>
        /// Takes the vehicle and the override ID to associate with it, and returns the procedure's
        /// first value cast to int.
        /// </summary>
        public static int UpdateExportShippingDocumentOverwriteID(int vehicleID, int exportShippingDocumentOverwriteID)
        {
            using (RALDERIAEntities entities = new RALDERIAEntities())
            {
                return (int)entities.cdm_spExportShippingDocumentUpdateOverwriteID(vehicleID, exportShippingDocumentOverwriteID).FirstOrDefault();
            }
        }

        public static int SelectMostRecentOverwriteByVehicleID(int vehicleID)
        {
            using (RALDERIAEntities entities = new RALDERIAEntities())
            {
                cdm_spExportShippingDocumentOverwriteSelectMostRecentByVehicleID_Result result = entities.cdm_spExportShippingDocumentOverwriteSelectMostRecentByVehicleID(vehicleID).FirstOrDefault();
                // With no override row for the vehicle, the method returns 0, so callers see 0 as
                // no override; a real ID of 0 would look the same.
                if(result == null)
                {
                    return 0;
                }
                return result.fdExportShippingDocumentOverwriteID;
            }
        }

        /// <summary>
        /// Returns null when the procedure yields no row, as the other single-row lookups below do.
        /// </summary>
        public static spPedimentoSelectByVehicleID_Result SelectPedimentoByVehicleID(int vehicleID, string transportMode)
        {
            using (RALDERIAEntities entities = new RALDERIAEntities())
            {
                return entities.spPedimentoSelectByVehicleID(vehicleID, transportMode).FirstOrDefault();
            }
        }

        public static spVehiclePriceSelectByVehicleID_Result SelectVehiclePriceByVehicleID(int vehicleID)
        {
            using (RALDERIAEntities entities = new RALDERIAEntities())
            {
                return entities.spVehiclePriceSelectByVehicleID(vehicleID).FirstOrDefault();
            }
        }

        public static spRouteDefinitionsFetchByVehicleIDByTransportType_Result SelectRouteDefinitionByVehicleIDByTransportMode(int vehicleID, string transportMode)
        {
            using (RALDERIAEntities entities = new RALDERIAEntities())
            {
                return entities.spRouteDefinitionsFetchByVehicleIDByTransportType(vehicleID, transportMode).FirstOrDefault();
            }
        }

        /// <summary>
        /// Unlike the single-row lookups above, returns every route row for the vehicle and
        /// transport mode.
        /// </summary>
        public static List<cdm_spTalvedexShippingRouteSelect_Result> spTalvedexShippingRouteSelect(int vehicleID, string transportMode)
        {
            using (RALDERIAEntities entities = new RALDERIAEntities())
            {
                return (entities.cdm_spTalvedexShippingRouteSelect(vehicleID, transportMode)).ToList();
            }
        }

        public static void DeleteShippersByLoadID(int loadID)
        {
            // Both deletes share one scope; Complete is reached only if neither call throws.
            using (TxScope scope = new TxScope(TransactionScopeOption.Required))
            {

                using (RALDERIAEntities entities = new RALDERIAEntities())
                {
                    // FirstOrDefault makes the procedure execute; its returned value is discarded.
                    entities.cdm_spExportShippingDocumentDelete(loadID).FirstOrDefault();
                }
                // A second context on the EDI model clears staged shipper rows for the same load
                // ID.
                using (EDIFVSCMSEntities entities = new EDIFVSCMSEntities())
                {
                    entities.export_spTalvedexShipperStageDelete(loadID).FirstOrDefault();
                }
                // Marks the scope complete only after both deletes have returned.
                scope.Complete();
            }
        }
    }
}

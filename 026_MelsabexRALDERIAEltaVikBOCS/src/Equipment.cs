/*
 * Loads one equipment record through stored procedures, either by its own ID or by a customer ID
 * and equipment code, and looks up an equipment ID by name. Each call opens and disposes its own
 * RALDERIAEntities context, and the constructors copy the row's fields into the public properties
 * before that context closes.
 */
using System;
using System.Linq;
using Melsabex.RALDERIA.EltaVik.Entity;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class Equipment
    {
        public int EquipmentID { get; set; }
        public string Name { get; set; }
        public string Description { get; set; }
        public int? TransportationModeID { get; set; }

        public Equipment()
        {

        }

        public Equipment(int equipmentID)
        {
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                // FirstOrDefault executes the procedure while the context is still open and keeps
                // only the first row.
                var equipment = (from e in context.spEquipmentSelectByEquipmentID(equipmentID) select e).FirstOrDefault();
                EquipmentID = equipment.fdEquipmentID;
                Name = equipment.fdName;
                Description = equipment.fdDescription;
                TransportationModeID = equipment.fdTransportationModeID;
            }
        }

        public Equipment(int customerID, string customerEquipmentCode)
        {
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                dbo_spEquipmentSelectByCustomerIDCustomerCode_Result equipment = (from e in context.dbo_spEquipmentSelectByCustomerIDCustomerCode(customerID, customerEquipmentCode) select e).FirstOrDefault();
                // A missing customer and code pair is a hard error, and the message carries both
                // values, for example CustomerID 12 and Equipment Code AB1.
                if (equipment != null)
                {
                    EquipmentID = equipment.fdEquipmentID;
                    Name = equipment.fdName;
                    Description = equipment.fdDescription;
                    TransportationModeID = equipment.fdTransportationModeID;
                }
                else
                {
                    throw new System.Exception(string.Format("Equipment could not be found for CustomerID {0} Equipment Code {1}.", customerID.ToString(), customerEquipmentCode));
                }
            }
        }

        public int FetchEquipmentIDByName(string equipmentName)
        {
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                // When the procedure returns no row, FirstOrDefault yields the default value and
                // Convert.ToInt32 turns it into 0, so a name with no match returns 0.
                int id = Convert.ToInt32((from e in context.spEquipmentFetchIDByName(equipmentName) select e).FirstOrDefault());
                return id;
            }
        }
    }
}

/*
 * Loads one customer option row through Entity Framework function imports, either by its ID or by
 * option code and manufacturer, and writes it back with Save. Save decides by CustomerOptionID. A
 * positive ID updates the existing row. Zero, which is left when a lookup constructor finds no
 * row, inserts a row and stores the new ID, so a second Save updates instead of inserting again.
 */
using System.Linq;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.Transactions;
using System.Transactions;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class CustomerOption
    {
        public int CustomerOptionID { get; set; }
        public int ManufacturerID { get; set; }
        public string OptionCode { get; set; }
        public string Description { get; set; }

        public CustomerOption()
        {
        }

        /// <summary>
        /// When no row matches, every property keeps its default (ID 0, strings null), so the
        /// object looks new to Save.
        /// </summary>
        public CustomerOption(int customerOptionID)
        {
            using (var db = new RALDERIAEntities())
            {
                var result = db.dbo_spCustomerOptionSelectByCustomerOptionID(customerOptionID).FirstOrDefault();

                if (Equals(result, null) == false)
                {
                    CustomerOptionID = result.fdCustomerOptionID;
                    ManufacturerID = result.fdManufacturerID;
                    OptionCode = result.fdOptionCode;
                    Description = result.fdDescription;
                }
            }
        }

        public CustomerOption(string optionCode, int manufacturerID)
        {
            using (var db = new RALDERIAEntities())
            {
                var result = db.dbo_spCustomerOptionSelectByOptionCodeManufacturerID(optionCode, manufacturerID).FirstOrDefault();

                if (Equals(result, null) == false)
                {
                    CustomerOptionID = result.fdCustomerOptionID;
                    ManufacturerID = result.fdManufacturerID;
                    OptionCode = result.fdOptionCode;
                    Description = result.fdDescription;
                }
            }
        }

        public bool Save()
        {
            using (var db = new RALDERIAEntities())
            {
                if (CustomerOptionID > 0)
                {
                    // The update passes only the ID, code and description, so a changed
                    // ManufacturerID is not written for an existing option. The first value
                    // returned is taken as a row count; 0 falls through to false.
                    var optionRowCount = db.dbo_spCustomerOptionUpdate(CustomerOptionID, OptionCode, Description).FirstOrDefault().Value;

                    if (optionRowCount > 0)
                    {
                        return true;
                    }
                }
                else
                {
                    // The insert returns the new ID. Only a positive one is kept; otherwise Save
                    // returns false and CustomerOptionID stays 0.
                    var optionID = db.dbo_spCustomerOptionInsert(ManufacturerID, OptionCode, Description).FirstOrDefault().Value;

                    if (optionID > 0)
                    {
                        CustomerOptionID = optionID;
                        return true;
                    }
                }
                return false;
            }
        }
    }
}

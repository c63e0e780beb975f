/*
 * Reads fleet rows from the RALDERIA database through stored procedures. Each call opens and
 * closes its own entity context or connection, so calls share no state. Three methods use the
 * entity model and copy results with ToList inside the using block. The EDI-code lookup runs a
 * Dapper query and maps columns onto Fleet's fd-prefixed properties by name.
 */
using System;
using System.Collections.Generic;
using System.Linq;

using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.RALDERIA.EltaVik.Entity;
using Melsabex.Data;
using System.Data.SqlClient;
using Dapper;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class Fleet
    {
        #region FEILDS

        /// <summary>
        /// Dapper fills these properties from result columns with matching names, so renaming one
        /// stops that column from mapping.
        /// </summary>
        public int fdFleetID { get; set; }
        public string fdDescription { get; set; }
        public Boolean fdActive { get; set; }
        public Nullable<DateTime> fdDateDisabled { get; set; }
        public int fdCustomerFleetID { get; set; }
        public string fdEDICode { get; set; }
        public string fdCustomerFleetProcessingType { get; set; }

        #endregion


        #region "FETCH STATIC METHODS"


        public static List<spFleetFetchAll_Result> FetchAlll()
        {
            using (RALDERIAEntities db = new RALDERIAEntities())
            {
                return db.spFleetFetchAll().ToList();
            }
        }


        public static List<spFleetGetByCustomerID_Result> FetchAllByCustomerID(int CustomerID)
        {
            using (RALDERIAEntities db = new RALDERIAEntities())
            {
                return db.spFleetGetByCustomerID(CustomerID).ToList();
            }
        }


        public static List<dbo_spFleetGetByCustomerIDAndUserID_Result> FetchAllByCustomerIDAndUserID(int customerID, int userID)
        {
            using (RALDERIAEntities db = new RALDERIAEntities())
            {
                return db.dbo_spFleetGetByCustomerIDAndUserID(customerID, userID).ToList();
            }
        }


        public static IEnumerable<Fleet> FetchAllWithEDICodesByCustomer(int customerID)
        {
            using (var conn = new SqlConnection(ConfigCache.GetConStr("RALDERIA")))
            {
                dynamic parms = new System.Dynamic.ExpandoObject();

                parms.CustomerID = customerID;

                // The cast to object is required because an extension method such as Query cannot
                // be dispatched with a dynamic argument. Dapper's default buffered query reads all
                // rows before the using block disposes the connection.
                return conn.Query<Fleet>("dbo.spFleetGetByCustomerIDWithEDICodes", (object)parms, commandType: System.Data.CommandType.StoredProcedure);
            }
        }

        #endregion
    }
}

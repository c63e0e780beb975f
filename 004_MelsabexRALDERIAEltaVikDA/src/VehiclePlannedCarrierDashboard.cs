/*
 * Runs the vehicle planned-carrier dashboard report against the RALDERIA database and returns the
 * rows as a data reader. Each public static entry point builds its own parameter table from one
 * filter entity, turning the four show flags into 1 or 0, and hands it to a private static helper.
 * That helper checks for @LocationID and then calls its stored procedure. No instance state is
 * shared, so the parameterless constructor carries nothing and callers can use the static methods
 * directly.
 */
using System;
using System.Collections;
using System.Data;
using Melsabex.Data;
using Melsabex.Library;
using BE = Melsabex.RALDERIA.EltaVik.BusinessEntity;

namespace Melsabex.RALDERIA.EltaVik.DA
{
    public class VehiclePlannedCarrierDashboard : DABase
    {
        public VehiclePlannedCarrierDashboard() {}

        public static IDataReader ExecuteReport(BE.VehiclePlannedCarrierDashboardFilters objBE)
        {
            // LocationID and UserID are added as given, while the two status lists and the two
            // allocation flags pass through ToDBNull first, so the procedure sees them in their
            // database form.
            return Select(
                new Hashtable()
                    {
                        { "@LocationID", objBE.LocationID },
                        { "@ShowInbound", (objBE.ShowInbound ? 1 : 0) },
                        { "@ShowInventory", (objBE.ShowInventory ? 1 : 0) },
                        { "@ShowPending", (objBE.ShowPendingRelease? 1 : 0) },
                        { "@ShowReleased", (objBE.ShowReleased ? 1 : 0) },
                        { "@UserID", objBE.UserID },
                        { "@ProductionStatusList", objBE.ProductionStatusIDList.ToDBNull()},
                        { "@MelsabexStatusList", objBE.MelsabexStatusIDList.ToDBNull()},
                        { "@ShowAllocated", objBE.ShowAllocated.ToDBNull()},
                        { "@ShowNoAllocation", objBE.ShowNoAllocation.ToDBNull()},
                    });
        }

        /// <summary>
        /// Same filters as ExecuteReport but without the allocation flags, because the Talvedex
        /// procedure takes a narrower parameter list.
        /// </summary>
        public static IDataReader ExecuteTalvedexReport(BE.VehiclePlannedCarrierDashboardFilters objBE)
        {
            // Builds the same flag-to-integer mapping as ExecuteReport, so a change to one table
            // usually belongs in both.
            return SelectTalvedex(
                new Hashtable()
                    {
                        { "@LocationID", objBE.LocationID },
                        { "@ShowInbound", (objBE.ShowInbound ? 1 : 0) },
                        { "@ShowInventory", (objBE.ShowInventory ? 1 : 0) },
                        { "@ShowPending", (objBE.ShowPendingRelease? 1 : 0) },
                        { "@ShowReleased", (objBE.ShowReleased ? 1 : 0) },
                        { "@UserID", objBE.UserID },
                        { "@ProductionStatusList", objBE.ProductionStatusIDList.ToDBNull()},
                        { "@MelsabexStatusList", objBE.MelsabexStatusIDList.ToDBNull()},
                    });
        }

        private static IDataReader Select(Hashtable htbSelectParameters)
        {
            // Both callers always add @LocationID, so this guard fails only for a table built
            // elsewhere; it checks the key alone, so a null location value still gets through.
            if (htbSelectParameters.ContainsKey("@LocationID"))
            {
                // The reader is returned still open, and disposing it is left to the caller.
                return
                    (IDataReader)SqlData.GetData(
                        "RALDERIA",
                        "[dbo].[spVehiclePlannedCarrierDashboardSelect]",
                        htbSelectParameters,
                        (int)SqlData.ACTION_OPTIONS.RETURN_DR,
                        CommandType.StoredProcedure, "");
            }
            else
            {
                throw new Exception(
                    "Select() procedure requires ObjectID which was not provided");
            }
        }

        private static IDataReader SelectTalvedex(Hashtable htbSelectParameters)
        {
            if (htbSelectParameters.ContainsKey("@LocationID"))
            {
                // Matches Select step for step except for the procedure called, so both guards
                // should be kept in line.
                return
                    (IDataReader)SqlData.GetData(
                        "RALDERIA",
                        "[dbo].[spVehiclePlannedCarrierDashboardTalvedexSelect]",
                        htbSelectParameters,
                        (int)SqlData.ACTION_OPTIONS.RETURN_DR,
                        CommandType.StoredProcedure, "");
            }
            else
            {
                throw new Exception(
                    "Select() procedure requires ObjectID which was not provided");
            }
        }
    }
}

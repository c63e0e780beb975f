using System.Collections.Generic;
using System.Linq;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    /// <summary>
    /// This class represents the PrebayMonitor page that is used
    /// to contain the components from different inner page components
    /// </summary>
    public class PrebayMonitor
    {
        /// <summary>
        /// Returns null when the summary procedure yields no row for the location.
        /// </summary>
        public static Melsabex.RALDERIA.EltaVik.Entity.spPrebayMonitor_Summary_Result FetchSummary(int locationID)
        {
            // Every method opens a fresh context and materializes with ToList or FirstOrDefault
            // before it is disposed, so the returned rows need no live context.
            using (var context = new EltaVik.EntityDataModel.RALDERIAEntities())
            {
                return context.spPrebayMonitor_Summary(locationID).FirstOrDefault();
            }
        }

        /// <summary>
        /// This procedure selects loads which are on lines that have not yet been assigned
        /// bays on which the loads should be processed
        /// </summary>
        public static List<Melsabex.RALDERIA.EltaVik.Entity.spPrebayMonitor_RulesLowOnBays_Result> FetchRulesLowOnBays(int locationID)
        {
            // An empty list means no loads are waiting on lines without bays.
            using (var context = new EltaVik.EntityDataModel.RALDERIAEntities())
            {
                return context.spPrebayMonitor_RulesLowOnBays(locationID).ToList();
            }
        }

        /// <summary>
        /// This procedure selects prebays for which they have full load lines
        /// and no other bays have been allocated to process loads to those bays.
        /// </summary>
        public static List<Melsabex.RALDERIA.EltaVik.Entity.spPrebayMonitor_FullLoadLines_Result> FetchFullLoadLines(int locationID)
        {
            using (var context = new EltaVik.EntityDataModel.RALDERIAEntities())
            {
                return context.spPrebayMonitor_FullLoadLines(locationID).ToList();
            }
        }

        /// <summary>
        /// This procedure selects loads that are processed on lines
        /// that have bays assigned to them which have duplicate priorities
        /// i.e. the bays selected for first choice have the same priorities
        /// e.g. 1-1 or 2-2
        /// </summary>
        public static List<Melsabex.RALDERIA.EltaVik.Entity.spPrebayMonitor_DuplicateBayPriorities_Result> FetchDuplicateBayPriorities(int locationID)
        {
            using (var context = new EltaVik.EntityDataModel.RALDERIAEntities())
            {
                // An empty list means no lines at the location have bays with a repeated priority.
                return context.spPrebayMonitor_DuplicateBayPriorities(locationID).ToList();
            }
        }

        /// <summary>
        /// This procedure gets loads which are no longer on an active load  i.e. awaiting departure, or processing,
        /// but still have bays that are reserved
        /// </summary>
        public static List<Melsabex.RALDERIA.EltaVik.Entity.spPrebayMonitor_BaysReserved_Result> FetchBaysReserved(int locationID)
        {
            using (var context = new EltaVik.EntityDataModel.RALDERIAEntities())
            {
                return context.spPrebayMonitor_BaysReserved(locationID).ToList();
            }
        }

        /// <summary>
        /// This procedure gets vehicles at a location who are not tracked by Prebay
        /// the LoadNumber = NEW until they are handled by PreBay
        /// </summary>
        public static List<Melsabex.RALDERIA.EltaVik.Entity.spPrebayMonitor_UnitsNotTrackedByPrebay_Result> FetchUnitsNotTracked(int locationID)
        {
            using (var context = new EltaVik.EntityDataModel.RALDERIAEntities())
            {
                // Rows keep LoadNumber NEW until Prebay handles them;
                // FetchNotTrackedByPrebayDetail explains a single row.
                return context.spPrebayMonitor_UnitsNotTrackedByPrebay(locationID).ToList();
            }
        }

        /// <summary>
        /// This procedure gets loads for the day arranged by the hour
        /// so the chart responsible for processing the counts knows the
        /// amount loads queued up for the hour specified
        /// Ex: How many loads are waiting at 14 hours or what time it is.
        /// </summary>
        public static List<Melsabex.RALDERIA.EltaVik.Entity.spPrebayMonitor_ChartPrebaysByHour_Result> FetchPrebaysForChart(int locationID)
        {
            using (var context = new EltaVik.EntityDataModel.RALDERIAEntities())
            {
                // One row per hour bucket for the location, used for the chart counts.
                return context.spPrebayMonitor_ChartPrebaysByHour(locationID).ToList();
            }
        }

        /// <summary>
        /// Lists loads awaiting departure whose origin is the given location.
        /// </summary>
        public static List<Melsabex.RALDERIA.EltaVik.Entity.spPrebayMonitor_LoadSelectAwaitingDepartureByOriginLocationID_Result> FetchAllLoadsAwaitingDeparture(int locationID)
        {
            using (var context = new EltaVik.EntityDataModel.RALDERIAEntities())
            {
                return context.spPrebayMonitor_LoadSelectAwaitingDepartureByOriginLocationID(locationID).ToList();
            }
        }

        /// <summary>
        /// This procedure gets the detail behind why a unit is not tracking with Prebay
        /// </summary>
        public static List<Melsabex.RALDERIA.EltaVik.Entity.spPrebayMonitor_UnitsNotTrackedByPrebay_Detail_Result> FetchNotTrackedByPrebayDetail(int vehicleLocationID)
        {
            // The parameter is a vehicle location ID, not a location ID like the other methods
            // take.
            using (var context = new EltaVik.EntityDataModel.RALDERIAEntities())
            {
                return context.spPrebayMonitor_UnitsNotTrackedByPrebay_Detail(vehicleLocationID).ToList();
            }
        }
    }
}

/*
 * Wraps stored procedures that map locations onto master locations: listing unmapped and master
 * locations, marking a location as master, creating and removing mappings, and reading existing
 * mappings and customer-location details. Each method opens its own RALDERIAEntities context and
 * disposes it before returning, so no state is shared between calls and any order of calls works.
 * List results are materialized with ToList inside the using block, so callers can read the rows
 * after the context is gone.
 */
using System.Collections.Generic;
using System.Linq;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.RALDERIA.EltaVik.Entity;
using System.Data.Objects;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public static class LocationMigrationMapping
    {
        public static List<tmp_spLocationsFetchUnmapped_Result> getUnmappedLocations()
        {
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                return context.tmp_spLocationsFetchUnmapped().ToList();
            }
        }

        public static List<tmp_spLocationsFetchMasterLocations_Result> getMasterLocations()
        {
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                return context.tmp_spLocationsFetchMasterLocations().ToList();
            }
        }

        /// <summary>
        /// Returns the first value the procedure yields, or null when it yields no row; what that
        /// decimal means is decided by the procedure.
        /// </summary>
        public static decimal? CreateMapping(int masterLocationID, int locationID)
        {
            decimal? result;

            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                result = context.tmp_spMasterLocationMapToLocation(masterLocationID, locationID).FirstOrDefault();
            }

            return result;
        }

        /// <summary>
        /// Same shape as CreateMapping: the procedure's first returned value, or null when no row
        /// comes back.
        /// </summary>
        public static decimal? MarkAsMaster(int locationID, string masterLocationName)
        {
            decimal? result;

            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                result = context.tmp_spMasterLocationInsert(locationID, masterLocationName).FirstOrDefault();
            }

            return result;
        }

        public static List<tmp_spLocationsFetchMappings_Result> getMappings(int masterLocationID)
        {
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                return context.tmp_spLocationsFetchMappings(masterLocationID).ToList();
            }
        }
        public static List<spCustomerLocationsFetchByLocationID_Result> getCustomerLocationDetails(int locationID)
        {
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                return context.spCustomerLocationsFetchByLocationID(locationID).ToList();
            }
        }
        public static decimal? DeleteMasterLocationAndMappings(int masterLocationID)
        {
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                var result = context.tmp_spMasterLocationDelete(masterLocationID).FirstOrDefault();
                // FirstOrDefault gives null both when no row is returned and when the row's value
                // is null; either case returns null, otherwise the value is passed through.
                return result == null ? null : (decimal?)result.Value;
            }
        }

        public static decimal? DeleteMapping(int masterLocationID, int locationID)
        {
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                var result = context.tmp_spMasterLocationRemoveMapping(masterLocationID, locationID).FirstOrDefault();
                // Null here again covers both an empty result and a null value from the procedure.
                return result == null ? null : (decimal?)result.Value;
            }
        }
    }
}

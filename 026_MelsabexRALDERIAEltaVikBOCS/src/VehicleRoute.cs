/*
 * Loads, lists and updates vehicle route records through stored procedures, opening a new SQL
 * connection for each call. The constructor fills an instance from the first row found for a
 * vehicle. UpdateRouteEstimates reads the route's legs and rolls a running estimate forward from
 * the last updated leg. It writes per-leg estimates as it goes, then stores the final value
 * through UpdateETA. That ETA path needs fdVehicleRouteID to be set first, normally by the loading
 * constructor.
 */
using Dapper;
using System;
using System.Collections.Generic;
using System.Data.SqlClient;
using System.Dynamic;
using System.Linq;
using Melsabex.Data;
using Melsabex.RALDERIA.DA;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class VehicleRoute
    {
        public int fdVehicleRouteID { get; set; }
        public int fdVehicleID { get; set; }
        public int fdSkeletonID { get; set; }
        public DateTime? fdInitialETA { get; set; }
        public DateTime? fdETA { get; set; }
        public DateTime fdCreateDate { get; set; }
        public DateTime fdLastModified { get; set; }
        public bool fdActive { get; set; }
        public DateTime? fdEndEffectiveDate { get; set; }
        public int? fdUserID { get; set; }
        public VehicleRoute() { }
        /// <summary>
        /// Gets the VehicleRoute object for the given VehicleID
        /// </summary>
        /// <param name="vehicleID">The VehicleID to retrieve a VehicleRoute by</param>
        public VehicleRoute(int vehicleID)
        {
            // If the procedure returns no row, every field keeps its default: ids 0, dates and
            // user id null or default, and fdActive false. Callers can tell by checking
            // fdVehicleRouteID for 0.
            using (var con = new SqlConnection(ConfigCache.GetConStr("RALDERIA")))
            {
                dynamic param = new ExpandoObject();
                param.VehicleID = vehicleID;
                // Dapper maps result columns to the fd properties by name, and only the first row
                // is used.
                VehicleRoute vehicleRoute = con.Query<VehicleRoute>("route.spVehicleRouteSelectByVehicleID", (object)param, commandType: System.Data.CommandType.StoredProcedure).FirstOrDefault();
                if (vehicleRoute != null)
                {
                    this.fdVehicleRouteID = vehicleRoute.fdVehicleRouteID;
                    this.fdVehicleID = vehicleRoute.fdVehicleID;
                    this.fdSkeletonID = vehicleRoute.fdSkeletonID;
                    this.fdInitialETA = vehicleRoute.fdInitialETA;
                    this.fdETA = vehicleRoute.fdETA;
                    this.fdCreateDate = vehicleRoute.fdCreateDate;
                    this.fdLastModified = vehicleRoute.fdLastModified;
                    this.fdActive = vehicleRoute.fdActive;
                    this.fdEndEffectiveDate = vehicleRoute.fdEndEffectiveDate;
                    this.fdUserID = vehicleRoute.fdUserID;                   
                }
            }
        }
        public static IEnumerable<VehicleRoute> SelectActiveUndeliveredVehicleRoutes()
        {
            using (var con = new SqlConnection(ConfigCache.GetConStr("RALDERIA")))
            {
                // Dapper's Query buffers rows by default, so the list is complete before the
                // connection is disposed.
                return con.Query<VehicleRoute>("route.spVehicleRouteSelectActiveUndelivered", commandType: System.Data.CommandType.StoredProcedure);
            }
        }
        /// <summary>
        /// Updates the VehicleRoute Status given a VehicleInventoryID
        /// </summary>
        /// <param name="vehicleInventoryID">The VehicleInventoryID</param>
        /// <param name="vehicleRouteStatus">The VehicleRouteStatus to set</param>
        /// <returns></returns>
        public int UpdateStatus(int vehicleInventoryID, VehicleRouteStatus vehicleRouteStatus)
        {
            using (var con = new SqlConnection(ConfigCache.GetConStr("RALDERIA")))
            {
                dynamic param = new ExpandoObject();
                param.VehicleInventoryID = vehicleInventoryID;
                param.VehicleRouteStatusID = (int)vehicleRouteStatus;
                // Returns the procedure's first integer result, or 0 when it returns no rows.
                return con.Query<int>("route.spVehicleRouteUpdateStatus", param: (object)param, commandType: System.Data.CommandType.StoredProcedure).FirstOrDefault();
            }
        }
        /// <summary>
        /// Updates the ETA for a route using the input event type
        /// </summary>
        /// <param name="eventID">EventID</param>
        /// <param name="lastUpdateVehicleRouteLegID">VehicleRouteLegID of last route leg that was updated</param>
        /// <param name="isFirstYardDeparture">Indiciates if this is an initial yard departure: this indicates there are no prior event updates and this is the first time this route is being updated</param>
        /// <param name="locationTypeID">Indicates the location type used with the EventID: if EventID is an EquipmentEvent, then it should always be 1</param>
        /// <returns></returns>
        public DateTime? UpdateRouteEstimates(int eventID, int lastUpdateVehicleRouteLegID, bool isFirstYardDeparture, int locationTypeID)
        {
            // Estimates are recalculated only for a first yard departure or when the route already
            // has an ETA; otherwise nothing is written and null is returned.
            if (isFirstYardDeparture || this.fdETA != null)
            {
                //Start adjustments with next route leg after last update
                IEnumerable<VehicleRouteLeg> legs = VehicleRouteLeg.SelectVehicleRouteLegs(this.fdVehicleRouteID);
                if(legs == null || legs.Count() <= 0)
                {
                    throw new Exception(string.Format("No active vehicle route legs found for VehicleRouteID {0}.", this.fdVehicleRouteID.ToString()));
                }
                else
                {
                    bool adjust = false;
                    decimal days = 0;
                    DateTime? adjustETA = null;
                    // Legs are walked in the order SelectVehicleRouteLegs returns them. Only legs
                    // after the one matching lastUpdateVehicleRouteLegID are shifted. If no leg
                    // matches, adjust stays false, nothing is written, and null is returned.
                    foreach (VehicleRouteLeg leg in legs)
                    {
                        if(leg.fdVehicleRouteLegID == lastUpdateVehicleRouteLegID)
                        {
                            adjust = true;
                            // For an arrival, the leg's actual arrival is the anchor and the leg
                            // is not rewritten. Any other event starts from the actual departure
                            // plus planned transit. Either way the matching field must hold a
                            // value, because casting a null nullable DateTime throws.
                            if(eventID == (int)EnumEvent.Arrival)
                            {
                                days = 0;
                                adjustETA = ((DateTime)leg.fdATA);
                            }
                            else
                            {
                                days = leg.fdPlannedDaysTransit ?? 0;
                                adjustETA = ((DateTime)leg.fdATD).AddDays(Convert.ToDouble(days));
                                leg.UpdateEstimates(null, adjustETA); //Set ETA for last update location
                            }
                        }
                        else if(adjust == true)
                        {
                            days = leg.fdPlannedDaysDwell ?? 0;
                            adjustETA = ((DateTime)adjustETA).AddDays(Convert.ToDouble(days));
                            DateTime? departETA = adjustETA;
                            days = leg.fdPlannedDaysTransit ?? 0;
                            adjustETA = ((DateTime)adjustETA).AddDays(Convert.ToDouble(days));
                            leg.UpdateEstimates(departETA, adjustETA);
                        }
                    }
                    if(adjust == true)
                    {
                        // The last leg's arrival estimate becomes the route ETA.
                        UpdateETA(adjustETA);
                    }
                    return adjustETA;
                }
            }
            else
            {
                return null;
            }
        }
        public int UpdateETA(DateTime? eta)
        {
            // Writes this route's ETA; a null eta is passed through as the parameter value.
            // Returns the first integer result, or 0 if there is none.
            using (var con = new SqlConnection(ConfigCache.GetConStr("RALDERIA")))
            {
                dynamic param = new ExpandoObject();
                param.VehicleRouteID = this.fdVehicleRouteID;
                param.ETA = eta;

                return con.Query<int>("route.spVehicleRouteUpdateETA", (object)param, commandType: System.Data.CommandType.StoredProcedure).FirstOrDefault();
            }
        }
    }
}

/*
 * Loads, saves and edits a route region and its active states through stored procedures, opening a
 * new RALDERIAEntities context for each call. Save inserts when ID is 0 and updates otherwise. The
 * States list is fetched lazily and cleared after AddState or DeactivateState, so the next read
 * reloads it.
 */
using System;
using Melsabex.RALDERIA.EltaVik.Entity;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using System.Collections.Generic;
using System.Linq;
using Melsabex.Common;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
	public class RouteRegion
	{

		private List<route_spRouteRegionStateFetchActiveByRouteRegionID_Result> _states;
		public string Name
		{
			get;
			set;
		}

		public Int32 ID
		{
			get;
			private set;
		}

		public int SkeletonTypeID
		{
			get;
			set;
		}

		public string Description
		{
			get;
			set;
		}

		public RouteRegion()
		{
		}

		/// <summary>
		/// When no row matches, every property keeps its default, so ID stays 0 and a later Save
		/// inserts a new region.
		/// </summary>
		public RouteRegion(int routeRegionID)
		{
			using(RALDERIAEntities context = new RALDERIAEntities())
			{
				var routeRegion = context.route_spRouteRegionFetchByID(routeRegionID).FirstOrDefault();
				if (routeRegion != null)
				{
					Name = routeRegion.fdRouteRegionName;
					ID = routeRegion.fdRouteRegionID;
					SkeletonTypeID = routeRegion.fdSkeletonTypeID;
					Description = routeRegion.fdDescription;
				}
			}
		}

		public void Save()
		{
			using(RALDERIAEntities context = new RALDERIAEntities())
			{
				// ID is 0 for a region built with the parameterless constructor or not found by
				// ID; only that case inserts, and the new ID is taken from the procedure's first
				// result.
				if (ID != 0)
				{
					context.route_spRouteRegionUpdate(ID, Name, Description, this.SkeletonTypeID).FirstOrDefault().To<int>();
				}
				else
				{
					ID = context.route_spRouteRegionInsert(Name, Description, this.SkeletonTypeID).FirstOrDefault().To<int>();
				}
			}
		}

		public List<route_spRouteRegionStateFetchActiveByRouteRegionID_Result> States
		{
			get
			{
				if (_states == null)
				{
					_states = new List<route_spRouteRegionStateFetchActiveByRouteRegionID_Result>();
					using(RALDERIAEntities context = new RALDERIAEntities())
					{
						_states = context.route_spRouteRegionStateFetchActiveByRouteRegionID(this.ID).ToList();
					}
				}
				return _states;
			}
			set
			{
				_states = value;
			}
		}

		public void AddState(string stateName)
		{
			using(RALDERIAEntities context = new RALDERIAEntities())
			{
				var result = context.route_spRouteRegionStateInsert(this.ID, stateName).FirstOrDefault();
				if (result.HasValue)
				{
					int regionID = result.To<int>();
					// A returned region ID different from this one means the state already belongs
					// to another region. The owner is loaded only to build the message, and the
					// throw skips the cache reset below.
					if (regionID != this.ID)
					{
						RouteRegion rr = new RouteRegion(regionID);
						throw new Exception("This state already belongs to Region: " + rr.Name);
					}
				}
			}
			_states = null;
		}

		public void DeactivateState(int RouteRegionStateID, int userID)
		{
			using(RALDERIAEntities context = new RALDERIAEntities())
			{
				var result = context.route_spRouteRegionStateDeactivate(RouteRegionStateID, userID).FirstOrDefault();
			}
			_states = null;
		}


		public static List<route_spRouteRegionFetchAllByCustomerID_Result> FetchAllByCustomerID(int customerID)
		{
			using(RALDERIAEntities context = new RALDERIAEntities())
			{
				return context.route_spRouteRegionFetchAllByCustomerID(customerID).ToList();
			}
		}
	}

}

/*
 * Reads rail tracks through the RailLoading data-access class, whose methods return an IDataReader
 * that is walked and then disposed. One constructor loads a single track by ID.
 * FetchTracksByLocationID maps every row for a location into new instances, filling even the
 * privately set ID, CreateDate and CreatedByUserID.
 */
using System;
using System.Collections.Generic;
using Melsabex.RALDERIA.EltaVik.DA;
using System.Data;
using Melsabex.Library;
using Melsabex.RALDERIA.EltaVik.Entity;

namespace Melsabex.RALDERIA.EltaVik.BO
{
    public class RailLoading_Track
    {
        #region Properties

        public int ID { get; private set; }

        public int LocationID { get; set; }

        public string TrackName { get; set; }

        public string TrackDescription { get; set; }

        public DateTime CreateDate { get; private set; }

        public int CreatedByUserID { get; private set; }

        public int CarrierID { get; set; }

        #endregion

        #region Public Methods



        /// <summary>
        /// Leaves every property at its default, with ID 0. No method in this class writes a track.
        /// </summary>
        public RailLoading_Track()
        { }

        public RailLoading_Track(int trackID)
            : this()
        {
            // ID is set before the read, so it keeps trackID even when no row comes back and the
            // other properties stay at their defaults. If several rows come back, the last one
            // wins.
            this.ID = trackID;

            using (IDataReader reader = new RailLoading().Track_FetchByID(trackID))
            {
                while (reader.Read())
                {
                    this.LocationID = reader.ReplaceNull<int>("fdLocationID");
                    this.TrackName = reader.ReplaceNull<string>("fdTrackName");
                    this.TrackDescription = reader.ReplaceNull<string>("fdTrackDescription");
                    this.CreateDate = reader.ReplaceNull<DateTime>("fdCreateDate");
                    this.CreatedByUserID = reader.ReplaceNull<int>("fdCreatedByUserID");
                    this.CarrierID = reader.ReplaceNull<int>("fdCarrierID");
                }
            }
        }


        /// <summary>
        /// Uses no state of the instance it is called on, so a default instance is enough to call
        /// it. An empty list, not null, comes back when the location has no tracks.
        /// </summary>
        public List<RailLoading_Track> FetchTracksByLocationID(int locationID)
        {
            RailLoading rail = new RailLoading();
            
            List<RailLoading_Track> tracks = new List<RailLoading_Track>();
            using (IDataReader reader = rail.Tracks_FetchByLocationID(locationID))
            {
                while (reader.Read())
                {
                    // CarrierID is read here as in the single-track fetch.
                    tracks.Add(new RailLoading_Track
                    {
                        ID = reader.ReplaceNull<int>("fdTrackID"),
                        LocationID = reader.ReplaceNull<int>("fdLocationID"),
                        TrackName = reader.ReplaceNull<string>("fdTrackName"),
                        TrackDescription = reader.ReplaceNull<string>("fdTrackDescription"),
                        CreateDate = reader.ReplaceNull<DateTime>("fdCreateDate"),
                        CreatedByUserID = reader.ReplaceNull<int>("fdCreatedByUserID"),
                        CarrierID = reader.ReplaceNull<int>("fdCarrierID")
                       
                    });
                }
            }
            

            return tracks;
        }

        #endregion
    }
}

using System;
using System.Collections.Generic;
using System.Linq;
using Melsabex.Common;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.Library;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    /// <summary>
    /// description: Business Layer that defines ParkZone objects and all applicable services for Parkzone look up between Zones and Locations
    /// </summary>
    public class ParkZone : IDisposable
    {
        /// <summary>
        /// (Get, Set) ParkZone ID 
        /// </summary>
        public int ID { get; set; }

        /// <summary>
        /// (Get, Set) ParkZone Description
        /// </summary>
        public string Description { get; set; }

        /// <summary>
        /// (Get, Set) ParkZone NAme
        /// </summary>
        public string Name { get; set; }

        /// <summary>
        /// (Get, Set) the virtual Entity Data Model Context for the Melsabex.RALDERIA.EltaVik 
        /// </summary>
        protected RALDERIAEntities ralderia
        {
            get
            {
                // Created on first access. This instance owns the context and releases it in
                // Dispose.
                if (_ralderia == null) _ralderia = new RALDERIAEntities();

                return _ralderia;
            }
            set { _ralderia = value; }
        }

        RALDERIAEntities _ralderia;

        private bool disposed = false;

        /// <summary>
        /// ParkZone
        /// </summary>
        public ParkZone() { }

        /// <summary>
        /// static method FetchAllByLocationID to get the List of ParkZones by Location.
        /// </summary>
        /// <param name="locationID"></param>
        /// <returns>ParkZone</returns>
        public static List<ParkZone> FetchAllByLocationID(int locationID)
        {
            // Static methods open their own short-lived context per call, apart from the instance
            // context.
            using (var ralderia = new RALDERIAEntities())
            {
                var parkZones = ralderia.spParkZoneSelectByLocationID(locationID);

                // ToList runs the procedure while the context is still open, because enumerating
                // after the using block would hit a disposed context.
                return parkZones.Select(parkZone => new ParkZone
                {
                    ID = parkZone.fdParkZoneID,
                    Description = parkZone.fdDescription,
                    Name = parkZone.fdParkZone,
                }).ToList();
            }
        }

        /// <summary>
        /// Disposes the object.
        /// </summary>
        public void Dispose()
        {
            Dispose(true);
            GC.SuppressFinalize(this);
        }

        protected virtual void Dispose(bool disposing)
        {
            // Check to see if Dispose has already been called.
            if (!this.disposed)
            {
                // Any exception during disposal is swallowed, and disposed then stays false.
                try
                {
                    if (disposing)
                    {
                    }

                    this._ralderia.Dispose();


                    // Note disposing has been done.
                    disposed = true;
                }
                catch (Exception)
                {
                }
            }
        }

        /// <summary>
        /// A static method that populates the list of Zones from the Zones Table.
        /// </summary>
        /// <returns>List of Zone objects</returns>
        public static List<Entity.spZoneFetchAll_Result> ZoneList()
        {
            using (var ralderia = new RALDERIAEntities())
            {
                return ralderia.spZoneFetchAll().ToList();
            }
        }

        /// <summary>
        /// static method ParkZoneFetchByLocationID to get list of ParkZones by a Location.
        /// </summary>
        /// <param name="locationID"></param>
        /// <returns>List of ParkZones</returns>
        public static List<Entity.spParkZoneFetchAnyByLocationID_Result> ParkZoneFetchByLocationID(int locationID)
        {
            using (var ralderia = new RALDERIAEntities())
            {
                return ralderia.spParkZoneFetchAnyByLocationID(locationID).ToList();
            }
        }

        /// <summary>
        /// A static method to link a Zone to a Location in ParkZones table.
        /// </summary>
        /// <param name="locationID"></param>
        /// <param name="zoneID"></param>
        /// <returns>int result of the insert.</returns>
        public static int Insert(int locationID, int zoneID)
        {
            using (var ralderia = new RALDERIAEntities())
            {
                // Only the first row the procedure returns is used as the result.
                return ralderia.spParkZoneInsert(locationID, zoneID, null).FirstOrDefault().To<int>();
            }
        }

        /// <summary>
        /// static method InsertZone to insert a new zone into Zones table.
        /// </summary>
        /// <param name="name"></param>
        /// <param name="parkZone"></param>
        /// <param name="description"></param>
        /// <param name="defaultZone"></param>
        public static void InsertZone(string name, string parkZone, string description, bool defaultZone)
        {
            // name, parkZone and description must not be null, or Length throws before any check.
            // A length of exactly 50 passes and 51 is rejected.
            if (name.Length > 50)
            {
                throw new ValidationException("Name must be less than 50 characters");
            }

            if (parkZone.Length > 50)
            {
                throw new ValidationException("Parkzone must be less than 50 characters");
            }

            if (description.Length > 50)
            {
                throw new ValidationException("Description must be less than 255 characters");
            }

            using (var ralderia = new RALDERIAEntities())
            {
                try
                {
                    // The converted value only forces the procedure to run and is then discarded.
                    ralderia.spZoneInsert(name, parkZone, description, defaultZone).FirstOrDefault().To<int>();
                }
                catch (Exception)
                {
                    // Any exception from the insert is rethrown with this uniqueness message.
                    throw new Exception("Zone name must be unique. " + name + " , with the same description already exists");
                }
            }
        }

        /// <summary>
        /// static method RemoveZoneFromLocationto remove a Zone from a Location in ParkZones table.
        /// </summary>
        /// <param name="parkZoneID"></param>
        /// 
        public static void RemoveZoneFromLocation(int parkZoneID)
        {
            using (var ralderia = new RALDERIAEntities())
            {
                // The returned row is converted but discarded, so callers get no result.
                ralderia.spParkZoneDeleteByID(parkZoneID).FirstOrDefault().To<int>();
            }
        }
    }
}

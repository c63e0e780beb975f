/*
 * Wraps transportation-mode lookups that go through stored procedures on an entity context,
 * copying the ID and description of the first matching row into the object. The parameterless
 * constructor opens a context kept in a field for the object's lifetime, and Dispose releases it.
 * The description and ID constructors and the two static fetches each open and close their own
 * short-lived context. FetchAll builds its results with the parameterless constructor, so each
 * returned object holds its own open context.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using BO = Melsabex.RALDERIA.EltaVik.BO;
using RALDERIAResultsETL = Melsabex.RALDERIA.EltaVik.Entity;
using RALDERIAResultsETLDM = Melsabex.RALDERIA.EltaVik.EntityDataModel;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class TransportationMode : BO.TransportationMode, IDisposable
    {
        #region Variables

        /// <summary>
        /// Set only by the parameterless constructor. The other constructors and the static methods
        /// use local contexts of the same name instead.
        /// </summary>
        protected RALDERIAResultsETLDM.RALDERIAEntities _ralderia = null;

        #endregion

        #region Properties

        public int ID { get; set; }

        public string Description { get; set; }

        #endregion

        #region Constructor

        public TransportationMode()
            : base()
        {
            if (_ralderia == null)
            {
                _ralderia = new RALDERIAResultsETLDM.RALDERIAEntities();
            }
        }

        public TransportationMode(string description) 
        {
            RALDERIAResultsETL.spTransportationModeFetchByDescription_Result _tModeByDescription;

            // This local shadows the field, so the field stays unset for objects built this way.
            using (RALDERIAResultsETLDM.RALDERIAEntities _ralderia = new RALDERIAResultsETLDM.RALDERIAEntities())
            {
                // FirstOrDefault gives null when no row matches. In that case ID stays 0 and
                // Description stays null.
                _tModeByDescription = _ralderia.spTransportationModeFetchByDescription(description).FirstOrDefault();
            }

            if (_tModeByDescription != null)
            {
                ID = _tModeByDescription.fdTransportationModeID;

                Description = _tModeByDescription.fdDescription;
            }

        }

        public TransportationMode(int id)
            : base()
        {
            using (RALDERIAResultsETLDM.RALDERIAEntities _ralderia = new RALDERIAResultsETLDM.RALDERIAEntities())
            {
                // Only the first row is used. With no match, the object keeps its default ID 0 and
                // null description.
                RALDERIAResultsETL.dbo_spTransportationModeSelect_Result _tMode =
                _ralderia.dbo_spTransportationModeSelect(id).FirstOrDefault();

                if (_tMode != null)
                {
                    this.ID = _tMode.fdTransportationModeID;
                    this.Description = _tMode.fdDescription;
                }
            }
        }
        #endregion

        #region Methods

        /// <summary>
        /// Fetches all transportation modes.
        /// </summary>
        /// <param name="enabled">Enabled Flag</param>
        /// <returns>The list of transportation modes.</returns>
        public static List<TransportationMode> FetchAll(bool enabled)
        {
            using (RALDERIAResultsETLDM.RALDERIAEntities _ralderia = new RALDERIAResultsETLDM.RALDERIAEntities())
            {

                var _ralderiaTransportMode = _ralderia.spTransportationModeFetchAll(enabled);

                // Each projected object runs the parameterless constructor, so each one opens a
                // context that its Dispose releases.
                IEnumerable<TransportationMode> _transportModes = (from tMode in _ralderiaTransportMode
                                                                  select new TransportationMode()
                                                                  {
                                                                      ID = tMode.fdTransportationModeID,
                                                                      Description = tMode.fdDescription,
                                                                  });
                // ToList runs the query here, inside the using block, before the context is
                // disposed.
                return _transportModes.ToList<TransportationMode>();

            }
        }

        /// <summary>
        /// Fetches all transportation modes.
        /// </summary>
        /// <param name="enabled">Enabled Flag</param>
        /// <returns>The list of transportation modes.</returns>
        public static List<RALDERIAResultsETL.spTransportationModeFetchAll_Result> SelectAll(bool enabled)
        {

            using (RALDERIAResultsETLDM.RALDERIAEntities _ralderia = new RALDERIAResultsETLDM.RALDERIAEntities())
            {
                // The results are materialised before the context closes, so callers get rows that
                // no longer depend on it.
                return _ralderia.spTransportationModeFetchAll(enabled).ToList();
            }
        }
        #endregion

        #region IDisposable Members

        /// <summary>
        /// Performs object cleanup.
        /// </summary>
        public void Dispose()
        {
            this.Dispose(true);
            // Tells the garbage collector that no finalization is needed once cleanup has run.
            GC.SuppressFinalize(this);

        }

        private bool disposed = false;

        protected virtual void Dispose(bool disposing)
        {
            // Once cleanup has succeeded, later calls do nothing.
            if (!this.disposed)
            {
                try
                {
                    if (disposing)
                    {
                    }
                    _ralderia.Dispose();

                    // Reached only if the context's Dispose did not throw. Otherwise the exception
                    // is swallowed and the flag stays false, so a later call tries again.
                    disposed = true;
                }
                catch (Exception)
                {
                }
            }
        }

        #endregion
    }

}

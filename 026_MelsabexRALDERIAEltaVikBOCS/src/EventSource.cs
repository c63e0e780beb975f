/*
 * Looks up an event source by name through a stored procedure and copies the first matching row's
 * ID, name, description and creation date into the object's properties. If no row is found, it
 * throws a ValidationException instead. The constructor uses its own short-lived context, kept
 * apart from the lazily created one behind Ralderia, and only the Ralderia context is released by
 * Dispose.
 */
#region Using

using System;
using System.Linq;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.RALDERIA.EltaVik.Entity;
using Melsabex.Library;

#endregion

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
	/// <summary>
	/// Loads one event source at construction. The shared context is only created on first use of
	/// Ralderia, so disposal has work only if that happened.
	/// </summary>
	public class EventSource:IDisposable
	{
		private RALDERIAEntities _ralderia;
		/// <summary>
		/// Each read after the first returns the same context object, so internal callers share one
		/// context per instance.
		/// </summary>
		internal RALDERIAEntities Ralderia
		{
			get
			{
				if (_ralderia == null)
					_ralderia = new RALDERIAEntities();
				return _ralderia;
			}
		}
		public int ID { get; set; }
		public string Name { get; set; }
		public string Description { get; set; }
		public DateTime CreateDate { get; set; }
	    private bool disposed = false;

        #region Constructor

        public EventSource(string eventSourceName)
        {
            // The lookup context is disposed when this block ends, so it never becomes the
            // instance's _ralderia.
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                // Only the first result row is used; if several rows match the name, the rest are
                // ignored.
                spEventSourceSelectByEventSource_Result eventSource = context.spEventSourceSelectByEventSource(eventSourceName).FirstOrDefault();
                // A missing row makes construction fail with the name in the message, so a
                // constructed instance has all four properties filled from the database.
                if (eventSource != null)
                {
                    ID = eventSource.fdEventSourceID;
                    Name = eventSource.fdEventSource;
                    Description = eventSource.fdDescription;
                    CreateDate = eventSource.fdCreateDate;
                }
                else
                    throw  new ValidationException("Unknown EventSource : "+eventSourceName);
            }
        }

        #endregion

        #region Dispose

        public void Dispose()
        {
            Dispose(true);
            GC.SuppressFinalize(this);
        }
        protected virtual void Dispose(bool disposing)
        {
            // The flag makes a second call do nothing.
            if (!disposed)
            {
                try
                {
                    if (disposing)
                    {
                        // free managed resources
                    }
                    // The shared context is released whether disposing is true or false.
                    if (_ralderia != null)
                        _ralderia.Dispose();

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

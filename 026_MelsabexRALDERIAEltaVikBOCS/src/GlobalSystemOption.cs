/*
 * Reads and writes global system option values by option name. Each call opens its own context,
 * runs one stored procedure, and disposes the context before returning. Instances hold no data
 * besides a disposed flag, so the constructor does nothing and Dispose only sets that flag.
 */
#region Using

using System;
using System.Linq;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;

#endregion

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class GlobalSystemOption:IDisposable
    {
        #region Constructor

        public GlobalSystemOption()
        {

        }
        #endregion

        #region Public Function

        public string GlobalSystemOptionFetchBySystemOptionName(string systemOptionName)
        {
            // The empty string is replaced by the first result, and FirstOrDefault yields null
            // when the procedure returns no rows.
            string globalValue = "";
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                globalValue = context.spGlobalSystemOptionFetchBySystemOptionName(systemOptionName).FirstOrDefault();
            }
            return globalValue;
        }

        public int GlobalSystemOptionUpdateValueBySystemOptionName(string systemOptionName, string value)
        {
            int retval = 0;
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                // Returns the first integer the update procedure yields, read through its nullable
                // result type.
                retval = context.spGlobalSystemOptionUpdateValueBySystemOptionName(systemOptionName, value).FirstOrDefault().Value;
            }
            return retval;
        }

        #endregion

        #region Dispose
        private bool disposed = false;
        public void Dispose()
        {
            Dispose(true);
            GC.SuppressFinalize(this);
        }
        protected virtual void Dispose(bool disposing)
        {
            // The flag keeps a repeat call from doing the work again.
            if (!disposed)
            {
                try
                {
                    if (disposing)
                    {
                        // free managed resources
                    }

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

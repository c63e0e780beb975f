using Melsabex.RALDERIA.EltaVik.BusinessEntity;
using Melsabex.RALDERIA.EltaVik.DA;
using System.Data;

namespace Melsabex.RALDERIA.EltaVik.BO
{
    /// <summary>
    /// Business object for one border-crossing transit time record.
    /// </summary>
    public class BorderCrossingTransitTime
    {
        public Melsabex.RALDERIA.EltaVik.BusinessEntity.BorderCrossingTransitTime Properties { get; set; }

        public BorderCrossingTransitTime()
        {
            Properties = new Melsabex.RALDERIA.EltaVik.BusinessEntity.BorderCrossingTransitTime();
        }

        /// <summary>
        /// Constructor, creates the Border Crossing Transit Time object passed in as a parameter.
        /// </summary>
        /// <param name="intBorderCrossingTransitTimeID"></param>
        public BorderCrossingTransitTime(int intBorderCrossingTransitTimeID) : this()
        {
            Melsabex.RALDERIA.EltaVik.DA.BorderCrossingTransitTime objDA = new Melsabex.RALDERIA.EltaVik.DA.BorderCrossingTransitTime();
            // The ID is not set on Properties before this call, so it holds only what the data
            // layer fills in.
            objDA.getObjectInfo(intBorderCrossingTransitTimeID, Properties);
        }

        /// <summary>
        /// Saves the Border Crossing Transit Time to the database.
        /// </summary>
        public void Save()
        {
            Melsabex.RALDERIA.EltaVik.DA.BorderCrossingTransitTime objDA = new Melsabex.RALDERIA.EltaVik.DA.BorderCrossingTransitTime();

            // An ID of zero marks an unsaved record; insert returns the new ID, and Save called
            // again afterwards updates instead of inserting.
            if (Properties.BorderCrossingTransitTimeID == 0)
            {
                Properties.BorderCrossingTransitTimeID = objDA.Insert(Properties);
            }
            else
            {
                objDA.Update(Properties);
            }
        }

        /// <summary>
        /// Gets the Border Crossing Transit Times.
        /// </summary>
        /// <returns>Dataset</returns>
        public static DataSet GetBorderCrossingTransitTimes()
        {
            return Melsabex.RALDERIA.EltaVik.DA.BorderCrossingTransitTime.GetBorderCrossingTransitTimes();
        }

        /// <summary>
        /// Deletes this Border Crossing Transit Time record.
        /// </summary>
        public void Delete()
        {
            Melsabex.RALDERIA.EltaVik.DA.BorderCrossingTransitTime objDA = new Melsabex.RALDERIA.EltaVik.DA.BorderCrossingTransitTime();
            // Deletes by the current ID; a record that was never saved has ID zero.
            objDA.Delete(Properties.BorderCrossingTransitTimeID);
        }
    }
}

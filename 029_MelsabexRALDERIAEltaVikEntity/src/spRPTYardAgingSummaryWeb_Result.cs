/*
 * Holds one summary cell as public auto-properties with no behavior: a model name, a day-range
 * label and a nullable count.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    /// <summary>
    /// FILE: Melsabex.RALDERIA.EltaVik.Entity.spRPTYardAgingSummaryWeb_Result.cs
    /// </summary>
    public class spRPTYardAgingSummaryWeb_Result
    {
        #region Properties

        public string fdVINModelName
        {
            get;
            set;
        }
        public string DayRange
        {
            get;
            set;
        }
        /// <summary>
        /// Nullable, so code that sums counts must treat null separately from 0.
        /// </summary>
        public int? fdVINCount
        {
            get;
            set;
        }
        #endregion
    }
}

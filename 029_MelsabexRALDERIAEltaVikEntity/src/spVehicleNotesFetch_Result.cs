/*
 * Holds a vehicle id and three free-text note strings as public auto-properties with no behavior;
 * each note may be null on its own.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    /// <summary>
    /// FILE: Melsabex.RALDERIA.EltaVik.Entity.spVehicleNotesFetch_Result.cs
    /// </summary>
    public class spVehicleNotesFetch_Result
    {
        #region Properties

        /// <summary>
        /// A plain int that defaults to 0.
        /// </summary>
        public int fdVehicleID
        {
            get;
            set;
        }
        public string fdNoteField1
        {
            get;
            set;
        }
        public string fdNoteField2
        {
            get;
            set;
        }
        public string fdNoteField3
        {
            get;
            set;
        }
        #endregion
    }
}

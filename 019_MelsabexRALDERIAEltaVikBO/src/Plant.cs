/*
 * Forwards a manufacturer ID and plant code to a new DA.Plant and returns the plant ID it finds.
 */
namespace Melsabex.RALDERIA.EltaVik.BO
{
    public class Plant
    {
        public int FetchPlantIDByManufactuererIDPlantCode(int manufacturerID, string plantCode)
        {
            return new DA.Plant().FetchPlantIDByManufactuererIDPlantCode(manufacturerID, plantCode);
        }
    }
}

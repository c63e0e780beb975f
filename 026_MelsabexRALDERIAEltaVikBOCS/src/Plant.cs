/*
 * Loads one plant row for a manufacturer ID and plant code into a Plant object; the parameterless
 * constructor leaves every property at its default.
 */
using System.Collections.Generic;
using System.Linq;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class Plant
    {
        public int PlantID { get; set; }
        public int ManufacturerID { get; set; }
        public int LocationID { get; set; }
        public string PlantCode { get; set; }
        public string PlantName { get; set; }
        public string ManufacturerPlantCode {get;set;}

        public Plant() { }

        public Plant(int manufacturerID, string plantCode)
        {
            using(var context = new RALDERIA.EltaVik.EntityDataModel.RALDERIAEntities())
            {
                var plant = context.dbo_spPlantSelectByManufacturerIDPlantCode(manufacturerID, plantCode).FirstOrDefault();
                // If no plant matches, the object keeps its defaults: IDs are 0 and strings are
                // null. On a matched row, a null manufacturer plant code becomes an empty string
                // and a null location ID becomes LocationID 0.
                if (plant != null)
                {
                    this.PlantID = plant.fdPlantID;
                    this.ManufacturerID = plant.fdManufacturerID;
                    this.PlantCode = plant.fdPlantCode;
                    this.ManufacturerPlantCode = plant.fdManufacturerPlantCode ?? string.Empty;
                    this.PlantName = plant.fdPlantName;
                    this.LocationID = plant.fdLocationID == null ? 0 : plant.fdLocationID.GetValueOrDefault();
                }
            }
        }
    }
}

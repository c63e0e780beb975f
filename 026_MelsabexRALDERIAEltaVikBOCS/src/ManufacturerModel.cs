/*
 * Looks up manufacturer models through stored procedures: the full model list, or the model code
 * and model year for one VIN. Each call opens and disposes its own context.
 */
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using System.Collections.Generic;
using System.Linq;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class ManufacturerModel
    {
        public static List<Melsabex.RALDERIA.EltaVik.Entity.spManufacturerModelFetchAll_Result> FetchAll()
        {
            using (var context = new RALDERIA.EltaVik.EntityDataModel.RALDERIAEntities())
            {
                return context.spManufacturerModelFetchAll().ToList();
            }
        }

        public string FetchModelCodeByVIN(string VIN)
        {
            // FetchOrDefault's result always overwrites this empty string, so the method returns
            // null, not an empty string, when the VIN matches no row.
            string modelCode = "";
            using (RALDERIAEntities dataModel = new RALDERIAEntities())
            {
                modelCode = dataModel.spManufacturerModelFetchVINModelByVIN(VIN).FirstOrDefault();
            }
            return modelCode;
        }


        public string FetchModelYearByVIN(string VIN)
        {
            string modelYear = "";
            using (RALDERIAEntities dataModel = new RALDERIAEntities())
            {
                // This holds the year string; it is null when there is no match.
                modelYear = dataModel.spManufacturerModelFetchVINYearByVIN(VIN).FirstOrDefault();
            }
            return modelYear;
        }


    }
}

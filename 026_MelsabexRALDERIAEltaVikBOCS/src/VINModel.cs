/*
 * Loads one vehicle model row through a stored procedure, either by numeric ID or by model code
 * plus manufacturer, and copies its columns into plain properties. A static helper reads only the
 * weight for a code and manufacturer pair. Each call creates and disposes its own RALDERIAEntities
 * context, so no connection or state is kept between calls or instances.
 */
using System.Linq;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class VINModel
    {
        public int VINModelID { get; set; }
        public string VINModelCode { get; set; }
        public int? Weight { get; set; }
        public int? Height { get; set; }
        public int? Width { get; set; }
        public int? Length { get; set; }
        public string VINModelName { get; set; }
        public int? WeightUnitID { get; set; }
        public string WeightUnitCode { get; set; }
        public int ManufacturerID { get; set; }
        public string ManufacturerName { get; set; }

        /// <summary>
        /// Using VINModelID as a parameter
        /// </summary>
        /// <param name="vinModelID"></param>
        public VINModel(int vinModelID)
        {
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                // FirstOrDefault gives null when no row matches, and then every property keeps its
                // default: IDs stay 0 and strings and nullable sizes stay null.
                Entity.dbo_spVINModelSelectByVINModelID_Result sp = context.dbo_spVINModelSelectByVINModelID(vinModelID).FirstOrDefault();
                if (sp != null)
                {
                    VINModelID = sp.fdVINModelID;
                    VINModelCode = sp.fdVINModel;
                    Weight = sp.fdWeightValue;
                    Height = sp.fdHeight;
                    Width = sp.fdWidth;
                    Length = sp.fdLength;
                    VINModelName = sp.fdVINModelName;
                    WeightUnitID = sp.fdWeightUnitID;
                    // A null unit code becomes an empty string, so WeightUnitCode is null only
                    // when no row was found at all.
                    WeightUnitCode = sp.fdWeightUnitCode ?? string.Empty;
                    ManufacturerID = sp.fdManufacturerID;
                    ManufacturerName = sp.fdManufacturerName;
                }
            }
        }

        /// <summary>
        /// Using VINModel and ManufacturerID as parameters
        /// </summary>
        /// <param name="vinModel"></param>
        /// <param name="manufacturerID"></param>
        public VINModel(string vinModel, int manufacturerID)
        {
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                // Same column mapping as the ID constructor, but the row is matched on the model
                // code and manufacturer together.
                Entity.dbo_spVINModelSelectByVINModelManufacturerID_Result sp = context.dbo_spVINModelSelectByVINModelManufacturerID(vinModel, manufacturerID).FirstOrDefault();
                if (sp != null)
                {
                    VINModelID = sp.fdVINModelID;
                    VINModelCode = sp.fdVINModel;
                    Weight = sp.fdWeightValue;
                    Height = sp.fdHeight;
                    Width = sp.fdWidth;
                    Length = sp.fdLength;
                    VINModelName = sp.fdVINModelName;
                    WeightUnitID = sp.fdWeightUnitID;
                    WeightUnitCode = sp.fdWeightUnitCode ?? string.Empty;
                    ManufacturerID = sp.fdManufacturerID;
                    ManufacturerName = sp.fdManufacturerName;
                }
            }
        }

        /// <summary>
        /// Static method using VINModelManufacturer to get WeightValue
        /// </summary>
        /// <param name="vinModel"></param>
        /// <param name="manufacturerID"></param>
        /// <returns></returns>
        public static int SelectWeightByVINModelManufacturerID(int manufacturerID, string vinModel)
        {
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                // FirstOrDefault over nullable ints yields null on an empty result, so .Value
                // throws InvalidOperationException when no row or no weight is found, rather than
                // returning 0.
                int weightValue = context.dbo_spVINModelSelectWeightByVINModelManufacturerID(manufacturerID, vinModel).FirstOrDefault().Value;
                return weightValue;
            }
        }

    }
}

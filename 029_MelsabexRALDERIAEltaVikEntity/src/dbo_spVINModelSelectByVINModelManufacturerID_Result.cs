/*
 * Mirrors dbo_spVINModelSelectByVINModelID_Result property for property, with the same eleven
 * names, types and order. The two classes share no base type, so turning one into the other means
 * copying each property.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class dbo_spVINModelSelectByVINModelManufacturerID_Result
    {
        public int fdVINModelID { get; set; }
        public string fdVINModel { get; set; }
        public Nullable<int> fdWeightValue { get; set; }
        public Nullable<int> fdHeight { get; set; }
        public Nullable<int> fdWidth { get; set; }
        public Nullable<int> fdLength { get; set; }
        public string fdVINModelName { get; set; }
        public Nullable<int> fdWeightUnitID { get; set; }
        public string fdWeightUnitCode { get; set; }
        public int fdManufacturerID { get; set; }
        public string fdManufacturerName { get; set; }
    }
}

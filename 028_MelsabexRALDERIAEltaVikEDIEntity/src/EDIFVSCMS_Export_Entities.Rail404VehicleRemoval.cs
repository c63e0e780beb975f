/*
 * Each method runs a named stored procedure through the context's ExecuteFunction and returns its
 * results as nullable ints. Each wraps its one nullable int argument in an ObjectParameter named
 * for the procedure's parameter.
 */
namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    using System;
    using System.Data.Objects;

    public partial class EDIFVSCMS_Export_Entities : BaseContext
    {
        public ObjectResult<Nullable<int>> export_spRailCarrierShipmentInformation404VehicleStageDelete(Nullable<int> vehicleStageID)
        {
            ObjectParameter vehicleStageIDParameter;
            if (vehicleStageID.HasValue)
            {
                vehicleStageIDParameter = new ObjectParameter("VehicleStageID", vehicleStageID);
            }
            else
            {
                // A null ID gets a parameter built from the type alone, so it stays typed as int
                // but carries a null value.
                vehicleStageIDParameter = new ObjectParameter("VehicleStageID", typeof(int));
            }

            // The returned ObjectResult can be enumerated only once.
            return this.ExecuteFunction<Nullable<int>>("export_spRailCarrierShipmentInformation404VehicleStageDelete", vehicleStageIDParameter);
        }

        public ObjectResult<Nullable<int>> export_spRailCarrierShipmentInformation404VehicleStageSelectRemovedByRailcarID(Nullable<int> railcarStageID)
        {
            ObjectParameter railcarStageIDParameter;
            if (railcarStageID.HasValue)
            {
                railcarStageIDParameter = new ObjectParameter("RailcarStageID", railcarStageID);
            }
            else
            {
                // A null railcar stage ID is passed as a typed null, as in the delete method
                // above.
                railcarStageIDParameter = new ObjectParameter("RailcarStageID", typeof(int));
            }

            return this.ExecuteFunction<Nullable<int>>("export_spRailCarrierShipmentInformation404VehicleStageSelectRemovedByRailcarID", railcarStageIDParameter);
        }
    }
}

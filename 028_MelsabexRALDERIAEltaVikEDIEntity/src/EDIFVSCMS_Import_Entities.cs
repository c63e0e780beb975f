/*
 * Runs four stored procedures for rail car and vehicle staging records through the context's
 * ExecuteFunction. Each method wraps every argument in a named ObjectParameter. A null argument
 * becomes a typed parameter with no value. The method then executes the named function import and
 * returns its rows as an ObjectResult. The methods share no state of their own beyond the context
 * they run on.
 */
namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    using System;
    using System.Data.Objects;

    public partial class EDIFVSCMS_Import_Entities : BaseContext
    {
        /// <summary>
        /// Returns the rows that import_spSelrozo417RailCarStageSelectByID maps to its result type.
        /// The result is an ObjectResult, so it can be enumerated only once.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spSelrozo417RailCarStageSelectByID_Result> import_spSelrozo417RailCarStageSelectByID(Nullable<int> selrozo417RailCarStageID)
        {

            ObjectParameter selrozo417RailCarStageIDParameter;

            // A null ID still sends a parameter. Because it is built from typeof(int), the
            // procedure receives a database null of the right type rather than no parameter at
            // all.
            if (selrozo417RailCarStageID.HasValue)
            {
                // The parameter name must match the procedure parameter in the model's function
                // import, or the call fails at run time.
                selrozo417RailCarStageIDParameter = new ObjectParameter("Selrozo417RailCarStageID", selrozo417RailCarStageID);
            }
            else
            {
                selrozo417RailCarStageIDParameter = new ObjectParameter("Selrozo417RailCarStageID", typeof(int));
            }


            return this.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spSelrozo417RailCarStageSelectByID_Result>("import_spSelrozo417RailCarStageSelectByID", selrozo417RailCarStageIDParameter);
        }

        /// <summary>
        /// Inserts one vehicle stage row under a rail car stage and returns whatever single
        /// nullable decimal value the procedure yields per result row.
        /// </summary>
        public ObjectResult<Nullable<decimal>> import_spSelrozo417VehicleStageInsert(Nullable<int> selrozo417RailCarStageID, string vIN, string vehicleDeckPositionCode, string dealerCode)
        {

            ObjectParameter selrozo417RailCarStageIDParameter;

            if (selrozo417RailCarStageID.HasValue)
            {
                selrozo417RailCarStageIDParameter = new ObjectParameter("Selrozo417RailCarStageID", selrozo417RailCarStageID);
            }
            else
            {
                selrozo417RailCarStageIDParameter = new ObjectParameter("Selrozo417RailCarStageID", typeof(int));
            }


            ObjectParameter vINParameter;

            // The three string arguments follow the same rule as the ID. A null string becomes an
            // untyped-value string parameter, while an empty string is passed as given.
            if (vIN != null)
            {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }


            ObjectParameter vehicleDeckPositionCodeParameter;

            if (vehicleDeckPositionCode != null)
            {
                vehicleDeckPositionCodeParameter = new ObjectParameter("VehicleDeckPositionCode", vehicleDeckPositionCode);
            }
            else
            {
                vehicleDeckPositionCodeParameter = new ObjectParameter("VehicleDeckPositionCode", typeof(string));
            }


            ObjectParameter dealerCodeParameter;

            if (dealerCode != null)
            {
                dealerCodeParameter = new ObjectParameter("DealerCode", dealerCode);
            }
            else
            {
                dealerCodeParameter = new ObjectParameter("DealerCode", typeof(string));
            }


            // All four parameters go to the procedure by name, so each name string above must stay
            // in step with the function import.
            return this.ExecuteFunction<Nullable<decimal>>("import_spSelrozo417VehicleStageInsert", selrozo417RailCarStageIDParameter, vINParameter, vehicleDeckPositionCodeParameter, dealerCodeParameter);
        }

        /// <summary>
        /// Fetches rail car stage records that the procedure treats as unprocessed, limited by
        /// maxRetryCount. Passing null leaves that limit as a database null.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spSelrozo417RailCarSelectUnprocessedRecords_Result> import_spSelrozo417RailCarSelectUnprocessedRecords(Nullable<int> maxRetryCount)
        {

            ObjectParameter maxRetryCountParameter;

            if (maxRetryCount.HasValue)
            {
                maxRetryCountParameter = new ObjectParameter("MaxRetryCount", maxRetryCount);
            }
            else
            {
                maxRetryCountParameter = new ObjectParameter("MaxRetryCount", typeof(int));
            }


            return this.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spSelrozo417RailCarSelectUnprocessedRecords_Result>("import_spSelrozo417RailCarSelectUnprocessedRecords", maxRetryCountParameter);
        }

        /// <summary>
        /// Lists the vehicles the procedure links to one rail car stage ID. This is the read-side
        /// counterpart of the vehicle insert above.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spSelrozo417VehiclesSelectByRailCarStageID_Result> import_spSelrozo417VehiclesSelectByRailCarStageID(Nullable<int> selrozo417RailCarStageID)
        {

            ObjectParameter selrozo417RailCarStageIDParameter;

            if (selrozo417RailCarStageID.HasValue)
            {
                selrozo417RailCarStageIDParameter = new ObjectParameter("Selrozo417RailCarStageID", selrozo417RailCarStageID);
            }
            else
            {
                selrozo417RailCarStageIDParameter = new ObjectParameter("Selrozo417RailCarStageID", typeof(int));
            }


            // The ObjectResult is returned as is, so the caller must enumerate it while this
            // context is still alive.
            return this.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spSelrozo417VehiclesSelectByRailCarStageID_Result>("import_spSelrozo417VehiclesSelectByRailCarStageID", selrozo417RailCarStageIDParameter);
        }
    }
}

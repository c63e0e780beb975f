/*
 * Runs the mapped stored-procedure function import through the Entity Framework context, passing
 * an optional integer ID and returning typed result rows.
 */
namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    using System;
    using System.Data.Objects;
    using System.Data.Objects.DataClasses;
    using Melsabex.RALDERIA.EltaVik.EDI.Entity;

    public partial class EDIFVSCMS_Import_Entities : BaseContext
    {
        public ObjectResult<import_spGeneric417RailCarStageSelectByID_Result> import_spGeneric417RailCarStageSelectByID(Nullable<int> generic417RailCarStageID)
        {
            // A null ID still needs a typed parameter, so the type-only constructor supplies an
            // int-typed null value.
            var generic417RailCarStageIDParameter = generic417RailCarStageID.HasValue ?
                new ObjectParameter("Generic417RailCarStageID", generic417RailCarStageID) :
                new ObjectParameter("Generic417RailCarStageID", typeof(int));

            // The returned ObjectResult reads rows from the database as it is enumerated and can
            // be enumerated only once.
            return this.ExecuteFunction<import_spGeneric417RailCarStageSelectByID_Result>("import_spGeneric417RailCarStageSelectByID", generic417RailCarStageIDParameter);
        }
    }
}

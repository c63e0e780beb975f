/*
 * Load vehicle whose validation looks itself up by the inner vehicle's ID, marks itself validated,
 * and then defers to the base check; setBaseProperties only assigns the entity.
 */
namespace Melsabex.RALDERIA.EltaVik.BO
{
    using Melsabex.RALDERIA.EltaVik.BusinessEntity;
    using Melsabex.RALDERIA.EltaVik.DA;

    public class TalvedexLoadVehicle : LoadVehicle
    {
        public TalvedexLoadVehicle(LoadVehicleType enumLoadVehicleType)
            : base(enumLoadVehicleType)
        {
        }

        public override void validateAdditionToLoad(int intLoadID)
        {
            this.findByVehicleID(this.innerVehicle.Properties.VehicleID);

            // The flag is set before the base validation runs, so the base check already sees it
            // as true.
            this.Properties.AddToLoadValidated = true;           
            base.validateAdditionToLoad(intLoadID);
        }

        public override void setBaseProperties(Melsabex.RALDERIA.EltaVik.BusinessEntity.LoadVehicle objLVBase)
        {
            base.Properties = objLVBase;
        }
    }
}

/*
 * Load vehicle used by GenericLoad. Its constructors pass straight to LoadVehicle, and
 * setBaseProperties assigns the base entity and then has the properties object copy from it.
 */
using Melsabex.RALDERIA.EltaVik.BusinessEntity;
using Melsabex.RALDERIA.EltaVik.DA;

namespace Melsabex.RALDERIA.EltaVik.BO
{
    public class GenericLoadVehicle : LoadVehicle
    {
        public GenericLoadVehicle(LoadVehicleType enumLoadVehicleType)
            : base(enumLoadVehicleType)
        {
        }

        public GenericLoadVehicle(int intLoadVehicleID, LoadVehicleType enumLoadVehicleType)
            : base(intLoadVehicleID, enumLoadVehicleType)
        {
        }

        public GenericLoadVehicle(Melsabex.RALDERIA.EltaVik.BusinessEntity.LoadVehicle objLVBE, LoadVehicleType enumLoadVehicleType)
            : base(objLVBE, enumLoadVehicleType)
        {
        }

        public override void setBaseProperties(Melsabex.RALDERIA.EltaVik.BusinessEntity.LoadVehicle objLVBase)
        {
            base.Properties = objLVBase;
            // Runs after the assignment, so it acts on the newly assigned properties, with the
            // same base entity as its source.
            Properties.createFromBase(objLVBase);
        }
    }
}

/*
 * Load subtype whose Add applies no checks of its own and hands every item straight to the base
 * Load.
 */
namespace Melsabex.RALDERIA.EltaVik.BO
{
    using Melsabex.RALDERIA.EltaVik.BusinessEntity;
    using Melsabex.RALDERIA.EltaVik.DA;

    public class TalvedexLoad : Load
    {
        public TalvedexLoad()
        {
        }
        public TalvedexLoad(int intLoadID)
            : base(intLoadID)
        {
        }

        public override int Add(LoadVehicle item)
        {
            return base.Add(item);
        }
    }
}

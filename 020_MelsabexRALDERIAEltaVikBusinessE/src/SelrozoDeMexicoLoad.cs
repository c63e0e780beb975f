/*
 * Load subtype that adds no members and is built through the Load base constructor.
 */
namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    public class SelrozoDeMexicoLoad:Load
    {
        #region constructors
        public SelrozoDeMexicoLoad():base()
        { }
        #endregion
    }
}

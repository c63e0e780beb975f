/*
 * Holds a shared factor for converting kilograms to pounds by multiplication.
 */
namespace Melsabex.Common.Constants
{
    public static class UnitConversion
    {
        public static readonly decimal KGTOLB = 2.20462262M;
    }
}

/*
 * Checks that InvoiceException holds one value, whether it is set through a BE.Load reference or a
 * BelviriaLoad reference, and that createFromBase copies it from a plain Load.
 */
using Xunit;
using BE = Melsabex.RALDERIA.EltaVik.BusinessEntity;

namespace Backend.Tests
{
    public class P020_EltaVikBusinessEntityTests
    {
        [Fact]
        public void BelviriaInvoiceExceptionIsOneValueThroughEitherReference()
        {
            BE.Load objLoad = new BE.BelviriaLoad();
            objLoad.InvoiceException = "short shipped";
            Assert.Equal("short shipped", ((BE.BelviriaLoad)objLoad).InvoiceException);

            var objCopy = new BE.BelviriaLoad();
            objCopy.createFromBase(new BE.Load { InvoiceException = "damaged" });
            Assert.Equal("damaged", objCopy.InvoiceException);
        }
    }
}

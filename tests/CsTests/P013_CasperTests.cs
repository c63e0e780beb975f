using System;
using Melsabex.Casper.EntityDataModel;
using Xunit;

namespace Backend.Tests
{
    public class P013_CasperTests
    {
        [Fact]
        public void ContextNeedsTheCasperEntitiesConnectionEntry()
        {
            var ex = Assert.Throws<ArgumentException>(() => new CasperEntities());
            Assert.Contains("named connection", ex.Message);
        }
    }
}

using System.Data.SqlClient;
using Melsabex.Transactions;
using Xunit;

namespace Backend.Tests
{
    public class P006_RalderiaDACSTests
    {
        [Fact]
        public void DataSetODSFetchReachesTheServer()
        {
            // DataSetODS must be a value GetData serves; otherwise it throws before connecting.
            using (new CnScope())
                Assert.ThrowsAny<SqlException>(() => Melsabex.RALDERIA.DA.AlertNotificationOptions.SelectODS(1));
        }
    }
}

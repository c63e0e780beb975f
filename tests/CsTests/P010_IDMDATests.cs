using System;
using System.Data.SqlClient;
using Melsabex.Transactions;
using Xunit;

namespace Backend.Tests
{
    public class P010_IDMDATests
    {
        [Fact]
        public void UnreachableIDMServerSurfacesToTheCaller()
        {
            var ex = Assert.ThrowsAny<Exception>(() => Melsabex.IDM.DA.VIN.VINCheck("1FTEW1E5XJFA00001"));
            Assert.Contains("connection scope", ex.Message);
            using (new CnScope())
                Assert.ThrowsAny<SqlException>(() => Melsabex.IDM.DA.VIN.GetVINHeaderIDByVIN("1FTEW1E5XJFA00001"));
        }
    }
}

using System;
using Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel;
using Xunit;

namespace Backend.Tests
{
    public class P028_EDIModelTests
    {
        [Fact]
        public void FacadeOpensNoContextUntilACallAndThenNeedsTheEDIFVSCMSEntitiesConnection()
        {
            using (var edi = new EDIFVSCMSEntities())
            {
                // No context exists yet, so setting the timeout looks up no connection entry.
                edi.CommandTimeout = 300;
                // The first call builds the export context, which reads the "EDIFVSCMSEntities"
                // entry this test configuration lacks.
                Assert.Throws<NullReferenceException>(() => edi.export_spLANRERIA127VehicleBayingOrderStageSelectByBatchID(1, 2));
            }
        }
    }
}

using System;
using System.Reflection;
using System.Runtime.Serialization;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Xunit;

namespace Backend.Tests
{
    public class P030_EltaVikModelTests
    {
        [Fact]
        public void FacadeOpensNoContextUntilACallAndThenNeedsTheRALDERIAEntitiesConnection()
        {
            using (var ralderia = new RALDERIAEntities())
            {
                // No context exists yet, so setting the timeout reads no connection entry.
                ralderia.CommandTimeout = 300;
                // The first call builds the dbo context, which reads the "RALDERIAEntities" entry
                // this test configuration lacks.
                Assert.Throws<NullReferenceException>(() => ralderia.spLoadVehicleUpdatePOD(1, DateTime.Now, DateTime.Now, 2));
            }
        }

        // No model metadata loads here, so the context is left unbuilt and placed in the facade.
        [Fact]
        public void TimeoutReachesAnOpenContextAndCallsGoToThatContext()
        {
            var ralderia = new RALDERIAEntities();
            var dbo = (RALDERIA_dbo_Entities)FormatterServices.GetUninitializedObject(typeof(RALDERIA_dbo_Entities));
            typeof(RALDERIAEntities).GetField("_RALDERIA_dbo_Entities_Instance", BindingFlags.NonPublic | BindingFlags.Instance).SetValue(ralderia, dbo);

            ralderia.CommandTimeout = 120;
            Assert.Equal(120, dbo.CommandTimeout);

            // The call fails inside the context it was given, not while building a new one.
            var ex = Record.Exception(() => ralderia.spEstimatedTransitTimeUpdateByID(1, 2, 3, 4, 5, "border", 1m, 2m, 3m, 6, null, null, null, null, "comment"));
            Assert.NotNull(ex);
            Assert.DoesNotContain("CreateConnection", ex.StackTrace);
            Assert.Contains("ExecuteFunction", ex.StackTrace);
        }
    }
}

/*
 * Tests ICMS helpers and external commands against a claim-hub service hosted in the test process.
 * ClaimHubFixture reads the first client endpoint from configuration, opens a FordService host at
 * that address and closes it on disposal. Through IClassFixture, every test in the class shares
 * that host, and its Records list shows what the hub has received.
 */
using System;
using System.Collections.Generic;
using System.Configuration;
using System.ServiceModel;
using System.ServiceModel.Configuration;
using ClaimHubService;
using Melsabex.RALDERIA.EltaVik.ICMS;
using Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService;
using Melsabex.RALDERIA.EltaVik.ICMS.ICMSExternalCommands;
using Melsabex.RALDERIA.EltaVik.ICMS.ICMSExternalCommands.ClaimHubFord;
using Xunit;

namespace Backend.Tests
{
    // Hosts the claim-hub stand-in at the address of the client endpoint in App.config.
    public sealed class ClaimHubFixture : IDisposable
    {
        public readonly FordService Hub;
        readonly ServiceHost host;

        public ClaimHubFixture()
        {
            var client = (ClientSection)ConfigurationManager.GetSection("system.serviceModel/client");
            // The hub instance comes back through the out parameter, and the host is kept so
            // Dispose can close it.
            host = FordService.Open(client.Endpoints[0].Address, out Hub);
        }

        public void Dispose() { host.Close(); }
    }

    public class P022_ICMSTests : IClassFixture<ClaimHubFixture>
    {
        const string Vin = "1FTFW1ET5DFC10312";
        readonly FordService hub;

        public P022_ICMSTests(ClaimHubFixture fixture) { hub = fixture.Hub; }

        [Fact]
        public void ListToXML_WritesAnIntListForTheProcedures()
        {
            var ids = new List<int> { 3, -1 };
            // Each int becomes an <int> element in list order inside <ArrayOfInt>, negatives
            // included.
            Assert.Equal("<ArrayOfInt><int>3</int><int>-1</int></ArrayOfInt>", ICMSUtilities.ListToXML(ids));
            // The extension-method form gives the same text as the static call.
            Assert.Equal(ICMSUtilities.ListToXML(ids), ids.ListToXML());
        }

        // Each command opens the configured client, then looks up the ramp location before it
        // calls the hub: a location that is no ID stops it there, and the hub gets nothing.
        [Theory]
        [InlineData(typeof(AddRecord))]
        [InlineData(typeof(UpdateRecord))]
        [InlineData(typeof(CloseRecord))]
        public void CommandsLookUpTheRampLocationBeforeCallingTheHub(Type commandType)
        {
            var command = (ICMSExternalCommand)Activator.CreateInstance(commandType);
            // Counting before and after, rather than expecting zero, keeps the check valid while
            // other tests share the same hub.
            int before = hub.Records.Count;
            // All three command types take the same argument list, so one call covers each type;
            // "not-an-id" is the ramp location argument.
            Assert.Throws<FormatException>(() => command.Execute(1, 10, 2, DateTime.Today, "A", "B", DateTime.Today, 100m, "D", "RAMP1", "not-an-id", "MI", Vin,
                "2013", "Ford", "F150", "Red", "Lot", "1 Main", "", "Detroit", "MI", "48201", DateTime.Today, "Dent", "P", DateTime.Today, "N", Guid.NewGuid(), 50m, "u", "p"));
            Assert.Equal(before, hub.Records.Count);
        }
    }
}

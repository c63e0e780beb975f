/*
 * Tests the ICMS web service pieces that run without SQL Server. User and Service build UserData
 * and ICMS with GetUninitializedObject, so no constructor runs, and set their private privileges
 * and active user by reflection. The tests cover the credential validator, the two-privilege rule,
 * echo and poll through a prepared service, a fault for a caller with no credentials on a live
 * host, and the WSDL documentation of the contract.
 */
using System;
using System.Linq;
using System.Reflection;
using System.Runtime.Serialization;
using System.ServiceModel;
using System.ServiceModel.Description;
using ICMSInterfaceLib;
using Xunit;

namespace Backend.Tests
{
    // No SQL Server here: the validator's logon read, the user's privileges and every record lookup
    // need it, so the tests give ICMS a user with known privileges and stop before the database.
    public class P011_ICMSTests
    {
        static UserData User(params string[] privileges)
        {
            // No constructor runs, so every field stays default except the privileges set below.
            UserData user = (UserData)FormatterServices.GetUninitializedObject(typeof(UserData));
            // Privileges is non-public and found by name; if it is renamed, GetProperty returns
            // null and the test fails with a NullReferenceException.
            typeof(UserData).GetProperty("Privileges", BindingFlags.NonPublic | BindingFlags.Instance)
                .SetValue(user, privileges.Select(p => new Privilege { PrivilegeName = p }).ToList());
            return user;
        }

        static ICMS Service(UserData user)
        {
            // As with UserData, only the private activeUser field is set, so calls that need other
            // state would fail.
            ICMS service = (ICMS)FormatterServices.GetUninitializedObject(typeof(ICMS));
            typeof(ICMS).GetField("activeUser", BindingFlags.NonPublic | BindingFlags.Instance).SetValue(service, user);
            return service;
        }

        [Theory]
        [InlineData(null, "secret")]
        [InlineData("claims", " ")]
        public void Validator_RefusesMissingCredentials(string user, string password)
        {
            // A null user name and a password of one space are both refused with the same message
            // before any database read.
            var fault = Assert.Throws<FaultException>(() => new RALDERIAUserNamePasswordValidator().Validate(user, password));
            Assert.Equal("User name and password must be provided", fault.Message);
        }

        [Fact]
        public void Validator_LogonCheckReachesTheDatabase()
        {
            // Without SQL Server the logon read throws; the client gets a plain fault without the exception's detail.
            var fault = Assert.Throws<FaultException>(() => new RALDERIAUserNamePasswordValidator().Validate("claims", "secret"));
            // The message ends right after ": ", showing the exception's own text is left out of
            // the fault.
            Assert.Equal("Unhandled exception was thrown in user validation: ", fault.Message);
        }

        [Theory]
        [InlineData(true, "FVS ICWS Echo", "FVS Intransit Claims Web Service")]
        [InlineData(false, "FVS ICWS Echo")]
        [InlineData(false, "FVS Intransit Claims Web Service")]
        [InlineData(true, "FVS ICWS Echo", "fvs icws echo", "FVS Intransit Claims Web Service")]
        public void HasPrivilege_NeedsTheOperationAndTheWebServicePrivilege(bool expected, params string[] privileges)
        {
            // Each privilege alone is not enough; both together are. The last case shows an extra
            // lower-case copy of a name does not stop the match.
            Assert.Equal(expected, User(privileges).HasPrivilege(UserData.UserPrivileges.FVS_ICWS_Echo));
        }

        [Fact]
        public void Echo_ReturnsTheString()
        {
            // The user holds the echo operation privilege and the web-service privilege, which the
            // HasPrivilege cases show are both needed.
            var result = Service(User("FVS ICWS Echo", "FVS Intransit Claims Web Service")).echo("hello");
            Assert.Equal(ReturnCode.OK, result.Status);
            // Only the end is checked, since the text before " : hello" is not fixed by this test.
            Assert.EndsWith(" : hello", result.Value);
        }

        [Fact]
        public void PollRecord_WithoutPrivilege_IsDenied()
        {
            // The same user holds only the echo privileges, so poll is refused before any record
            // lookup reaches the database.
            var result = Service(User("FVS ICWS Echo", "FVS Intransit Claims Web Service")).pollRecord(1);
            Assert.Equal(ReturnCode.USER_DOES_NOT_HAVE_PRIVILEGE, result.Status);
            Assert.StartsWith("Poll was denied", result.Message);
        }

        [Fact]
        public void UnauthenticatedCaller_GetsAFault()
        {
            // Fixed loopback port 18745, which must be free while the test runs.
            var address = new Uri("http://127.0.0.1:18745/ICMS.svc");
            var host = new ServiceHost(typeof(ICMS), address);
            // Plain BasicHttpBinding sends no user name or password, so the service has no active
            // user to act for.
            host.AddServiceEndpoint(typeof(IICMS), new BasicHttpBinding(), "");
            host.Open();
            try
            {
                var factory = new ChannelFactory<IICMS>(new BasicHttpBinding(), new EndpointAddress(address));
                // ThrowsAny also accepts the generic FaultException<T> subclasses.
                Assert.ThrowsAny<FaultException>(() => factory.CreateChannel().echo("hello"));
            }
            finally { host.Close(); }
        }

        [Fact]
        public void Wsdl_CarriesTheDocumentation()
        {
            var exporter = new WsdlExporter();
            // Only the contract is exported, so no endpoint or host is needed.
            exporter.ExportContract(ContractDescription.GetContract(typeof(IICMS)));
            // Single throws unless exactly one port type named IICMS comes out of the generated
            // documents.
            var portType = exporter.GeneratedWsdlDocuments.Cast<System.Web.Services.Description.ServiceDescription>()
                .SelectMany(d => d.PortTypes.Cast<System.Web.Services.Description.PortType>()).Single(p => p.Name == "IICMS");
            Assert.Equal("The IICMS contract provides Intransit Claims management services", portType.Documentation);
            var echo = portType.Operations.Cast<System.Web.Services.Description.Operation>().Single(o => o.Name == "echo");
            Assert.Contains("str: String to return", echo.Documentation);
        }
    }
}

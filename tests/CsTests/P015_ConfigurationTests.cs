/*
 * Checks the configuration lookup order against values in the test run's config: appSettings
 * first, then a named section, then the enterprise section.
 */
using System;
using Xunit;
using Cfg = Melsabex.Configuration.ConfigurationManager;

namespace Backend.Tests
{
    public class P015_ConfigurationTests
    {
        [Fact]
        public void AppSettingsEx_ReadsAppSettingsBeforeTheSections()
        {
            Assert.Equal("local-value", Cfg.AppSettingsEx("LocalKey"));
        }

        [Fact]
        public void AppSettingsEx_FallsBackToNamedSectionThenEnterprise()
        {
            // InBoth is in the named section and the enterprise section, and the named section's
            // value wins.
            Assert.Equal("custom-value", Cfg.AppSettingsEx("InBoth"));
            Assert.Equal("from-enterprise", Cfg.AppSettingsEx("EnterpriseOnly"));
        }

        [Fact]
        public void MissingOrBlankRequiredValuesThrow()
        {
            // The second argument decides a missing key: with false a missing or blank value
            // throws, with true a missing key gives null.
            Assert.Throws<Exception>(() => Cfg.AppSettings("NoSuchKey", false));
            Assert.Throws<Exception>(() => Cfg.AppSettings("BlankKey", false));
            Assert.Null(Cfg.AppSettings("NoSuchKey", true));
            Assert.Throws<Exception>(() => Cfg.GetConfig("MELSABEX/Missing", "x", false));
        }
    }
}

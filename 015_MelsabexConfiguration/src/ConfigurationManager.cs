using System;
using System.Configuration;
using System.Collections.Specialized;

namespace Melsabex.Configuration
{
    /// <summary>
    /// Class for accessing machine.config & web.config appSettings
    /// </summary>
    public class ConfigurationManager
    {
        /// <summary>
        /// This is the default section path, used whenever no custom section is named or the custom
        /// section gives no value.
        /// </summary>
        private const string enterpriseConfigurationSection = "MELSABEX/Melsabex.Enterprise";

        /// <summary>
        /// Get appSettings value by key from the configuration file hierarchy. 
        /// Makes sure that .Config file exists, key exists and that value is not empty string.
        /// If not throws exception!
        /// </summary>
        /// <param name="key">key name</param>
        /// <param name="isOptional">Flag to indicate if value for the given key is optional</param>
        /// <returns>string value of appSettings key from the hierarchy</returns>
        public static string AppSettings(string key, bool isOptional)
        {
            NameValueCollection appSettings = System.Configuration.ConfigurationManager.AppSettings;
            string value = string.Empty;
            string machineSectionName = string.Empty;

            if (appSettings == null)
            {
                if (!isOptional)
                {
                    throw new Exception("Make sure that <appSettings> exists in Web.config or App.config or Machine.config!");
                }
            }
            else
            {

                //Try with regular approach
                value = appSettings[key];

                // The section fallback runs only when the key is absent or blank here, so a
                // non-empty local appSettings value always wins over the named machine section.
                if (string.IsNullOrEmpty(value))
                {
                    // This appSettings key names a section to search; when it is absent or empty,
                    // no fallback happens and the original null or empty value goes on to the
                    // checks below.
                    machineSectionName = appSettings["Machine.Config.SectionName"];

                    if (!string.IsNullOrEmpty(machineSectionName))
                    {
                        //Fetch from Machine.Config secion
                        value = GetConfig(machineSectionName, key, true);
                    }
                }

                if (!isOptional)
                {
                    // Null means the key was not found anywhere, while an empty string means it
                    // was present but blank, so each gets its own message.
                    if (value == null)
                    {
                        throw new Exception("Make sure that appSettings->" + key +
                            " exists in Web.config or App.config or Machine.config!");
                    }

                    if (value == string.Empty)
                    {
                        throw new Exception("Empty string is not allowed as a value of appSettings->" + key +
                            " in Web.config or App.config or Machine.config!");
                    }
                }

            }

            // When optional, this can be null if the key is absent, or empty if appSettings itself
            // is missing or the value is blank.
            return value;
        }

        /// <summary>
        /// Get appSettings value by key from the configuration file hierarchy. 
        /// </summary>
        /// <param name="key">key name</param>
        public static string AppSettings(string key)
        {
            return AppSettings(key, false);
        }

        /// <summary>
        /// Use this method to access appSettings from the Machine.Config file section if 
        /// Machine.COnfig.SectionName appSettings key if oresent in Web.Config/App.config .
        /// Getting these values (Such as DB Server, User name, password etc.. centralized 
        /// helps in easily switching between the environments
        /// </summary>
        /// <param name="key"></param>
        /// <param name="isOptional"></param>
        /// <returns></returns>
        public static string AppSettingsEx(string key, bool isOptional)
        {
            string value = AppSettings(key, true);

            if (value == string.Empty || value == null)
            {
                // This is read as optional so that a missing key sends the lookup to the
                // enterprise section instead of throwing.
                string machineSection = AppSettings("Machine.Config.SectionName", true);

                // Only an empty or missing section name selects the default enterprise section;
                // any other value is treated as a custom section that still falls back to the
                // enterprise one.
                if (machineSection != string.Empty && machineSection != null)
                {
                    //If Machine.Config.SectionName exits in App.Config/Web.Config
                    value = GetConfigEx(machineSection, key, isOptional);
                }
                else
                {
                    //Else use the default MELSABEX/Melsabex.Enterprise section is Machine.Config 
                    value = GetConfig(enterpriseConfigurationSection, key, isOptional);
                }
            }
            return value;
        }

        /// <summary>
        /// Use this method to access appSettings from the Machine.Config file section if 
        /// Machine.COnfig.SectionName appSettings key if oresent in Web.Config/App.config .
        /// Getting these values (Such as DB Server, User name, password etc.. centralized 
        /// helps in easily switching between the environments
        /// </summary>
        /// <param name="key"></param>
        /// <returns></returns>
        public static string AppSettingsEx(string key)
        {
            return AppSettingsEx(key, false);
        }

        /// <summary>
        /// Get configuration value from a given configuration section.
        /// Makes sure that Machine.config file exists, configuration section exists, key exists, and that the value 
        /// is not an empty string, if not throws exception!
        /// </summary>
        /// <param name="sectionName">Configuration section to read from</param>
        /// <param name="key">key name</param>
        /// <param name="isOptional">if value for this key is optional</param>
        public static string GetConfig(string sectionName, string key, bool isOptional)
        {
            // The cast needs the section handler to produce a NameValueCollection; a section of
            // any other type raises an InvalidCastException here instead of the messages below.
            NameValueCollection machineSettings = (NameValueCollection)(System.Configuration.ConfigurationManager.GetSection(sectionName));
            // The empty default is what an optional call returns when the section is missing; a
            // missing key in an existing section returns null instead.
            string value = string.Empty;

            if (machineSettings == null)
            {
                if (!isOptional)
                {
                    throw new Exception("Make sure that " + sectionName + " exists in Machine.config or Web.Config or App.config!");
                }
            }
            else
            {
                // The NameValueCollection indexer returns null for an absent key, and the null
                // check below depends on this.
                value = machineSettings[key];

                if (!isOptional)
                {
                    if (value == null)
                    {
                        throw new Exception("Make sure that " + sectionName + "->" + key +
                            " exists in  Web.config or App.config or Machine.config!");
                    }

                    if (value == string.Empty)
                    {
                        throw new Exception("Empty string is not allowed as a value of " + sectionName + "->" + key +
                            " in Web.config or App.config or Machine.config!");
                    }
                }
            }

            return value;
        }

        /// <summary>
        /// Get configuration value from a given configuration section.
        /// </summary>
        /// <param name="sectionName">Configuration section to read from</param>
        /// <param name="key">key name</param>
        public static string GetConfig(string sectionName, string key)
        {
            return GetConfig(sectionName, key, false);
        }

        /// <summary>
        /// Gets configuration values  with the provied key from custom Section or the Default MELSABEX/MELSABEX.Enterprise 
        /// section from the .config file hierarchy
        /// </summary>
        /// <param name="sectionName">Configuration section to read from</param>
        /// <param name="key">key name</param>
        /// <param name="isOptional">if value for this key is optional</param>
        public static string GetConfigEx(string sectionName, string key, bool isOptional)
        {
            string value = string.Empty;
            // The custom section is always read as optional, so a missing section, missing key or
            // blank value falls through to the enterprise section. Only that second lookup honours
            // isOptional, so any exception names the enterprise section.
            value = GetConfig(sectionName, key, true);

            if (value == string.Empty || value == null)
            {
                value = GetConfig(enterpriseConfigurationSection, key, isOptional);
            }

            return value;

        }

        /// <summary>
        /// Gets configuration values  with the provied key from custom Section or the Default MELSABEX/MELSABEX.Enterprise 
        /// section from the .config file hierarchy
        /// </summary>
        /// <param name="sectionName">Configuration section to read from</param>
        /// <param name="key">key name</param>
        public static string GetConfigEx(string sectionName, string key)
        {
            return GetConfigEx(sectionName, key, false);
        }
    }
}

/*
 * Defines five flat row classes with fd-prefixed properties and no logic, so each is filled and
 * read only through its setters and getters. Properties declared Nullable may hold null, while
 * plain int, bool and DateTime properties default to 0, false and DateTime.MinValue when never
 * set.
 */
using System;

namespace Melsabex.Casper.Entity
{
    /// <summary>
    /// Required IDs, names and the create date sit beside optional communication, plugin and
    /// error-behavior IDs, which are the Nullable ones.
    /// </summary>
    public class dbo_spCasperEventTypeGetList_Result
    {
        #region Primitive Properties

        public int fdEventTypeID { get; set; }
        public string fdDescription { get; set; }
        public int fdFormID { get; set; }
        public string fdFormName { get; set; }
        public string fdEventTypeCode { get; set; }
        public string fdEventSubTypeControlCaption { get; set; }
        /// <summary>
        /// Declared as Nullable&lt;short&gt;, so it accepts only -32768 to 32767, and an int value
        /// needs an explicit cast.
        /// </summary>
        public Nullable<short> fdCommunicationTypeID { get; set; }
        public string fdCommunicationType { get; set; }
        public string fdWebServiceEndPoint { get; set; }
        public Nullable<int> fdPluginComponentID { get; set; }
        public string fdAssemblyName { get; set; }
        public Nullable<int> fdErrorBehaviorID { get; set; }
        public string fdErrorBehaviorName { get; set; }
        public DateTime fdCreateDate { get; set; }

        #endregion
    }

    /// <summary>
    /// Has the same first three properties, with matching names and types, as the fuller scanner
    /// profile row below.
    /// </summary>
    public class dbo_spScannerProfileFetchLookup_Result
    {
        #region Primitive Properties

        public int fdScannerProfileID { get; set; }
        public string fdScannerProfileCode { get; set; }
        public string fdDescription { get; set; }

        #endregion
    }

    public class dbo_spScannerProfileFetch_Result
    {
        #region Primitive Properties

        public int fdScannerProfileID { get; set; }
        public string fdScannerProfileCode { get; set; }
        public string fdDescription { get; set; }
        public bool fdRequireLogin { get; set; }
        /// <summary>
        /// Unlike fdRequireLogin, this flag is Nullable&lt;bool&gt;, so it can be true, false or
        /// null.
        /// </summary>
        public Nullable<bool> fdActive { get; set; }
        public int fdVersion { get; set; }
        public DateTime fdVersionDate { get; set; }
        public Nullable<int> fdLocationCounter { get; set; }
        public Nullable<int> fdCarrierCounter { get; set; }
        public Nullable<int> fdEventTypeCounter { get; set; }
        public Nullable<int> fdEventSubTypeCounter { get; set; }
        public Nullable<int> fdOptionCounter { get; set; }
        public Nullable<int> fdRegionID { get; set; }
        public string fdRegionName { get; set; }

        #endregion
    }

    public class spCasperComponentGetList_Result
    {
        #region Primitive Properties

        public int fdComponentID { get; set; }
        public string fdFullClassName { get; set; }
        public string fdAssemblyName { get; set; }
        public bool fdUseAssemblyFile { get; set; }
        public string fdAssemblyFileName { get; set; }
        public DateTime fdCreateDate { get; set; }

        #endregion
    }

    /// <summary>
    /// Keeps only the ID and code pair that the two other scanner profile row classes also carry.
    /// </summary>
    public class spScannerProfileFetchByEventTypeID_Result
    {
        #region Primitive Properties

        public int fdScannerProfileID { get; set; }
        public string fdScannerProfileCode { get; set; }

        #endregion
    }
}

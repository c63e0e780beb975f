/*
 * Holds shared cache settings: five increasing duration values (1, 5, 15, 30, 60) and a set of
 * cache key strings, each equal to its constant's own name.
 */
using System;
using System.Web;

namespace Melsabex.RALDERIA.EltaVik.Common.Cache {
    public sealed class CacheConstants {
        /// <summary>
        /// These are plain integers with no unit fixed here, though CacheHelper.Add reads its
        /// duration argument as minutes.
        /// </summary>
        public const Int32 DURATION_XSHORT = 1;
        public const Int32 DURATION_SHORT = 5;
        public const Int32 DURATION_MEDIUM = 15;
        public const Int32 DURATION_LONG = 30;
        public const Int32 DURATION_XLONG = 60;

        public const String IDM_DMG_AREA = "IDM_DMG_AREA";
        public const String IDM_DMG_AREASUB = "IDM_DMG_AREASUB";
        public const String IDM_DMG_CLAIM = "IDM_DMG_CLAIM";
        public const String IDM_DMG_CAUSE = "IDM_DMG_CAUSE";
        public const String IDM_DMG_SEVERITY = "IDM_DMG_SEVERITY";
        public const String IDM_DMG_SEVERITYSUB = "IDM_DMG_SEVERITYSUB";
        public const String IDM_DMG_TYPE = "IDM_DMG_TYPE";
        public const String IDM_DMG_TYPESUB = "IDM_DMG_TYPESUB";
    }
}

/*
 * Wraps the current request's ASP.NET cache with typed store, remove and read helpers; every call
 * goes through HttpContext.Current, so each needs a live request context.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Web;
using System.Web.Caching;
using System.Security.Cryptography;

namespace Melsabex.RALDERIA.EltaVik.Common.Cache {
    public static class CacheHelper {
        public static void Add<T>(T obj, String key, Int32 minutes) {
            // Insert replaces any entry under the same key; expiry is absolute, counted from the
            // local clock, and reading the entry never extends it.
            HttpContext.Current.Cache.Insert(key, obj, null, DateTime.Now.AddMinutes(minutes), System.Web.Caching.Cache.NoSlidingExpiration);
        }
        public static void Clear(String key) {
            HttpContext.Current.Cache.Remove(key);
        }
        public static void ClearAll() {
            IDictionaryEnumerator CacheEnum = HttpContext.Current.Cache.GetEnumerator();
            while (CacheEnum.MoveNext()) {
                HttpContext.Current.Cache.Remove(CacheEnum.Key.ToString());
            }
        }
        public static Boolean Exists(String key) {
            return HttpContext.Current.Cache[key] != null;
        }
        public static Boolean Get<T>(String key, out T value) {
            try {
                if (!Exists(key)) {
                    value = default(T);
                    return false;
                }
                value = (T)HttpContext.Current.Cache[key];
            } catch {
                value = default(T);
                return false;
            }
            return true;
        }
    }
}

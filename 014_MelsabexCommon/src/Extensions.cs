/*
 * Adds stateless extension helpers that turn arrays, bytes, time spans, table columns and lists
 * into strings, values or tables, plus a reflection-based comparer that sorts by a named property.
 * Several helpers treat null and DBNull as the same empty value. IsSameAs counts the two as equal,
 * To maps both to a default, ToDBNull maps defaults back to DBNull, and ToDataSet stores null
 * properties as DBNull. The array join reuses the object ToString overload, so null elements
 * become empty text.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Reflection;
using System.Text;

namespace Melsabex.Common
{
    public static class Extensions
    {
        /// <summary>
        /// Joins the element strings with strSeparator placed only between elements, so {1, null,
        /// 3} with "," gives "1,,3"; a null element becomes empty text and a null or empty array
        /// gives an empty string.
        /// </summary>
        public static string ToString(this Array aryObject, string strSeparator)
        {
            StringBuilder builder = new StringBuilder();

            if (aryObject != null)
            {
                if (aryObject.Length > 0)
                {
                    // The first element is written without a separator so the loop below can
                    // prefix every later one.
                    builder.Append(ToString(aryObject.GetValue(0), ""));
                }
                for (int i = 1; i < aryObject.Length; i++)
                {
                    builder.Append(strSeparator + ToString(aryObject.GetValue(i), ""));
                }
            }

            return builder.ToString(0, builder.Length);
        }

        /// <summary>
        /// Decodes the bytes as ASCII; with the default decoder, bytes above 127 come out as '?'.
        /// </summary>
        public static string ToStringASCII(this byte[] inputByteArray)
        {
            ASCIIEncoding AE = new ASCIIEncoding();
            return AE.GetString(inputByteArray);
        }

        /// <summary>
        /// Gives the TimeSpan's default text, e.g. start 10:00 and end 11:30:05 yield "01:30:05";
        /// an end before the start yields a leading minus sign.
        /// </summary>
        public static string ToElapsedString(this DateTime dtmSourceStart, DateTime dtmEnd)
        {
            return (dtmEnd - dtmSourceStart).ToString();
        }
        /// <summary>
        /// Returns the object's string, or the default when the object is null
        /// </summary>
        public static string ToString(this object obj, string strDefault)
        {
            string strResult = strDefault;
            if (obj != null)
            {
                strResult = obj.ToString();
            }
            return strResult;
        }

        /// <summary>
        /// Compares loosely across types: null and DBNull match each other, value types and strings
        /// are compared by parsed content, and other reference types fall back to object.Equals.
        /// </summary>
        public static bool IsSameAs(this object objA, object objB)
        {
            bool blnResult = false;

            //Two nulls are the same
            if (objA == null || objA == DBNull.Value)
            {
                if (objB == null || objB == DBNull.Value)
                {
                    blnResult = true;
                    return blnResult;
                }
            }

            // Here at most one side is null; a DBNull on either side with a value type or string
            // on the other falls through and is compared as its empty text, so it matches an empty
            // string.
            if (objA == null || objB == null)
            {
                return blnResult;
            }

            //Conver both objects to a same type
            if (objA.GetType().IsValueType || objB.GetType().IsValueType || objA is string || objB is string)
            {   
                //Make both objects string and uppercase and trim trailing and leading whitespaces
                string strA = objA.ToString().ToUpper().Trim();
                string strB = objB.ToString().ToUpper().Trim();
                
                // The parse attempts run in a fixed order (decimal, double, DateTime, bool) and
                // the first type that both strings parse as decides the result, e.g. 5 and "5.00"
                // are equal as decimals.
                decimal decA;
                decimal decB;
                if(decimal.TryParse(strA, out decA) && decimal.TryParse(strB, out decB))
                {
                    if (decA == decB) blnResult = true;
                }
                else
                {
                    // Reached when either side fails decimal parsing; double also accepts
                    // exponents, so "1E2" and 100 compare equal here.
                    double dblA;
                    double dblB;
                    if (double.TryParse(strA, out dblA) && double.TryParse(strB, out dblB))
                    {
                        if (dblA == dblB) blnResult = true;
                    }
                    else
                    {
                        DateTime dtmA;
                        DateTime dtmB;
                        if (DateTime.TryParse(strA, out dtmA) && DateTime.TryParse(strB, out dtmB))
                        {
                            if (dtmA == dtmB) blnResult = true;
                        }
                        else
                        {
                            // bool.TryParse ignores case, so the upper-casing still lets true
                            // match "true"; if this fails too, the original untrimmed strings are
                            // compared case-sensitively, so "abc " and "ABC" differ.
                            bool blnA;
                            bool blnB;
                            if (bool.TryParse(strA, out blnA) && bool.TryParse(strB, out blnB))
                            {
                                if (blnA == blnB) blnResult = true;
                            }
                            else
                            {
                                //If the conversion above failed then compare as strings
                                if (objA.ToString() == objB.ToString())
                                    blnResult = true;
                            }
                        }
                    }
                }
            }
            else
            {
                // Neither side is a value type or string, so reference types use their own Equals
                // override or reference identity.
                blnResult = object.Equals(objA, objB);
            }

            return blnResult;
        }

        /// <summary>
        /// Uses default(T) as the fallback, so a null or DBNull source gives 0 for int and null for
        /// string or int?.
        /// </summary>
        public static T To<T>(this object source)
        {
            return source.To<T>(default(T));
        }

        /// <summary>
        /// Returns defaultValue for null, DBNull, or an empty string when T is string; otherwise
        /// Convert.ChangeType does the work and throws for values it cannot convert, e.g. "abc" to
        /// int.
        /// </summary>
        public static T To<T>(this object source, T defaultValue)
        {
            if (source == DBNull.Value || source == null)
            { return defaultValue; }

            Type conversionType = typeof(T);

            if (conversionType == typeof(string) && string.Empty.Equals(source))
            { return defaultValue; }

            // Convert.ChangeType cannot target Nullable<U>, so U is used instead: "42".To<int?>()
            // converts to int 42, and the boxed int then casts to int?.
            if (IsNullable(conversionType))
            { conversionType = UnderlyingTypeOf(conversionType); }

            return (T)Convert.ChangeType(source, conversionType);
        }

        /// <summary>
        /// Only closed Nullable&lt;U&gt; types count; other generic types such as List&lt;int&gt;
        /// return false.
        /// </summary>
        private static bool IsNullable(Type t)
        {
            if (!t.IsGenericType)
            { return false; }

            return t.GetGenericTypeDefinition().Equals(typeof(Nullable<>));
        }

        /// <summary>
        /// Meant for Nullable&lt;U&gt; only, where the single generic argument is U.
        /// </summary>
        private static Type UnderlyingTypeOf(Type t)
        {
            return t.GetGenericArguments()[0];
        }

        public static object ToDBNull<T>(this T source)
        {
            return source.ToDBNull<T>(default(T));
        }

        /// <summary>
        /// Null, anything equal to nullComparisonValue, and default(T) all become DBNull, so
        /// 0.ToDBNull(-1) and (-1).ToDBNull(-1) both give DBNull while 5 is returned as is; for
        /// strings default(T) is null, so "" passes through unless it is given as
        /// nullComparisonValue.
        /// </summary>
        public static object ToDBNull<T>(this T source, T nullComparisonValue)
        {
            T defaultValue = default(T);

            if (source == null
                || source.Equals(nullComparisonValue)
                || source.Equals(defaultValue)
                )
            {
                return DBNull.Value;
            }

            return source;
        }


        /// <summary>
        /// using .NET Reflection to convert List&lt;T&gt; to a DataSet
        /// </summary>
        /// <typeparam name="T"></typeparam>
        /// <param name="list"></param>
        /// <returns>a dataset with one table with info regarding the class of type T </returns>
        public static DataSet ToDataSet<T>(this IList<T> list)
        {
            // Builds a DataSet with one table that has a column per public property, typed as that
            // property, so each property type must be one a DataColumn accepts; an empty list
            // yields the columns with no rows.
            Type elementType = typeof(T);
            DataSet ds = new DataSet();
            DataTable t = new System.Data.DataTable();

            ds.Tables.Add(t);

            //add a column to table for each public property on T
            foreach (var propInfo in elementType.GetProperties())
            { t.Columns.Add(propInfo.Name, propInfo.PropertyType); }

            //go thru each property on T and add each value to the table

            var props = new List<PropertyInfo>(elementType.GetProperties());

            // Values are matched to columns by property name, so the two GetProperties calls need
            // not return the same order.
            foreach (T item in list)
            {
                DataRow row = t.NewRow();

                // A null property value is stored as DBNull.Value because DataRow cells expect
                // DBNull rather than null.
                foreach (var p in props)
                { row[p.Name] = p.GetValue(item, null) ?? DBNull.Value; }

                t.Rows.Add(row);
            }

            return ds;
        }

        /// <summary>
        /// Keeps only characters that char.IsLetterOrDigit accepts, Unicode letters included, so
        /// "A-1 b!é" becomes "A1bé".
        /// </summary>
        public static string RemoveNonAlphaNumericCharacters(this string tSource)
        {
            
            StringBuilder sb = new StringBuilder();
            for (int i = 0; i < tSource.Length; i++)
            {
                
                if (Char.IsLetterOrDigit(tSource[i]))
                {
                    sb.Append(tSource[i]);
                }
            }

            return sb.ToString();
        }

        /// <summary>
        /// Also keeps any character found in tException, which is checked first, so ("A-1 b!", "-
        /// ") gives "A-1 b".
        /// </summary>
        public static string RemoveNonAlphaNumericCharacters(this string tSource, string tException)
        {
            
            StringBuilder sb = new StringBuilder();
            for (int i = 0; i < tSource.Length; i++)
            {
                if (tException.Contains(tSource[i].ToString()))
                {
                    sb.Append(tSource[i]);
                }
                else if (Char.IsLetterOrDigit(tSource[i]))
                {
                    sb.Append(tSource[i]);
                }
            }

            return sb.ToString();
        }

        /// <summary>
        /// Encodes as UTF-8; GetBytes adds no byte-order mark, and "é" becomes two bytes.
        /// </summary>
        public static byte[] ToByteArrayUTF8Encoded(this string inputString)
        {
            UTF8Encoding UTF8EncodingObj = new UTF8Encoding();
            return UTF8EncodingObj.GetBytes(inputString);
        }

        /// <summary>
        /// Returns the column's values in row order, DBNull cells included; a null table or a
        /// missing column gives an empty list rather than an error.
        /// </summary>
        public static List<object> ColumnToList(this DataTable dtbTable, string strColumnName)
        {
            List<Object> lstResult = new List<object>();

            if (dtbTable != null && dtbTable.Columns.IndexOf(strColumnName) >= 0)
            {
                for (int i = 0; i < dtbTable.Rows.Count; i++)
                {
                    lstResult.Add(dtbTable.Rows[i][strColumnName]);
                }
            }

            return lstResult;
        }

        /// <summary>
        /// Copies key/value column pairs into objDictionary; a null or empty table returns at once
        /// without checking the column names.
        /// </summary>
        public static void AddToDictionary(this DataTable dtbTable, System.Collections.IDictionary objDictionary, string strKeyColumnName, string strValueColumnName)
        {
            if (dtbTable != null && dtbTable.Rows.Count > 0)
            {
                if (dtbTable.Columns.IndexOf(strKeyColumnName) < 0)
                {
                    throw new Exception(string.Format("The column {0} is not in the table", strKeyColumnName));
                }

                if (dtbTable.Columns.IndexOf(strValueColumnName) < 0)
                {
                    throw new Exception(string.Format("The column {0} is not in the table", strValueColumnName));
                }

                // Rows go in one at a time, so a duplicate key makes IDictionary.Add throw after
                // the earlier rows have already been added.
                for (int i = 0; i < dtbTable.Rows.Count; i++)
                {
                    objDictionary.Add(dtbTable.Rows[i][strKeyColumnName], dtbTable.Rows[i][strValueColumnName]);
                }
            }
        }

        /// <summary>
        /// Converts a System.Data.DataTable into its equivalent html table format,
        /// returning only the &lt;table&gt; &lt;tr&gt; &lt;td&gt; etc tags.
        /// </summary>
        /// <param name="table">The DataTable to be converted into html</param>
        /// <returns>Equivalent html string of the DataTable data</returns>
        public static string ToHtmlTable(this DataTable table)
        {
            return ToHtmlTable(table, false);
        }
        /// <summary>
        /// Converts a System.Data.DataTable into its equivalent html table format.
        /// addHtmlTags=false: will return only &lt;table&gt;&lt;tr&gt;&lt;td&gt; tags etc
        /// addHtmlTags=true: will add &lt;html&gt; &lt;head&gt;&lt;title&gt; &lt;body&gt;tags etc
        /// </summary>
        /// <param name="table">The DataTable to be converted into html</param>
        /// <param name="addHtmlTags">Flag to add html tags in the result string.</param>
        /// <returns>Equivalent html string of the DataTable data</returns>
        public static string ToHtmlTable(this DataTable table, bool addHtmlTags)
        {
            StringBuilder htmlStr = new StringBuilder();
            // An empty table gives an empty string, with no header row and no page wrapper even
            // when addHtmlTags is true.
            if (table.Rows.Count > 0)
            {

                htmlStr = new StringBuilder();
                if (addHtmlTags)
                {
                    htmlStr.Append(@"<html xmlns='http://www.w3.org/1999/xhtml'>");
                    htmlStr.Append(@"<head>");
                    htmlStr.Append(@"<title>");
                    htmlStr.Append("Page-");
                    // The GUID makes the page title differ on every call, so two outputs for the
                    // same table are not identical.
                    htmlStr.Append(Guid.NewGuid().ToString());
                    htmlStr.Append(@"</title>");
                    htmlStr.Append(@"</head>");
                    htmlStr.Append(@"<body>");
                }

                htmlStr.Append(@"<table border='2' cellpadding='5'>");
                // The first row holds the column names, written as td cells like the data.
                htmlStr.Append(@"<tr align='left' valign='top'>");
                foreach (DataColumn myColumn in table.Columns)
                {
                    htmlStr.Append(@"<td align='left' valign='top'>");
                    htmlStr.Append(System.Net.WebUtility.HtmlEncode(myColumn.ColumnName));
                    htmlStr.Append(@"</td>");
                }
                htmlStr.Append(@"</tr>");
                foreach (DataRow myRow in table.Rows)
                {
                    htmlStr.Append(@"<tr align='left' valign='top'>");
                    foreach (DataColumn myColumn in table.Columns)
                    {
                        htmlStr.Append(@"<td align='left' valign='top'>");
                        // Cell values go through ToString and are HTML-encoded, so DBNull shows as
                        // an empty cell and "<b>" appears as literal text.
                        htmlStr.Append(System.Net.WebUtility.HtmlEncode(myRow[myColumn.ColumnName].ToString()));
                        htmlStr.Append(@"</td>");
                    }
                    htmlStr.Append(@"</tr>");
                }
                htmlStr.Append(@"</table>");
                if (addHtmlTags)
                {
                    htmlStr.Append(@"</body>");
                    htmlStr.Append(@"</html>");

                }

            }
            return htmlStr.ToString();
        }
    }

    /// <summary>
    /// Sorts T by a property named at construction, ascending or descending; nulls sort first when
    /// ascending and last when descending.
    /// </summary>
    public class GenericComparer<T>: IComparer<T>
    {
        /// <summary>
        /// When false, Compare swaps the operands to reverse the order.
        /// </summary>
        private bool m_blnIsSortedAscending;
        /// <summary>
        /// Must be the exact name of a public property of T whose values implement IComparable; it
        /// is looked up again on each Compare call.
        /// </summary>
        private string m_sortExpression;

        public GenericComparer(string sortExpression, bool IsSortedAscending)
        {
            m_sortExpression = sortExpression;
            m_blnIsSortedAscending = IsSortedAscending;
        }

        public int Compare(T x, T y)
        {
            // GetProperty returns null for an unknown name, so a bad sortExpression fails on the
            // first comparison rather than at construction.
            PropertyInfo propInfo = typeof(T).GetProperty(m_sortExpression);

            // The cast throws InvalidCastException when the property type does not implement
            // IComparable.
            IComparable obj1 = (IComparable)propInfo.GetValue(x, null);
            IComparable obj2 = (IComparable)propInfo.GetValue(y, null);

            if (m_blnIsSortedAscending)
            {
                // Example: values 3, null, 1 sort as null, 1, 3 here and as 3, 1, null in the
                // descending branch.
                if (obj1 == null && obj2 == null) return 0;
                else if (obj1 != null && obj2 == null)return 1;
                else if (obj1 == null && obj2 != null) return -1;
                else return obj1.CompareTo(obj2);
            }
            else
            {
                if (obj1 == null && obj2 == null) return 0;
                else if (obj1 != null && obj2 == null) return -1;
                else if (obj1 == null && obj2 != null) return 1;
                else return obj2.CompareTo(obj1);
            }
        }
    }
}

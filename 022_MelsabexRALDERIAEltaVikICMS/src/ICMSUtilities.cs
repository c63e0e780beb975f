using System;
using System.Collections.Generic;
using System.Data.SqlClient;
using System.IO;
using System.Xml;
using System.Xml.Serialization;

namespace Melsabex.RALDERIA.EltaVik.ICMS
{
    /// <summary>
    /// Helpers shared by the ICMS service and its external commands.
    /// </summary>
    public static class ICMSUtilities
    {
        /// <summary>
        /// Serializes a list of IDs for the stored procedures that take an XML int list:
        /// &lt;ArrayOfInt&gt;&lt;int&gt;1&lt;/int&gt;...&lt;/ArrayOfInt&gt;.
        /// </summary>
        public static string ListToXML(this List<int> list)
        {
            XmlSerializerNamespaces namespaces = new XmlSerializerNamespaces();
            namespaces.Add(string.Empty, string.Empty);
            using (StringWriter text = new StringWriter())
            {
                using (XmlWriter writer = XmlWriter.Create(text, new XmlWriterSettings { OmitXmlDeclaration = true }))
                {
                    new XmlSerializer(typeof(List<int>)).Serialize(writer, list, namespaces);
                }
                return text.ToString();
            }
        }

        /// <summary>
        /// Returns the value of the named column of the current row, or null when the column is
        /// missing or holds DBNull.
        /// </summary>
        public static object SafeGetObj(SqlDataReader reader, string column)
        {
            for (int i = 0; i < reader.FieldCount; i++)
            {
                if (string.Equals(reader.GetName(i), column, StringComparison.OrdinalIgnoreCase))
                {
                    return reader.IsDBNull(i) ? null : reader.GetValue(i);
                }
            }
            return null;
        }
    }
}

/*
 * Tests Melsabex.Common's helpers: the loose IsSameAs comparison, To and ToDBNull conversions with
 * defaults, splitting of Email recipients, GZip round trips and the DataTable helpers.
 */
using System;
using System.Data;
using System.Text;
using Melsabex.Common;
using Xunit;

namespace Backend.Tests
{
    public class P014_CommonTests
    {
        [Fact]
        public void IsSameAs_ComparesLooselyAcrossTypes()
        {
            // null and DBNull.Value count as equal, but null never equals a value.
            Assert.True(((object)null).IsSameAs(DBNull.Value));
            Assert.False(((object)null).IsSameAs(1));
            // Surrounding spaces and a trailing zero do not matter: " 1.10 " matches 1.1m.
            Assert.True(" 1.10 ".IsSameAs(1.1m));
            Assert.True("true".IsSameAs(true));
            Assert.False("abc".IsSameAs("abd"));
            // a reference object against a value type goes through the value comparison
            Assert.True(new StringBuilder("5").IsSameAs(5));
        }

        [Fact]
        public void To_ConvertsAndDefaults()
        {
            Assert.Equal(7, "7".To<int>());
            Assert.Null(DBNull.Value.To<int?>());
            // An empty string takes the given default "x", while a real value such as 5 converts
            // and ignores it.
            Assert.Equal("x", ((object)"").To<string>("x"));
            Assert.Equal("5", 5.To<string>("x"));
            // ToDBNull turns 0 into DBNull.Value and leaves 5 unchanged.
            Assert.Equal(DBNull.Value, 0.ToDBNull());
            Assert.Equal(5, 5.ToDBNull());
        }

        [Fact]
        public void Email_SkipsBlankRecipients()
        {
            // The list uses ';', ',' and '|' between entries, and only the two non-blank addresses
            // become recipients.
            var email = new Email("APP", "subject", "body", "a@example.com; b@example.com,| ");
            Assert.Equal(2, email.Message.To.Count);
        }

        [Fact]
        public void GZip_RoundTrips()
        {
            byte[] data = Encoding.UTF8.GetBytes(new string('a', 1000));
            byte[] packed = GZip.Compress(data);
            // A thousand repeated 'a' bytes must shrink when compressed, and decompressing must
            // restore them byte for byte.
            Assert.True(packed.Length < data.Length);
            Assert.Equal(data, GZip.Decompress(packed));
        }

        [Fact]
        public void DataTableHelpers()
        {
            var t = new DataTable();
            t.Columns.Add("k"); t.Columns.Add("v");
            t.Rows.Add("a", "1"); t.Rows.Add("b", "2");
            Assert.Equal(new object[] { "1", "2" }, t.ColumnToList("v").ToArray());
            var d = new System.Collections.Hashtable();
            t.AddToDictionary(d, "k", "v");
            Assert.Equal("2", d["b"]);
            // Each cell is written as a top-aligned td holding the value.
            Assert.Contains("valign='top'>a</td>", t.ToHtmlTable());
            t.Rows.Add("c", "x < y & z");
            // Cell text is HTML-encoded: '<' becomes &lt; and '&' becomes &amp;.
            Assert.Contains("valign='top'>x &lt; y &amp; z</td>", t.ToHtmlTable());
            // A table with no columns or rows gives an empty string, not an empty table tag.
            Assert.Equal("", new DataTable().ToHtmlTable());
            // '-', ' ', '_' and '!' are removed, leaving "ab12".
            Assert.Equal("AB12", "a-b 1_2!".RemoveNonAlphaNumericCharacters().ToUpper());
        }
    }
}

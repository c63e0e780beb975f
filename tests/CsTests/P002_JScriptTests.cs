using Xunit;

namespace Backend.Tests
{
    public class P002_JScriptTests
    {
        [Fact]
        public void EscapeFollowsJavaScript()
        {
            Assert.Equal("a%20b%26c@*_+-./%E9%u20AC", Melsabex.JScript.Escape("a b&c@*_+-./\u00e9\u20ac"));
        }

        [Fact]
        public void UnescapeReversesBothFormsAndKeepsBadSequences()
        {
            Assert.Equal("a b&c\u00e9\u20ac", Melsabex.JScript.UnEscape("a%20b%26c%E9%u20AC"));
            Assert.Equal("%zz%u12%", Melsabex.JScript.UnEscape("%zz%u12%"));
        }
    }
}

/*
 * Checks that Melsabex.JScript.Escape matches JavaScript escape output, including %XX and %uXXXX
 * forms, and that UnEscape restores the input.
 */
using Xunit;

namespace Backend.Tests
{
    public class P002_JScriptTests
    {
        [Fact]
        public void EscapeFollowsJavaScriptAndUnescapeReversesIt()
        {
            Assert.Equal("a%20b%26c@*_+-./%E9%u20AC", Melsabex.JScript.Escape("a b&c@*_+-./\u00e9\u20ac"));
            Assert.Equal("a b&c@*_+-./\u00e9\u20ac", Melsabex.JScript.UnEscape("a%20b%26c@*_+-./%E9%u20AC"));
        }
    }
}

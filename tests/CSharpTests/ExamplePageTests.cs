/*
 * Downloads Example.aspx from the shared server and checks the markup it renders.
 */
using System.Net;
using System.Text.RegularExpressions;
using Xunit;

namespace CSharpTests
{
    [Collection("serve")]
    public class ExamplePageTests
    {
        [Fact]
        public void Example_page_shows_the_controls_empty_text_box_alone()
        {
            string page = new WebClient().DownloadString(Serve.Url + "WebControlLibrary1/Example.aspx");
            // The body may hold only whitespace around one self-closing text input.
            Assert.Matches(new Regex("<body>\\s*<input type=\"text\"[^>]*/>\\s*</body>"), page);
            Assert.DoesNotContain("Hello", page);
        }
    }
}

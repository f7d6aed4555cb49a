/*
 * Each test fetches Default.aspx over HTTP and reads the text of two spans, lblTransID and
 * lblTransResult. One test first creates a transaction through the generated service client and
 * checks that the page shows its ID and the result text for it. The other checks that both labels
 * read Error when TransID is missing or unknown.
 */
using System.Linq;
using System.Net;
using System.Text.RegularExpressions;
using Xunit;

namespace ResultDEMO.Tests
{
    /// <summary>
    /// 003's Default.aspx as the test command serves it on 127.0.0.1:8082, with the payment service
    /// stand-in on 127.0.0.1:8083.
    /// </summary>
    public class DefaultPageTests
    {
        static string[] Labels(string query)
        {
            var html = new WebClient().DownloadString("http://127.0.0.1:8082/Default.aspx" + query);
            // The pattern matches any span whose id ends with the given name. When no span
            // matches, Groups[1].Value is an empty string, so a missing label shows up as ""
            // rather than throwing.
            return new[] { "lblTransID", "lblTransResult" }.Select(id =>
                Regex.Match(html, "id=\"[^\"]*" + id + "\">([^<]*)</span>").Groups[1].Value).ToArray();
        }

        [Fact]
        public void ShowsTheTransactionAndTheServiceResultForIt()
        {
            var ws = new LauncherDEMO.NORVIRO.OBMENO_WebService { Url = "http://127.0.0.1:8083/wsdev2/obmeno_webservice.asmx" };
            double sum = 42.75;
            string transID = "";
            Assert.Equal(0, ws.OBMENO_Redirect_GetTransID("0999999", "0999999", ref sum, 1, "ORDER-003", 1, 1, "", "", ref transID));
            Assert.Equal(new[] { transID, "Unpaid; sum 42.75; reference ORDER-003" }, Labels("?TransID=" + transID));
        }

        [Fact]
        public void ShowsErrorInBothLabels_WithNoTransIDAndWithAnUnknownOne()
        {
            Assert.Equal(new[] { "Error", "Error" }, Labels(""));
            Assert.Equal(new[] { "Error", "Error" }, Labels("?TransID=no-such-id"));
        }
    }
}

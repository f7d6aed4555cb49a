Imports System.Net
Imports System.Text.RegularExpressions
Imports LauncherDEMO.NORVIRO
Imports Xunit

''' <summary>
''' 002's Default.aspx as the test command serves it on 127.0.0.1:8081, with the payment service
''' stand-in on 127.0.0.1:8083.
''' </summary>
Public Class DefaultPageTests
    ''' <summary>
    ''' The tests both fetch this page and post back to it, so the form's postback goes to the same
    ''' URL.
    ''' </summary>
    Const Page As String = "http://127.0.0.1:8081/Default.aspx"
    ''' <summary>
    ''' A successful redirect's Location must start with this prefix, and whatever follows it is
    ''' taken as the transaction ID.
    ''' </summary>
    Const PaymentPage As String = "https://payments.example/pc/GetPayment.aspx?TransID="

    ''' <summary>Fills in the form and sends it as a browser does, with the view state of a first GET.</summary>
    Private Shared Function PostForm(Password As String) As HttpWebResponse
        ' A fresh GET supplies the hidden fields, such as view state, that the page needs before
        ' it will accept the post.
        Dim Form As String = New WebClient().DownloadString(Page)
        Dim Fields As New Dictionary(Of String, String) From {
            {"txtTerminalNUM", "0999999"}, {"txtTerminalPassword", Password}, {"txtTransSUM", "15.5"},
            {"txtTransInstallments", "1"}, {"txtTransREF", "ORDER-002"}, {"txtCustomerEmail", "client@example.com"},
            {"txtReturnURL", "http://127.0.0.1:8082/Default.aspx"}, {"Button1", "Pay"}}
        ' Copies each hidden input into the fields. The pattern matches only inputs whose
        ' attributes come in the order type, name, id, value, and each match overwrites any entry
        ' with the same name.
        For Each Hidden As Match In Regex.Matches(Form, "<input type=""hidden"" name=""([^""]+)"" id=""[^""]*"" value=""([^""]*)""")
            Fields(Hidden.Groups(1).Value) = Hidden.Groups(2).Value
        Next
        Dim Request As HttpWebRequest = CType(WebRequest.Create(Page), HttpWebRequest)
        Request.Method = "POST"
        ' Redirects are not followed, so the test can read the 302 status and its Location header
        ' itself.
        Request.AllowAutoRedirect = False
        Request.ContentType = "application/x-www-form-urlencoded"
        ' Values are percent-escaped, so their bytes are plain ASCII. The keys go in as written.
        Dim Body As Byte() = Text.Encoding.ASCII.GetBytes(String.Join("&", Fields.Select(Function(f) f.Key & "=" & Uri.EscapeDataString(f.Value))))
        Using Stream = Request.GetRequestStream()
            Stream.Write(Body, 0, Body.Length)
        End Using
        ' GetResponse throws on error statuses, so a failing page shows up as an exception instead
        ' of a failed assertion.
        Return CType(Request.GetResponse(), HttpWebResponse)
    End Function

    <Fact>
    Public Sub Form_RedirectsToThePaymentPageWithATransIDThatTheServiceIssued()
        Using Response = PostForm("0999999")
            Assert.Equal(HttpStatusCode.Found, Response.StatusCode)
            Dim Location As String = Response.Headers("Location")
            Assert.StartsWith(PaymentPage, Location)
            ' Looks up the issued ID directly with the service. The result string must echo the
            ' sum and reference typed into the form.
            Dim WS As New OBMENO_WebService With {.Url = "http://127.0.0.1:8083/wsdev2/obmeno_webservice.asmx"}
            Dim TransResult As String = ""
            ' The ID is the rest of Location after the prefix, that is, everything following
            ' "TransID=".
            Assert.Equal(0, WS.OBMENO_Redirect_GetTransResult("0999999", "0999999", Location.Substring(PaymentPage.Length), TransResult))
            Assert.Equal("Unpaid; sum 15.5; reference ORDER-002", TransResult)
        End Using
    End Sub

    <Fact>
    Public Sub Form_WithAWrongPassword_ComesBackWithoutARedirect()
        Using Response = PostForm("wrong")
            ' A refused password gives 200 and the form drawn again instead of a redirect. The
            ' button is still there and the typed sum is kept.
            Assert.Equal(HttpStatusCode.OK, Response.StatusCode)
            Dim Html As String = New IO.StreamReader(Response.GetResponseStream()).ReadToEnd()
            Assert.Contains("id=""Button1""", Html)
            Assert.Contains("value=""15.5""", Html)
        End Using
    End Sub
End Class

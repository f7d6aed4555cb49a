Imports System.IO
Imports System.IO.Compression
Imports System.Threading
Imports LauncherDEMO.NORVIRO
Imports Xunit

''' <summary>
''' Each operation of 001's client against the payment service stand-in, which the test command
''' starts on 127.0.0.1:8083.
''' </summary>
Public Class OperationTests
    ''' <summary>
    ''' Terminal number and password are the same value. The Ping test shows this pair accepted and
    ''' a change to either part refused.
    ''' </summary>
    Const Terminal As String = "0999999"
    Const Password As String = "0999999"
    ''' <summary>
    ''' xUnit makes a new instance for each test, so every test gets its own client, and a handler
    ''' added in one test does not carry into another.
    ''' </summary>
    Private ReadOnly WS As New OBMENO_WebService With {.Url = "http://127.0.0.1:8083/wsdev2/obmeno_webservice.asmx"}

    ''' <summary>
    ''' Asserts a return of 0 before handing back the ID, so any test built on it fails at once if
    ''' the service refuses.
    ''' </summary>
    Private Function NewTransactionID() As String
        Dim ID As String = ""
        Assert.Equal(0, WS.OBMENO_GetTransactionID(Terminal, Password, ID))
        Return ID
    End Function

    ''' <summary>
    ''' Returns the three ByRef outputs in the order answer, merchant note, client note, which lets
    ''' the tests compare them as one array.
    ''' </summary>
    Private Function Results(ID As String) As String()
        Dim Answer As String = "", MerchantNote As String = "", ClientNote As String = ""
        Assert.Equal(0, WS.OBMENO_GetTransactionResults(Terminal, Password, ID, Answer, MerchantNote, ClientNote))
        Return {Answer, MerchantNote, ClientNote}
    End Function

    Private Function MultiResults(ID As String) As String
        Dim Answer As String = ""
        Assert.Equal(0, WS.OBMENO_GetMultiTransactionResults(Terminal, Password, ID, Answer))
        Return Answer
    End Function

    Private Function PutRequest(ID As String, Sum As Double, Ref As String) As Integer
        ' Only the ID, sum and reference change between calls. Every other argument is the same
        ' fixed value for each test that uses this helper.
        Return WS.OBMENO_PutTransactionRequest(Terminal, Password, ID, "4580000000000000", "1230", Sum, 0, "0000", "123", "", "1", "ILS", 1, "", 0, 0, 0, Ref, 0, "", "", "")
    End Function

    <Fact>
    Public Sub Ping_AcceptsTheTerminalAndRefusesAWrongPassword()
        ' A return of 0 accepts and 1 refuses, whether the password or the terminal number is
        ' wrong.
        Assert.Equal(0, WS.OBMENO_Ping(Terminal, Password))
        Assert.Equal(1, WS.OBMENO_Ping(Terminal, "wrong"))
        Assert.Equal(1, WS.OBMENO_Ping("1234567", Password))
    End Sub

    <Fact>
    Public Sub GetTransactionID_GivesANewIDEachTime()
        Dim First As String = NewTransactionID()
        Assert.NotEmpty(First)
        ' Two calls in a row must not return the same ID.
        Assert.NotEqual(First, NewTransactionID())
    End Sub

    <Fact>
    Public Sub PutTransactionRequest_RecordsSumAndReference_AndRefusesANonPositiveSum()
        Dim ID As String = NewTransactionID()
        ' A sum of 0 gets code 3. The same ID then still takes a valid request with 25.5.
        Assert.Equal(3, PutRequest(ID, 0, "R0"))
        Assert.Equal(0, PutRequest(ID, 25.5, "ORDER-7"))
        Dim TransResult As String = ""
        ' Redirect_GetTransResult reports status, sum and reference for an ID from
        ' GetTransactionID too, not only for one from Redirect_GetTransID.
        Assert.Equal(0, WS.OBMENO_Redirect_GetTransResult(Terminal, Password, ID, TransResult))
        Assert.Equal("Unpaid; sum 25.5; reference ORDER-7", TransResult)
    End Sub

    <Fact>
    Public Sub CC_Transaction_AnswersTheUnpaidStatusAndTheNotes()
        Dim ID As String = NewTransactionID()
        ' The notes are sent before CC_Transaction, which then returns them beside the status.
        Assert.Equal(0, WS.OBMENO_SendNotes(Terminal, Password, ID, "for the merchant", "for the client", "client@example.com"))
        Dim Answer As String = "", MerchantNote As String = "", ClientNote As String = ""
        Assert.Equal(0, WS.OBMENO_CC_Transaction(Terminal, Password, ID, "4580000000000000", "1230", 10, 0, "0000", "123", "", "1", "ILS", 1, "", 0, 0, 0, "REF", 0, "", "", "", Answer, MerchantNote, ClientNote))
        Assert.Equal({"Unpaid", "for the merchant", "for the client"}, {Answer, MerchantNote, ClientNote})
    End Sub

    <Fact>
    Public Sub GetTransactionResults_GivesTheNotesThatSendNotesLeft()
        Dim ID As String = NewTransactionID()
        ' A new ID starts as Unpaid with both notes empty.
        Assert.Equal({"Unpaid", "", ""}, Results(ID))
        Assert.Equal(0, WS.OBMENO_SendNotes(Terminal, Password, ID, "merchant", "client", "client@example.com"))
        Assert.Equal({"Unpaid", "merchant", "client"}, Results(ID))
    End Sub

    <Fact>
    Public Sub UnknownTransaction_IsRefused()
        Dim Answer As String = "", Note As String = ""
        ' Note is passed for both note outputs because only the return code is checked.
        Assert.Equal(2, WS.OBMENO_GetTransactionResults(Terminal, Password, "no-such-id", Answer, Note, Note))
        ' Code 2 answers an unknown ID for results, transmit and request calls alike.
        ' GetErrorDescription gives the text "Unknown transaction" for this code.
        Assert.Equal(2, WS.OBMENO_Transmit(Terminal, Password, "no-such-id"))
        Assert.Equal(2, PutRequest("no-such-id", 10, "R"))
    End Sub

    <Fact>
    Public Sub PutTransactionAcknowledge_And_Transmit_MarkTheTransaction()
        Dim ID As String = NewTransactionID()
        ' Each mark is added to the end of the status: acknowledge adds ", acknowledged", then
        ' transmit adds ", transmitted".
        Assert.Equal(0, WS.OBMENO_PutTransactionAcknowledge(Terminal, Password, ID))
        Assert.Equal("Unpaid, acknowledged", Results(ID)(0))
        Assert.Equal(0, WS.OBMENO_Transmit(Terminal, Password, ID))
        Assert.Equal("Unpaid, acknowledged, transmitted", Results(ID)(0))
    End Sub

    <Fact>
    Public Sub PutMultiTransactionRequest_GivesALinePerRequestInGetMultiTransactionResults()
        Dim ID As String = NewTransactionID()
        ' Requests are split on line breaks. Each comes back on its own line followed by a tab and
        ' its status, and the lines are joined with a bare Lf even though the input used CrLf.
        Assert.Equal(0, WS.OBMENO_PutMultiTransactionRequest(Terminal, Password, ID, "first request" & vbCrLf & "second request"))
        Assert.Equal("first request" & vbTab & "Unpaid" & vbLf & "second request" & vbTab & "Unpaid", MultiResults(ID))
    End Sub

    <Fact>
    Public Sub PutMultiTransactionRequestZIP_ReadsTheRequestsInsideTheZip_AndRefusesAnUnreadableOne()
        Dim ID As String = NewTransactionID()
        Dim Buffer As New MemoryStream
        ' The archive must be disposed before Buffer is read so the zip is complete. Passing True
        ' for leaveOpen keeps Buffer usable afterwards.
        Using Zip As New ZipArchive(Buffer, ZipArchiveMode.Create, True)
            Using Writer As New StreamWriter(Zip.CreateEntry("requests.txt").Open())
                Writer.Write("zipped one" & vbLf & "zipped two")
            End Using
        End Using
        ' Three bytes that are not a zip archive get code 5, and the same ID still accepts the
        ' valid archive after that.
        Assert.Equal(5, WS.OBMENO_PutMultiTransactionRequestZIP(Terminal, Password, ID, {1, 2, 3}))
        Assert.Equal(0, WS.OBMENO_PutMultiTransactionRequestZIP(Terminal, Password, ID, Buffer.ToArray()))
        Assert.Equal("zipped one" & vbTab & "Unpaid" & vbLf & "zipped two" & vbTab & "Unpaid", MultiResults(ID))
    End Sub

    <Fact>
    Public Sub GetErrorDescription_GivesTheTextOfACode()
        Dim ErrorDesc As String = ""
        ' Only the code string varies here. An unknown code such as 99 still returns 0, with a
        ' generic text.
        Assert.Equal(0, WS.OBMENO_GetErrorDescription(Terminal, Password, "", "2", ErrorDesc))
        Assert.Equal("Unknown transaction", ErrorDesc)
        Assert.Equal(0, WS.OBMENO_GetErrorDescription(Terminal, Password, "", "99", ErrorDesc))
        Assert.Equal("Unknown error code", ErrorDesc)
    End Sub

    <Fact>
    Public Sub GetTerminalInfo_GivesNameAndEmailFromTheDataFile()
        Dim Name As String = "", Email As String = ""
        Assert.Equal(0, WS.OBMENO_GetTerminalInfo(Terminal, Password, Name, Email))
        Assert.Equal({"Demo terminal", "demo.terminal@example.com"}, {Name, Email})
    End Sub

    <Fact>
    Public Sub TokenHandler_MakesAndDeletesATokenAndRefusesAnUnknownOPcode()
        Dim Token As String = ""
        ' OPcode 1 makes a token from the card number and fills Token, and OPcode 2 deletes it.
        ' Deleting the same token again returns 7, and OPcode 3 returns 4.
        Assert.Equal(0, WS.OBMENO_TokenHandler(Terminal, Password, 1, Token, "4580000000000000", ""))
        Assert.NotEmpty(Token)
        Assert.Equal(0, WS.OBMENO_TokenHandler(Terminal, Password, 2, Token, "", ""))
        Assert.Equal(7, WS.OBMENO_TokenHandler(Terminal, Password, 2, Token, "", ""))
        Assert.Equal(4, WS.OBMENO_TokenHandler(Terminal, Password, 3, Token, "", ""))
    End Sub

    <Fact>
    Public Sub TerminalDB_Ack_AcceptsOnlyALinkThatGetTerminalDBIssued()
        Dim Link As String = ""
        ' The returned link must start with the same host and port as the service URL.
        Assert.Equal(0, WS.OBMENO_GetTerminalDB(Terminal, Password, Link, "zip-password"))
        Assert.StartsWith("http://127.0.0.1:8083/", Link)
        Assert.Equal(0, WS.OBMENO_TerminalDB_Ack(Terminal, Password, Link))
        ' A link that differs by one added character gets code 6 instead of 0.
        Assert.Equal(6, WS.OBMENO_TerminalDB_Ack(Terminal, Password, Link & "x"))
    End Sub

    <Fact>
    Public Sub Redirect_GetTransID_RecordsATransactionThatRedirect_GetTransResultReports()
        Dim Sum As Double = 12.5, TransID As String = "", TransResult As String = ""
        Assert.Equal(0, WS.OBMENO_Redirect_GetTransID(Terminal, Password, Sum, 1, "ORDER-1", 1, 1, "client@example.com", "http://127.0.0.1/back", TransID))
        ' Sum is passed as a variable and checked afterwards because the call can write it back. A
        ' successful call leaves it at 12.5.
        Assert.Equal(12.5, Sum)
        Assert.Equal(0, WS.OBMENO_Redirect_GetTransResult(Terminal, Password, TransID, TransResult))
        Assert.Equal("Unpaid; sum 12.5; reference ORDER-1", TransResult)
        ' Setting Sum to 0 hits the same non-positive check as PutTransactionRequest and returns
        ' 3.
        Sum = 0
        Assert.Equal(3, WS.OBMENO_Redirect_GetTransID(Terminal, Password, Sum, 1, "ORDER-2", 1, 1, "", "", TransID))
    End Sub

    <Fact>
    Public Sub Redirect_GetTransIDAsync_GivesResultSumAndIDInTheCompletedEvent()
        ' The completed event can arrive after the call returns. The test therefore blocks on this
        ' event, with a 20-second limit, before it reads Args.
        Dim Done As New ManualResetEventSlim
        Dim Args As OBMENO_Redirect_GetTransIDCompletedEventArgs = Nothing
        AddHandler WS.OBMENO_Redirect_GetTransIDCompleted, Sub(sender, e)
                                                               Args = e
                                                               Done.Set()
                                                           End Sub
        ' The last argument is the starting TransID. The issued ID and the echoed sum come back
        ' only through the event args.
        WS.OBMENO_Redirect_GetTransIDAsync(Terminal, Password, 7.25, 1, "ASYNC", 1, 1, "", "", "")
        Assert.True(Done.Wait(20000))
        ' Result holds the return code, and Args is read only after Wait has succeeded, so it is
        ' set by then.
        Assert.Equal(0, Args.Result)
        Assert.Equal(7.25, Args.TransSUM)
        Dim TransResult As String = ""
        Assert.Equal(0, WS.OBMENO_Redirect_GetTransResult(Terminal, Password, Args.TransID, TransResult))
        Assert.Equal("Unpaid; sum 7.25; reference ASYNC", TransResult)
    End Sub
End Class

''' <summary>
''' Example of the library: Example.exe SERVICE_ADDRESS TERMINAL PASSWORD [AMOUNT]
''' pings the service, asks for a transaction ID for the amount, then reads that transaction's result.
''' </summary>
Module Program
    Sub Main(args As String())
        Dim WS As New LauncherDEMO.NORVIRO.OBMENO_WebService
        WS.Url = args(0)
        Dim TransSUM As Double = If(args.Length > 3, Double.Parse(args(3), Globalization.CultureInfo.InvariantCulture), 10.5)
        Dim TransID As String = ""
        Dim TransResult As String = ""
        Console.WriteLine("Ping: {0}", WS.OBMENO_Ping(args(1), args(2)))
        Dim Ret As Integer = WS.OBMENO_Redirect_GetTransID(args(1), args(2), TransSUM, 1, "EXAMPLE", 1, 1, "", "", TransID)
        Console.WriteLine("Redirect_GetTransID: {0} TransID={1} TransSUM={2}", Ret, TransID, TransSUM)
        Ret = WS.OBMENO_Redirect_GetTransResult(args(1), args(2), TransID, TransResult)
        Console.WriteLine("Redirect_GetTransResult: {0} TransResult={1}", Ret, TransResult)
    End Sub
End Module

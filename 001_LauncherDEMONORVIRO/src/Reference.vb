Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

''' <summary>
''' Client for one SOAP binding. Each operation appears three times: a blocking function that
''' returns an Integer code, and two Async overloads whose result comes back through the
''' matching Completed event.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="OBMENO_WebServiceSoap", [Namespace]:="https://secure.arkom.co.il/")>  _
Public Class OBMENO_WebService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

    ''' <summary>
    ''' One callback field per operation, filled by the matching Async method the first time it
    ''' runs.
    ''' </summary>
    Private OBMENO_CC_TransactionOperationCompleted As System.Threading.SendOrPostCallback

    ''' <summary>
    ''' Used only by OBMENO_PutTransactionRequestAsync, and left Nothing until that method first
    ''' runs. The blocking OBMENO_PutTransactionRequest never touches it.
    ''' </summary>
    Private OBMENO_PutTransactionRequestOperationCompleted As System.Threading.SendOrPostCallback

    ''' <summary>
    ''' Holds the delegate for OnOBMENO_GetTransactionResultsOperationCompleted once
    ''' OBMENO_GetTransactionResultsAsync has run. Every pending call of this operation on this
    ''' instance reports through that one delegate, so only userState tells those calls apart.
    ''' </summary>
    Private OBMENO_GetTransactionResultsOperationCompleted As System.Threading.SendOrPostCallback

    ''' <summary>
    ''' Tied to the ZIP upload. Its handler raises OBMENO_PutMultiTransactionRequestZIPCompleted and
    ''' not the event of the text-buffer upload, so the two multi-transaction uploads never share a
    ''' callback.
    ''' </summary>
    Private OBMENO_PutMultiTransactionRequestZIPOperationCompleted As System.Threading.SendOrPostCallback

    ''' <summary>
    ''' Callback field for the text-buffer upload. It is kept apart from the ZIP field above so that
    ''' each upload's completion reaches its own event.
    ''' </summary>
    Private OBMENO_PutMultiTransactionRequestOperationCompleted As System.Threading.SendOrPostCallback

    ''' <summary>
    ''' Callback for the single-Answer results query. It stays Nothing on instances that only ever
    ''' use the blocking OBMENO_GetMultiTransactionResults.
    ''' </summary>
    Private OBMENO_GetMultiTransactionResultsOperationCompleted As System.Threading.SendOrPostCallback

    Private OBMENO_TransmitOperationCompleted As System.Threading.SendOrPostCallback

    ''' <summary>
    ''' Filled on the first OBMENO_PingAsync call and never cleared. The handler it points to checks
    ''' for listeners only when a call finishes, so attaching or removing Ping handlers later needs
    ''' no change to this field.
    ''' </summary>
    Private OBMENO_PingOperationCompleted As System.Threading.SendOrPostCallback

    Private OBMENO_GetTransactionIDOperationCompleted As System.Threading.SendOrPostCallback

    ''' <summary>
    ''' Set by OBMENO_GetErrorDescriptionAsync. Its handler passes on a results array whose index 1
    ''' holds the description string.
    ''' </summary>
    Private OBMENO_GetErrorDescriptionOperationCompleted As System.Threading.SendOrPostCallback

    Private OBMENO_SendNotesOperationCompleted As System.Threading.SendOrPostCallback

    Private OBMENO_PutTransactionAcknowledgeOperationCompleted As System.Threading.SendOrPostCallback

    Private OBMENO_GetTerminalInfoOperationCompleted As System.Threading.SendOrPostCallback

    Private OBMENO_TokenHandlerOperationCompleted As System.Threading.SendOrPostCallback

    Private OBMENO_Redirect_GetTransIDOperationCompleted As System.Threading.SendOrPostCallback

    ''' <summary>
    ''' Callback for the redirect result query. The results its handler passes on carry TransResult
    ''' at index 1.
    ''' </summary>
    Private OBMENO_Redirect_GetTransResultOperationCompleted As System.Threading.SendOrPostCallback

    ''' <summary>
    ''' Callback for OBMENO_GetTerminalDBAsync. The results it passes on have DownloadLink at index
    ''' 1.
    ''' </summary>
    Private OBMENO_GetTerminalDBOperationCompleted As System.Threading.SendOrPostCallback

    ''' <summary>
    ''' Each operation owns one field like this, one event, one blocking function, two Async
    ''' overloads and one private handler. Pointing a field at another operation's handler would
    ''' raise the wrong event with this operation's results.
    ''' </summary>
    Private OBMENO_TerminalDB_AckOperationCompleted As System.Threading.SendOrPostCallback

    ''' <summary>
    ''' True once UseDefaultCredentials has been set through this class, or when the constructor
    ''' found a non-local endpoint. While it is true, the Url setter never changes credentials.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean

    ''' <summary>
    ''' VB requires the base constructor call to come first, so the base protocol is set up before
    ''' the Url and credential properties are written below.
    ''' </summary>
    Public Sub New()
        MyBase.New
        ' Assigning Me.Url rather than MyBase.Url runs the shadowing setter, so the credential
        ' rule applies from the first assignment. The endpoint comes from application
        ' settings, so it can change without touching this class.
        Me.Url = My.MySettings.Default.LauncherDEMO_il_co_arkom_secure_OBMENO_WebService
        ' For an endpoint on localhost at port 1024 or above, default Windows credentials are
        ' sent and the flag stays false, so a later switch to a remote URL can turn them off
        ' again. For any other endpoint the flag is set true, and later Url changes leave
        ' credentials alone.
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            ' Assigning through the shadowing property also sets the flag true, so clearing the
            ' flag must come after this line. In the other order the flag would stay true, and
            ' later Url changes could never switch default credentials off.
            Me.UseDefaultCredentials = true
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            ' No credential value is set on this branch, which also covers a configured URL of
            ' Nothing. UseDefaultCredentials keeps whatever the base class starts with until a
            ' caller sets it.
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub

    ''' <summary>
    ''' Shadows, not an override: assigning Url through a base-class reference skips the
    ''' credential check below and sets only the base value.
    ''' </summary>
    Public Shadows Property Url() As String
        Get
            ' Reads pass straight to the base value. Only assignments go through the credential
            ' check.
            Return MyBase.Url
        End Get
        Set
            ' All three tests must hold: the current base URL is local, no caller has set
            ' credentials explicitly, and the new URL is not local. Example: the current endpoint
            ' is localhost at port 8080, the flag is false, and the new endpoint is on a remote
            ' host, so default credentials are switched off. Moving from one local port to
            ' another, or to a remote host after an explicit UseDefaultCredentials assignment,
            ' leaves credentials unchanged.
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                ' MyBase is used rather than Me so that the flag is not set to true. Going through
                ' the shadowing property here would count as an explicit choice and block this
                ' rule on every later Url change.
                MyBase.UseDefaultCredentials = false
            End If
            ' The base URL is replaced only after the check, because the check reads MyBase.Url as
            ' the old endpoint. If it were set first, the check would compare the new URL with
            ' itself: one test needs it local and another needs it not local, so credentials would
            ' never be switched off.
            MyBase.Url = value
        End Set
    End Property

    ''' <summary>
    ''' Shadows the base property so that any assignment made through this class, true or false,
    ''' records that the caller chose credentials. Assignments made through a base-class reference
    ''' bypass the flag.
    ''' </summary>
    Public Shadows Property UseDefaultCredentials() As Boolean
        Get
            Return MyBase.UseDefaultCredentials
        End Get
        Set
            MyBase.UseDefaultCredentials = value
            ' After construction nothing resets the flag to false, so once a caller sets
            ' credentials here, the Url setter leaves them alone for the life of the instance.
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property

    ''' <summary>
    ''' Raised only for calls started through OBMENO_CC_TransactionAsync. The blocking
    ''' OBMENO_CC_Transaction never raises it.
    ''' </summary>
    Public Event OBMENO_CC_TransactionCompleted As OBMENO_CC_TransactionCompletedEventHandler

    ''' <summary>
    ''' VB backs each event with a hidden field named after the event plus Event, such as
    ''' OBMENO_PutTransactionRequestCompletedEvent. The private completion handlers test those
    ''' fields for Nothing to see whether any handler is attached.
    ''' </summary>
    Public Event OBMENO_PutTransactionRequestCompleted As OBMENO_PutTransactionRequestCompletedEventHandler

    ''' <summary>
    ''' Handlers may be attached after the Async call has started. The completion handler looks at
    ''' the event only when the call finishes, so a handler attached before then still receives the
    ''' result.
    ''' </summary>
    Public Event OBMENO_GetTransactionResultsCompleted As OBMENO_GetTransactionResultsCompletedEventHandler

    Public Event OBMENO_PutMultiTransactionRequestZIPCompleted As OBMENO_PutMultiTransactionRequestZIPCompletedEventHandler

    Public Event OBMENO_PutMultiTransactionRequestCompleted As OBMENO_PutMultiTransactionRequestCompletedEventHandler

    Public Event OBMENO_GetMultiTransactionResultsCompleted As OBMENO_GetMultiTransactionResultsCompletedEventHandler

    ''' <summary>
    ''' Raised with this instance as sender, so one handler shared by several client instances can
    ''' tell them apart by sender.
    ''' </summary>
    Public Event OBMENO_TransmitCompleted As OBMENO_TransmitCompletedEventHandler

    Public Event OBMENO_PingCompleted As OBMENO_PingCompletedEventHandler

    Public Event OBMENO_GetTransactionIDCompleted As OBMENO_GetTransactionIDCompletedEventHandler

    Public Event OBMENO_GetErrorDescriptionCompleted As OBMENO_GetErrorDescriptionCompletedEventHandler

    Public Event OBMENO_SendNotesCompleted As OBMENO_SendNotesCompletedEventHandler

    Public Event OBMENO_PutTransactionAcknowledgeCompleted As OBMENO_PutTransactionAcknowledgeCompletedEventHandler

    Public Event OBMENO_GetTerminalInfoCompleted As OBMENO_GetTerminalInfoCompletedEventHandler

    Public Event OBMENO_TokenHandlerCompleted As OBMENO_TokenHandlerCompletedEventHandler

    Public Event OBMENO_Redirect_GetTransIDCompleted As OBMENO_Redirect_GetTransIDCompletedEventHandler

    Public Event OBMENO_Redirect_GetTransResultCompleted As OBMENO_Redirect_GetTransResultCompletedEventHandler

    Public Event OBMENO_GetTerminalDBCompleted As OBMENO_GetTerminalDBCompletedEventHandler

    Public Event OBMENO_TerminalDB_AckCompleted As OBMENO_TerminalDB_AckCompletedEventHandler

    ''' <summary>
    ''' Document/literal wrapped style puts the request and the response each inside one element
    ''' named after the method, in the given namespace. The first string is sent as the
    ''' SOAPAction header. Parameter names become element names, so renaming a parameter changes
    ''' the message the server receives.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.arkom.co.il/OBMENO_CC_Transaction", RequestNamespace:="https://secure.arkom.co.il/", ResponseNamespace:="https://secure.arkom.co.il/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function OBMENO_CC_Transaction(ByVal TerminalNUM As String, ByVal Password As String, ByVal TransactionID As String, ByVal CardNum As String, ByVal CardExpiry As String, ByVal TransSum As Double, ByVal TransPoints As Double, ByVal Last4Digits As String, ByVal CVV2 As String, ByVal ID As String, ByVal TransCurrency As String, ByVal ISO_Currency As String, ByVal CreditType As Integer, ByVal ApprovalCode As String, ByVal FirstPayment As Double, ByVal FixedPayment As Double, ByVal NumOfFixedPayments As Integer, ByVal TransRef As String, ByVal J_Prm As Integer, ByVal Z_Prm As String, ByVal Q_Prm As String, ByVal R_Prm As String, ByRef Answer As String, ByRef MerchantNote As String, ByRef ClientNote As String) As Integer
        ' The array must list the values in exactly the order of this method's parameters,
        ' ByRef ones included. Invoke serializes them against the metadata of the method named
        ' by the string. The ByRef values are sent in the request as well as read back.
        Dim results() As Object = Me.Invoke("OBMENO_CC_Transaction", New Object() {TerminalNUM, Password, TransactionID, CardNum, CardExpiry, TransSum, TransPoints, Last4Digits, CVV2, ID, TransCurrency, _
                    ISO_Currency, CreditType, ApprovalCode, FirstPayment, FixedPayment, NumOfFixedPayments, TransRef, J_Prm, Z_Prm, Q_Prm, _
                    R_Prm, Answer, MerchantNote, ClientNote})
        ' results(0) is always the return value, and the ByRef outputs follow from index 1 in
        ' declaration order. Adding, removing or reordering a ByRef parameter shifts every
        ' index after it.
        Answer = CType(results(1),String)
        MerchantNote = CType(results(2),String)
        ClientNote = CType(results(3),String)
        ' No return code is turned into an exception here. Only a SOAP fault or a transport
        ' failure makes Invoke throw, so callers must inspect this value themselves.
        Return CType(results(0),Integer)
    End Function

    ''' <summary>
    ''' Passes Nothing as the state, so this call cannot be told apart from other state-less
    ''' calls in the completion event or in CancelAsync.
    ''' </summary>
    Public Overloads Sub OBMENO_CC_TransactionAsync(ByVal TerminalNUM As String, ByVal Password As String, ByVal TransactionID As String, ByVal CardNum As String, ByVal CardExpiry As String, ByVal TransSum As Double, ByVal TransPoints As Double, ByVal Last4Digits As String, ByVal CVV2 As String, ByVal ID As String, ByVal TransCurrency As String, ByVal ISO_Currency As String, ByVal CreditType As Integer, ByVal ApprovalCode As String, ByVal FirstPayment As Double, ByVal FixedPayment As Double, ByVal NumOfFixedPayments As Integer, ByVal TransRef As String, ByVal J_Prm As Integer, ByVal Z_Prm As String, ByVal Q_Prm As String, ByVal R_Prm As String, ByVal Answer As String, ByVal MerchantNote As String, ByVal ClientNote As String)
        ' Forwards all 25 operation arguments by position and adds Nothing as userState. Both
        ' overloads must keep the same parameter order, or values would land in the wrong XML
        ' elements.
        Me.OBMENO_CC_TransactionAsync(TerminalNUM, Password, TransactionID, CardNum, CardExpiry, TransSum, TransPoints, Last4Digits, CVV2, ID, TransCurrency, _
                ISO_Currency, CreditType, ApprovalCode, FirstPayment, FixedPayment, NumOfFixedPayments, TransRef, J_Prm, Z_Prm, Q_Prm, _
                R_Prm, Answer, MerchantNote, ClientNote, Nothing)
    End Sub

    ''' <summary>
    ''' The blocking version's ByRef parameters are ByVal here. Their values are still sent, but
    ''' the server's returned values arrive only in the Results of the completion event args,
    ''' never in the caller's variables. Each pending call needs its own userState. Starting
    ''' another call while one with the same state object is still outstanding is rejected by
    ''' the base class with an exception.
    ''' </summary>
    Public Overloads Sub OBMENO_CC_TransactionAsync(ByVal TerminalNUM As String, ByVal Password As String, ByVal TransactionID As String, ByVal CardNum As String, ByVal CardExpiry As String, ByVal TransSum As Double, ByVal TransPoints As Double, ByVal Last4Digits As String, ByVal CVV2 As String, ByVal ID As String, ByVal TransCurrency As String, ByVal ISO_Currency As String, ByVal CreditType As Integer, ByVal ApprovalCode As String, ByVal FirstPayment As Double, ByVal FixedPayment As Double, ByVal NumOfFixedPayments As Integer, ByVal TransRef As String, ByVal J_Prm As Integer, ByVal Z_Prm As String, ByVal Q_Prm As String, ByVal R_Prm As String, ByVal Answer As String, ByVal MerchantNote As String, ByVal ClientNote As String, ByVal userState As Object)
        ' The delegate is created on first use and reused by every later call of this
        ' operation on this instance.
        If (Me.OBMENO_CC_TransactionOperationCompleted Is Nothing) Then
            Me.OBMENO_CC_TransactionOperationCompleted = AddressOf Me.OnOBMENO_CC_TransactionOperationCompleted
        End If
        ' InvokeAsync is given the name of the blocking method. That method's signature and
        ' SoapDocumentMethod attribute define this message too, so the array must follow its
        ' parameter order even though every parameter here is ByVal.
        Me.InvokeAsync("OBMENO_CC_Transaction", New Object() {TerminalNUM, Password, TransactionID, CardNum, CardExpiry, TransSum, TransPoints, Last4Digits, CVV2, ID, TransCurrency, _
                    ISO_Currency, CreditType, ApprovalCode, FirstPayment, FixedPayment, NumOfFixedPayments, TransRef, J_Prm, Z_Prm, Q_Prm, _
                    R_Prm, Answer, MerchantNote, ClientNote}, Me.OBMENO_CC_TransactionOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Runs through the context captured when InvokeAsync was called. When the call starts on a
    ''' Windows Forms UI thread, handlers run on that UI thread.
    ''' </summary>
    Private Sub OnOBMENO_CC_TransactionOperationCompleted(ByVal arg As Object)
        ' With no handler attached the outcome is discarded, including any error. An async
        ' failure appears only in the event args' Error and is never thrown to the caller.
        If (Not (Me.OBMENO_CC_TransactionCompletedEvent) Is Nothing) Then
            ' The cast holds because the base class hands each callback given to InvokeAsync an
            ' InvokeCompletedEventArgs. It carries the results array, the error, the cancel flag
            ' and the userState.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The event args receive the whole results array. Cancelled is true when
            ' CancelAsync stopped the call.
            RaiseEvent OBMENO_CC_TransactionCompleted(Me, New OBMENO_CC_TransactionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Uses the same 22 leading parameters as OBMENO_CC_Transaction but declares no Answer,
    ''' MerchantNote or ClientNote. Its request therefore carries three fewer elements, and its
    ''' response carries only the return code.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.arkom.co.il/OBMENO_PutTransactionRequest", RequestNamespace:="https://secure.arkom.co.il/", ResponseNamespace:="https://secure.arkom.co.il/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function OBMENO_PutTransactionRequest(ByVal TerminalNUM As String, ByVal Password As String, ByVal TransactionID As String, ByVal CardNum As String, ByVal CardExpiry As String, ByVal TransSum As Double, ByVal TransPoints As Double, ByVal Last4Digits As String, ByVal CVV2 As String, ByVal ID As String, ByVal TransCurrency As String, ByVal ISO_Currency As String, ByVal CreditType As Integer, ByVal ApprovalCode As String, ByVal FirstPayment As Double, ByVal FixedPayment As Double, ByVal NumOfFixedPayments As Integer, ByVal TransRef As String, ByVal J_Prm As Integer, ByVal Z_Prm As String, ByVal Q_Prm As String, ByVal R_Prm As String) As Integer
        ' No ByRef parameters here, so results holds only the return code at index 0.
        Dim results() As Object = Me.Invoke("OBMENO_PutTransactionRequest", New Object() {TerminalNUM, Password, TransactionID, CardNum, CardExpiry, TransSum, TransPoints, Last4Digits, CVV2, ID, TransCurrency, _
                    ISO_Currency, CreditType, ApprovalCode, FirstPayment, FixedPayment, NumOfFixedPayments, TransRef, J_Prm, Z_Prm, Q_Prm, _
                    R_Prm})
        ' results(0) is the only entry in the array here, so reading results(1) would be out of
        ' range.
        Return CType(results(0),Integer)
    End Function

    ''' <summary>
    ''' Passes the same 22 arguments on in order and appends Nothing as the state.
    ''' </summary>
    Public Overloads Sub OBMENO_PutTransactionRequestAsync(ByVal TerminalNUM As String, ByVal Password As String, ByVal TransactionID As String, ByVal CardNum As String, ByVal CardExpiry As String, ByVal TransSum As Double, ByVal TransPoints As Double, ByVal Last4Digits As String, ByVal CVV2 As String, ByVal ID As String, ByVal TransCurrency As String, ByVal ISO_Currency As String, ByVal CreditType As Integer, ByVal ApprovalCode As String, ByVal FirstPayment As Double, ByVal FixedPayment As Double, ByVal NumOfFixedPayments As Integer, ByVal TransRef As String, ByVal J_Prm As Integer, ByVal Z_Prm As String, ByVal Q_Prm As String, ByVal R_Prm As String)
        Me.OBMENO_PutTransactionRequestAsync(TerminalNUM, Password, TransactionID, CardNum, CardExpiry, TransSum, TransPoints, Last4Digits, CVV2, ID, TransCurrency, _
                ISO_Currency, CreditType, ApprovalCode, FirstPayment, FixedPayment, NumOfFixedPayments, TransRef, J_Prm, Z_Prm, Q_Prm, _
                R_Prm, Nothing)
    End Sub

    ''' <summary>
    ''' Every parameter is sent only, so the completion results hold just the return code at index
    ''' 0.
    ''' </summary>
    Public Overloads Sub OBMENO_PutTransactionRequestAsync(ByVal TerminalNUM As String, ByVal Password As String, ByVal TransactionID As String, ByVal CardNum As String, ByVal CardExpiry As String, ByVal TransSum As Double, ByVal TransPoints As Double, ByVal Last4Digits As String, ByVal CVV2 As String, ByVal ID As String, ByVal TransCurrency As String, ByVal ISO_Currency As String, ByVal CreditType As Integer, ByVal ApprovalCode As String, ByVal FirstPayment As Double, ByVal FixedPayment As Double, ByVal NumOfFixedPayments As Integer, ByVal TransRef As String, ByVal J_Prm As Integer, ByVal Z_Prm As String, ByVal Q_Prm As String, ByVal R_Prm As String, ByVal userState As Object)
        If (Me.OBMENO_PutTransactionRequestOperationCompleted Is Nothing) Then
            Me.OBMENO_PutTransactionRequestOperationCompleted = AddressOf Me.OnOBMENO_PutTransactionRequestOperationCompleted
        End If
        Me.InvokeAsync("OBMENO_PutTransactionRequest", New Object() {TerminalNUM, Password, TransactionID, CardNum, CardExpiry, TransSum, TransPoints, Last4Digits, CVV2, ID, TransCurrency, _
                    ISO_Currency, CreditType, ApprovalCode, FirstPayment, FixedPayment, NumOfFixedPayments, TransRef, J_Prm, Z_Prm, Q_Prm, _
                    R_Prm}, Me.OBMENO_PutTransactionRequestOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Runs once for each finished OBMENO_PutTransactionRequestAsync call, whether it succeeded,
    ''' failed or was cancelled. Telling these apart is left to the event args.
    ''' </summary>
    Private Sub OnOBMENO_PutTransactionRequestOperationCompleted(ByVal arg As Object)
        If (Not (Me.OBMENO_PutTransactionRequestCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent OBMENO_PutTransactionRequestCompleted(Me, New OBMENO_PutTransactionRequestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Takes the same three leading values as the single-transaction requests. It returns, through
    ''' ByRef, the same three strings that OBMENO_CC_Transaction fills, at the same result indexes 1
    ''' to 3.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.arkom.co.il/OBMENO_GetTransactionResults", RequestNamespace:="https://secure.arkom.co.il/", ResponseNamespace:="https://secure.arkom.co.il/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function OBMENO_GetTransactionResults(ByVal TerminalNum As String, ByVal Password As String, ByVal TransactionID As String, ByRef Answer As String, ByRef MerchantNote As String, ByRef ClientNote As String) As Integer
        ' This method spells the parameter TerminalNum while others use TerminalNUM. Parameter
        ' names are XML element names, and XML is case-sensitive, so each spelling must stay
        ' exactly as it is.
        Dim results() As Object = Me.Invoke("OBMENO_GetTransactionResults", New Object() {TerminalNum, Password, TransactionID, Answer, MerchantNote, ClientNote})
        ' MerchantNote and ClientNote follow Answer at indexes 2 and 3, matching their
        ' declaration order.
        Answer = CType(results(1),String)
        MerchantNote = CType(results(2),String)
        ClientNote = CType(results(3),String)
        Return CType(results(0),Integer)
    End Function

    ''' <summary>
    ''' Answer, MerchantNote and ClientNote are ByVal in both Async overloads. Whatever is passed is
    ''' sent, but the server's replacements reach only the completion event's results.
    ''' </summary>
    Public Overloads Sub OBMENO_GetTransactionResultsAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal TransactionID As String, ByVal Answer As String, ByVal MerchantNote As String, ByVal ClientNote As String)
        Me.OBMENO_GetTransactionResultsAsync(TerminalNum, Password, TransactionID, Answer, MerchantNote, ClientNote, Nothing)
    End Sub

    Public Overloads Sub OBMENO_GetTransactionResultsAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal TransactionID As String, ByVal Answer As String, ByVal MerchantNote As String, ByVal ClientNote As String, ByVal userState As Object)
        If (Me.OBMENO_GetTransactionResultsOperationCompleted Is Nothing) Then
            Me.OBMENO_GetTransactionResultsOperationCompleted = AddressOf Me.OnOBMENO_GetTransactionResultsOperationCompleted
        End If
        Me.InvokeAsync("OBMENO_GetTransactionResults", New Object() {TerminalNum, Password, TransactionID, Answer, MerchantNote, ClientNote}, Me.OBMENO_GetTransactionResultsOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Fires after each OBMENO_GetTransactionResultsAsync call ends. The results array passed on
    ''' has the return code at index 0 and the three strings at 1 to 3, as in the blocking function.
    ''' </summary>
    Private Sub OnOBMENO_GetTransactionResultsOperationCompleted(ByVal arg As Object)
        If (Not (Me.OBMENO_GetTransactionResultsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent OBMENO_GetTransactionResultsCompleted(Me, New OBMENO_GetTransactionResultsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' The base64Binary data type makes the byte array travel as base64 text inside the ZipFile
    ''' element, which grows it by a third. For example, 3000 bytes become 4000 characters.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.arkom.co.il/OBMENO_PutMultiTransactionRequestZIP", RequestNamespace:="https://secure.arkom.co.il/", ResponseNamespace:="https://secure.arkom.co.il/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function OBMENO_PutMultiTransactionRequestZIP(ByVal TerminalNUM As String, ByVal Password As String, ByVal TransactionID As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal ZipFile() As Byte) As Integer
        ' ZipFile goes in as a single Byte() element of the array rather than one entry per
        ' byte, so the array has four entries to match the four parameters.
        Dim results() As Object = Me.Invoke("OBMENO_PutMultiTransactionRequestZIP", New Object() {TerminalNUM, Password, TransactionID, ZipFile})
        ' The byte array is sent only and never read back, so the return code is the only result.
        Return CType(results(0),Integer)
    End Function

    ''' <summary>
    ''' Passes ZipFile on unchanged, with Nothing as the state.
    ''' </summary>
    Public Overloads Sub OBMENO_PutMultiTransactionRequestZIPAsync(ByVal TerminalNUM As String, ByVal Password As String, ByVal TransactionID As String, ByVal ZipFile() As Byte)
        Me.OBMENO_PutMultiTransactionRequestZIPAsync(TerminalNUM, Password, TransactionID, ZipFile, Nothing)
    End Sub

    Public Overloads Sub OBMENO_PutMultiTransactionRequestZIPAsync(ByVal TerminalNUM As String, ByVal Password As String, ByVal TransactionID As String, ByVal ZipFile() As Byte, ByVal userState As Object)
        If (Me.OBMENO_PutMultiTransactionRequestZIPOperationCompleted Is Nothing) Then
            Me.OBMENO_PutMultiTransactionRequestZIPOperationCompleted = AddressOf Me.OnOBMENO_PutMultiTransactionRequestZIPOperationCompleted
        End If
        ' The state goes last as InvokeAsync's own argument and not into the argument array, so
        ' userState is never part of the message sent to the server.
        Me.InvokeAsync("OBMENO_PutMultiTransactionRequestZIP", New Object() {TerminalNUM, Password, TransactionID, ZipFile}, Me.OBMENO_PutMultiTransactionRequestZIPOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Raised for the ZIP upload only. Its results array holds just the return code.
    ''' </summary>
    Private Sub OnOBMENO_PutMultiTransactionRequestZIPOperationCompleted(ByVal arg As Object)
        If (Not (Me.OBMENO_PutMultiTransactionRequestZIPCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent OBMENO_PutMultiTransactionRequestZIPCompleted(Me, New OBMENO_PutMultiTransactionRequestZIPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Carries the same three leading values as the ZIP upload but takes the batch as a String. The
    ''' serializer escapes XML-special characters in RequestBuffer, so any markup inside it arrives
    ''' as text rather than as child elements.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.arkom.co.il/OBMENO_PutMultiTransactionRequest", RequestNamespace:="https://secure.arkom.co.il/", ResponseNamespace:="https://secure.arkom.co.il/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function OBMENO_PutMultiTransactionRequest(ByVal TerminalNUM As String, ByVal Password As String, ByVal TransactionID As String, ByVal RequestBuffer As String) As Integer
        Dim results() As Object = Me.Invoke("OBMENO_PutMultiTransactionRequest", New Object() {TerminalNUM, Password, TransactionID, RequestBuffer})
        Return CType(results(0),Integer)
    End Function

    Public Overloads Sub OBMENO_PutMultiTransactionRequestAsync(ByVal TerminalNUM As String, ByVal Password As String, ByVal TransactionID As String, ByVal RequestBuffer As String)
        Me.OBMENO_PutMultiTransactionRequestAsync(TerminalNUM, Password, TransactionID, RequestBuffer, Nothing)
    End Sub

    Public Overloads Sub OBMENO_PutMultiTransactionRequestAsync(ByVal TerminalNUM As String, ByVal Password As String, ByVal TransactionID As String, ByVal RequestBuffer As String, ByVal userState As Object)
        If (Me.OBMENO_PutMultiTransactionRequestOperationCompleted Is Nothing) Then
            Me.OBMENO_PutMultiTransactionRequestOperationCompleted = AddressOf Me.OnOBMENO_PutMultiTransactionRequestOperationCompleted
        End If
        ' RequestBuffer goes out as one String element, so the whole batch travels as a single XML
        ' text node in one request.
        Me.InvokeAsync("OBMENO_PutMultiTransactionRequest", New Object() {TerminalNUM, Password, TransactionID, RequestBuffer}, Me.OBMENO_PutMultiTransactionRequestOperationCompleted, userState)
    End Sub

    Private Sub OnOBMENO_PutMultiTransactionRequestOperationCompleted(ByVal arg As Object)
        If (Not (Me.OBMENO_PutMultiTransactionRequestCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent OBMENO_PutMultiTransactionRequestCompleted(Me, New OBMENO_PutMultiTransactionRequestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Single-string counterpart of OBMENO_GetTransactionResults. Only Answer comes back, so
    ''' results has two entries.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.arkom.co.il/OBMENO_GetMultiTransactionResults", RequestNamespace:="https://secure.arkom.co.il/", ResponseNamespace:="https://secure.arkom.co.il/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function OBMENO_GetMultiTransactionResults(ByVal TerminalNum As String, ByVal Password As String, ByVal TransactionID As String, ByRef Answer As String) As Integer
        ' Answer is sent and replaced from results(1), the only ByRef value.
        Dim results() As Object = Me.Invoke("OBMENO_GetMultiTransactionResults", New Object() {TerminalNum, Password, TransactionID, Answer})
        Answer = CType(results(1),String)
        Return CType(results(0),Integer)
    End Function

    ''' <summary>
    ''' Answer is ByVal in the Async forms: the value passed is sent but never overwritten.
    ''' </summary>
    Public Overloads Sub OBMENO_GetMultiTransactionResultsAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal TransactionID As String, ByVal Answer As String)
        Me.OBMENO_GetMultiTransactionResultsAsync(TerminalNum, Password, TransactionID, Answer, Nothing)
    End Sub

    Public Overloads Sub OBMENO_GetMultiTransactionResultsAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal TransactionID As String, ByVal Answer As String, ByVal userState As Object)
        If (Me.OBMENO_GetMultiTransactionResultsOperationCompleted Is Nothing) Then
            Me.OBMENO_GetMultiTransactionResultsOperationCompleted = AddressOf Me.OnOBMENO_GetMultiTransactionResultsOperationCompleted
        End If
        Me.InvokeAsync("OBMENO_GetMultiTransactionResults", New Object() {TerminalNum, Password, TransactionID, Answer}, Me.OBMENO_GetMultiTransactionResultsOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' The results array handed to the event args has the return code at index 0 and the returned
    ''' Answer at index 1.
    ''' </summary>
    Private Sub OnOBMENO_GetMultiTransactionResultsOperationCompleted(ByVal arg As Object)
        If (Not (Me.OBMENO_GetMultiTransactionResultsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent OBMENO_GetMultiTransactionResultsCompleted(Me, New OBMENO_GetMultiTransactionResultsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Names its third parameter TransID rather than TransactionID as most operations here do. The
    ''' element name follows the parameter, so the server receives a differently named element for
    ''' it.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.arkom.co.il/OBMENO_Transmit", RequestNamespace:="https://secure.arkom.co.il/", ResponseNamespace:="https://secure.arkom.co.il/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function OBMENO_Transmit(ByVal TerminalNum As String, ByVal Password As String, ByVal TransID As String) As Integer
        Dim results() As Object = Me.Invoke("OBMENO_Transmit", New Object() {TerminalNum, Password, TransID})
        ' Return code only, since TransID is sent but not read back.
        Return CType(results(0),Integer)
    End Function

    Public Overloads Sub OBMENO_TransmitAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal TransID As String)
        Me.OBMENO_TransmitAsync(TerminalNum, Password, TransID, Nothing)
    End Sub

    Public Overloads Sub OBMENO_TransmitAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal TransID As String, ByVal userState As Object)
        If (Me.OBMENO_TransmitOperationCompleted Is Nothing) Then
            Me.OBMENO_TransmitOperationCompleted = AddressOf Me.OnOBMENO_TransmitOperationCompleted
        End If
        Me.InvokeAsync("OBMENO_Transmit", New Object() {TerminalNum, Password, TransID}, Me.OBMENO_TransmitOperationCompleted, userState)
    End Sub

    Private Sub OnOBMENO_TransmitOperationCompleted(ByVal arg As Object)
        If (Not (Me.OBMENO_TransmitCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent OBMENO_TransmitCompleted(Me, New OBMENO_TransmitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Sends only TerminalNum and Password and reads back only the return code, the smallest
    ''' message in this class.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.arkom.co.il/OBMENO_Ping", RequestNamespace:="https://secure.arkom.co.il/", ResponseNamespace:="https://secure.arkom.co.il/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function OBMENO_Ping(ByVal TerminalNum As String, ByVal Password As String) As Integer
        ' A two-entry argument array, whose order, TerminalNum then Password, must match the
        ' signature.
        Dim results() As Object = Me.Invoke("OBMENO_Ping", New Object() {TerminalNum, Password})
        Return CType(results(0),Integer)
    End Function

    Public Overloads Sub OBMENO_PingAsync(ByVal TerminalNum As String, ByVal Password As String)
        Me.OBMENO_PingAsync(TerminalNum, Password, Nothing)
    End Sub

    Public Overloads Sub OBMENO_PingAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal userState As Object)
        If (Me.OBMENO_PingOperationCompleted Is Nothing) Then
            Me.OBMENO_PingOperationCompleted = AddressOf Me.OnOBMENO_PingOperationCompleted
        End If
        Me.InvokeAsync("OBMENO_Ping", New Object() {TerminalNum, Password}, Me.OBMENO_PingOperationCompleted, userState)
    End Sub

    Private Sub OnOBMENO_PingOperationCompleted(ByVal arg As Object)
        If (Not (Me.OBMENO_PingCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent OBMENO_PingCompleted(Me, New OBMENO_PingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.arkom.co.il/OBMENO_GetTransactionID", RequestNamespace:="https://secure.arkom.co.il/", ResponseNamespace:="https://secure.arkom.co.il/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function OBMENO_GetTransactionID(ByVal TerminalNum As String, ByVal Password As String, ByRef TransactionID As String) As Integer
        ' TransactionID is both sent and replaced from results(1), so the caller's variable
        ' holds the server's value afterwards.
        Dim results() As Object = Me.Invoke("OBMENO_GetTransactionID", New Object() {TerminalNum, Password, TransactionID})
        TransactionID = CType(results(1),String)
        Return CType(results(0),Integer)
    End Function

    ''' <summary>
    ''' Sends the caller's TransactionID as given. The value the server returns appears only in the
    ''' completion event's results.
    ''' </summary>
    Public Overloads Sub OBMENO_GetTransactionIDAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal TransactionID As String)
        Me.OBMENO_GetTransactionIDAsync(TerminalNum, Password, TransactionID, Nothing)
    End Sub

    Public Overloads Sub OBMENO_GetTransactionIDAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal TransactionID As String, ByVal userState As Object)
        If (Me.OBMENO_GetTransactionIDOperationCompleted Is Nothing) Then
            Me.OBMENO_GetTransactionIDOperationCompleted = AddressOf Me.OnOBMENO_GetTransactionIDOperationCompleted
        End If
        Me.InvokeAsync("OBMENO_GetTransactionID", New Object() {TerminalNum, Password, TransactionID}, Me.OBMENO_GetTransactionIDOperationCompleted, userState)
    End Sub

    Private Sub OnOBMENO_GetTransactionIDOperationCompleted(ByVal arg As Object)
        If (Not (Me.OBMENO_GetTransactionIDCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent OBMENO_GetTransactionIDCompleted(Me, New OBMENO_GetTransactionIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' ErrorCode is a String, although every function here returns an Integer code. Under Option
    ''' Strict Off, an Integer passed as ErrorCode converts implicitly to its decimal text, so 17 is
    ''' sent as "17".
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.arkom.co.il/OBMENO_GetErrorDescription", RequestNamespace:="https://secure.arkom.co.il/", ResponseNamespace:="https://secure.arkom.co.il/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function OBMENO_GetErrorDescription(ByVal TerminalNum As String, ByVal Password As String, ByVal TransactionID As String, ByVal ErrorCode As String, ByRef ErrorDesc As String) As Integer
        ' ErrorDesc is sent with the request and then replaced from results(1). The value
        ' passed in only affects the outgoing message.
        Dim results() As Object = Me.Invoke("OBMENO_GetErrorDescription", New Object() {TerminalNum, Password, TransactionID, ErrorCode, ErrorDesc})
        ErrorDesc = CType(results(1),String)
        Return CType(results(0),Integer)
    End Function

    Public Overloads Sub OBMENO_GetErrorDescriptionAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal TransactionID As String, ByVal ErrorCode As String, ByVal ErrorDesc As String)
        Me.OBMENO_GetErrorDescriptionAsync(TerminalNum, Password, TransactionID, ErrorCode, ErrorDesc, Nothing)
    End Sub

    Public Overloads Sub OBMENO_GetErrorDescriptionAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal TransactionID As String, ByVal ErrorCode As String, ByVal ErrorDesc As String, ByVal userState As Object)
        If (Me.OBMENO_GetErrorDescriptionOperationCompleted Is Nothing) Then
            Me.OBMENO_GetErrorDescriptionOperationCompleted = AddressOf Me.OnOBMENO_GetErrorDescriptionOperationCompleted
        End If
        Me.InvokeAsync("OBMENO_GetErrorDescription", New Object() {TerminalNum, Password, TransactionID, ErrorCode, ErrorDesc}, Me.OBMENO_GetErrorDescriptionOperationCompleted, userState)
    End Sub

    Private Sub OnOBMENO_GetErrorDescriptionOperationCompleted(ByVal arg As Object)
        If (Not (Me.OBMENO_GetErrorDescriptionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent OBMENO_GetErrorDescriptionCompleted(Me, New OBMENO_GetErrorDescriptionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' All six parameters are sent only, so the response is just the return code. MerchantNote and
    ''' ClientNote only go out here, while OBMENO_CC_Transaction also reads them back.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.arkom.co.il/OBMENO_SendNotes", RequestNamespace:="https://secure.arkom.co.il/", ResponseNamespace:="https://secure.arkom.co.il/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function OBMENO_SendNotes(ByVal TerminalNum As String, ByVal Password As String, ByVal TransactionID As String, ByVal MerchantNote As String, ByVal ClientNote As String, ByVal ClientEmail As String) As Integer
        Dim results() As Object = Me.Invoke("OBMENO_SendNotes", New Object() {TerminalNum, Password, TransactionID, MerchantNote, ClientNote, ClientEmail})
        Return CType(results(0),Integer)
    End Function

    Public Overloads Sub OBMENO_SendNotesAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal TransactionID As String, ByVal MerchantNote As String, ByVal ClientNote As String, ByVal ClientEmail As String)
        Me.OBMENO_SendNotesAsync(TerminalNum, Password, TransactionID, MerchantNote, ClientNote, ClientEmail, Nothing)
    End Sub

    Public Overloads Sub OBMENO_SendNotesAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal TransactionID As String, ByVal MerchantNote As String, ByVal ClientNote As String, ByVal ClientEmail As String, ByVal userState As Object)
        If (Me.OBMENO_SendNotesOperationCompleted Is Nothing) Then
            Me.OBMENO_SendNotesOperationCompleted = AddressOf Me.OnOBMENO_SendNotesOperationCompleted
        End If
        Me.InvokeAsync("OBMENO_SendNotes", New Object() {TerminalNum, Password, TransactionID, MerchantNote, ClientNote, ClientEmail}, Me.OBMENO_SendNotesOperationCompleted, userState)
    End Sub

    Private Sub OnOBMENO_SendNotesOperationCompleted(ByVal arg As Object)
        If (Not (Me.OBMENO_SendNotesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent OBMENO_SendNotesCompleted(Me, New OBMENO_SendNotesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Three sent-only values and a return code. It has the same shape as OBMENO_Transmit, but its
    ''' third parameter is named TransactionID.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.arkom.co.il/OBMENO_PutTransactionAcknowledge", RequestNamespace:="https://secure.arkom.co.il/", ResponseNamespace:="https://secure.arkom.co.il/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function OBMENO_PutTransactionAcknowledge(ByVal TerminalNum As String, ByVal Password As String, ByVal TransactionID As String) As Integer
        Dim results() As Object = Me.Invoke("OBMENO_PutTransactionAcknowledge", New Object() {TerminalNum, Password, TransactionID})
        Return CType(results(0),Integer)
    End Function

    Public Overloads Sub OBMENO_PutTransactionAcknowledgeAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal TransactionID As String)
        Me.OBMENO_PutTransactionAcknowledgeAsync(TerminalNum, Password, TransactionID, Nothing)
    End Sub

    Public Overloads Sub OBMENO_PutTransactionAcknowledgeAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal TransactionID As String, ByVal userState As Object)
        If (Me.OBMENO_PutTransactionAcknowledgeOperationCompleted Is Nothing) Then
            Me.OBMENO_PutTransactionAcknowledgeOperationCompleted = AddressOf Me.OnOBMENO_PutTransactionAcknowledgeOperationCompleted
        End If
        Me.InvokeAsync("OBMENO_PutTransactionAcknowledge", New Object() {TerminalNum, Password, TransactionID}, Me.OBMENO_PutTransactionAcknowledgeOperationCompleted, userState)
    End Sub

    Private Sub OnOBMENO_PutTransactionAcknowledgeOperationCompleted(ByVal arg As Object)
        If (Not (Me.OBMENO_PutTransactionAcknowledgeCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent OBMENO_PutTransactionAcknowledgeCompleted(Me, New OBMENO_PutTransactionAcknowledgeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.arkom.co.il/OBMENO_GetTerminalInfo", RequestNamespace:="https://secure.arkom.co.il/", ResponseNamespace:="https://secure.arkom.co.il/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function OBMENO_GetTerminalInfo(ByVal TerminalNum As String, ByVal Password As String, ByRef Terminal_Name As String, ByRef Terminal_Email As String) As Integer
        ' Terminal_Name and Terminal_Email are sent as passed, then replaced from results(1)
        ' and results(2) in that order.
        Dim results() As Object = Me.Invoke("OBMENO_GetTerminalInfo", New Object() {TerminalNum, Password, Terminal_Name, Terminal_Email})
        ' If Invoke throws, these assignments never run, so the caller's variables keep the values
        ' they had before the call. The same holds for every ByRef output in this class.
        Terminal_Name = CType(results(1),String)
        Terminal_Email = CType(results(2),String)
        Return CType(results(0),Integer)
    End Function

    Public Overloads Sub OBMENO_GetTerminalInfoAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal Terminal_Name As String, ByVal Terminal_Email As String)
        Me.OBMENO_GetTerminalInfoAsync(TerminalNum, Password, Terminal_Name, Terminal_Email, Nothing)
    End Sub

    Public Overloads Sub OBMENO_GetTerminalInfoAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal Terminal_Name As String, ByVal Terminal_Email As String, ByVal userState As Object)
        If (Me.OBMENO_GetTerminalInfoOperationCompleted Is Nothing) Then
            Me.OBMENO_GetTerminalInfoOperationCompleted = AddressOf Me.OnOBMENO_GetTerminalInfoOperationCompleted
        End If
        Me.InvokeAsync("OBMENO_GetTerminalInfo", New Object() {TerminalNum, Password, Terminal_Name, Terminal_Email}, Me.OBMENO_GetTerminalInfoOperationCompleted, userState)
    End Sub

    Private Sub OnOBMENO_GetTerminalInfoOperationCompleted(ByVal arg As Object)
        If (Not (Me.OBMENO_GetTerminalInfoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent OBMENO_GetTerminalInfoCompleted(Me, New OBMENO_GetTerminalInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' TokenSTR is at index 3 of the outgoing array but at index 1 of results, because the two
    ''' arrays are indexed independently. OPcode goes out as an Integer element.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.arkom.co.il/OBMENO_TokenHandler", RequestNamespace:="https://secure.arkom.co.il/", ResponseNamespace:="https://secure.arkom.co.il/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function OBMENO_TokenHandler(ByVal TerminalNum As String, ByVal Password As String, ByVal OPcode As Integer, ByRef TokenSTR As String, ByVal PAN As String, ByVal AltPan As String) As Integer
        ' TokenSTR is the only value sent in both directions and is overwritten from
        ' results(1). OPcode, PAN and AltPan are sent only.
        Dim results() As Object = Me.Invoke("OBMENO_TokenHandler", New Object() {TerminalNum, Password, OPcode, TokenSTR, PAN, AltPan})
        TokenSTR = CType(results(1),String)
        Return CType(results(0),Integer)
    End Function

    Public Overloads Sub OBMENO_TokenHandlerAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal OPcode As Integer, ByVal TokenSTR As String, ByVal PAN As String, ByVal AltPan As String)
        Me.OBMENO_TokenHandlerAsync(TerminalNum, Password, OPcode, TokenSTR, PAN, AltPan, Nothing)
    End Sub

    Public Overloads Sub OBMENO_TokenHandlerAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal OPcode As Integer, ByVal TokenSTR As String, ByVal PAN As String, ByVal AltPan As String, ByVal userState As Object)
        If (Me.OBMENO_TokenHandlerOperationCompleted Is Nothing) Then
            Me.OBMENO_TokenHandlerOperationCompleted = AddressOf Me.OnOBMENO_TokenHandlerOperationCompleted
        End If
        Me.InvokeAsync("OBMENO_TokenHandler", New Object() {TerminalNum, Password, OPcode, TokenSTR, PAN, AltPan}, Me.OBMENO_TokenHandlerOperationCompleted, userState)
    End Sub

    Private Sub OnOBMENO_TokenHandlerOperationCompleted(ByVal arg As Object)
        If (Not (Me.OBMENO_TokenHandlerCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent OBMENO_TokenHandlerCompleted(Me, New OBMENO_TokenHandlerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' TransCurrency is an Integer here but a String in OBMENO_CC_Transaction, and the password
    ''' parameter is TerminalPassword rather than Password. The element names and XML types differ
    ''' accordingly.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.arkom.co.il/OBMENO_Redirect_GetTransID", RequestNamespace:="https://secure.arkom.co.il/", ResponseNamespace:="https://secure.arkom.co.il/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function OBMENO_Redirect_GetTransID(ByVal TerminalNum As String, ByVal TerminalPassword As String, ByRef TransSUM As Double, ByVal TransTASH As Integer, ByVal TransREF As String, ByVal TransCurrency As Integer, ByVal CreditType As Integer, ByVal CustomerEmail As String, ByVal ReturnURL As String, ByRef TransID As String) As Integer
        ' TransSUM is sent and then overwritten from results(1), so after the call the
        ' caller's amount variable holds whatever value the server returned.
        Dim results() As Object = Me.Invoke("OBMENO_Redirect_GetTransID", New Object() {TerminalNum, TerminalPassword, TransSUM, TransTASH, TransREF, TransCurrency, CreditType, CustomerEmail, ReturnURL, TransID})
        ' Index 1 is TransSUM and index 2 is TransID, the two ByRef parameters in declaration
        ' order. TransTASH and the parameters after it, up to ReturnURL, are sent only.
        TransSUM = CType(results(1),Double)
        TransID = CType(results(2),String)
        Return CType(results(0),Integer)
    End Function

    Public Overloads Sub OBMENO_Redirect_GetTransIDAsync(ByVal TerminalNum As String, ByVal TerminalPassword As String, ByVal TransSUM As Double, ByVal TransTASH As Integer, ByVal TransREF As String, ByVal TransCurrency As Integer, ByVal CreditType As Integer, ByVal CustomerEmail As String, ByVal ReturnURL As String, ByVal TransID As String)
        Me.OBMENO_Redirect_GetTransIDAsync(TerminalNum, TerminalPassword, TransSUM, TransTASH, TransREF, TransCurrency, CreditType, CustomerEmail, ReturnURL, TransID, Nothing)
    End Sub

    ''' <summary>
    ''' TransSUM is ByVal here, so any amount the server returns appears only in the event args
    ''' and the caller's value stays as passed.
    ''' </summary>
    Public Overloads Sub OBMENO_Redirect_GetTransIDAsync(ByVal TerminalNum As String, ByVal TerminalPassword As String, ByVal TransSUM As Double, ByVal TransTASH As Integer, ByVal TransREF As String, ByVal TransCurrency As Integer, ByVal CreditType As Integer, ByVal CustomerEmail As String, ByVal ReturnURL As String, ByVal TransID As String, ByVal userState As Object)
        If (Me.OBMENO_Redirect_GetTransIDOperationCompleted Is Nothing) Then
            Me.OBMENO_Redirect_GetTransIDOperationCompleted = AddressOf Me.OnOBMENO_Redirect_GetTransIDOperationCompleted
        End If
        ' TransSUM goes out at index 2 and TransID at index 9 of this array. In the completion
        ' results they come back at indexes 1 and 2.
        Me.InvokeAsync("OBMENO_Redirect_GetTransID", New Object() {TerminalNum, TerminalPassword, TransSUM, TransTASH, TransREF, TransCurrency, CreditType, CustomerEmail, ReturnURL, TransID}, Me.OBMENO_Redirect_GetTransIDOperationCompleted, userState)
    End Sub

    Private Sub OnOBMENO_Redirect_GetTransIDOperationCompleted(ByVal arg As Object)
        If (Not (Me.OBMENO_Redirect_GetTransIDCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent OBMENO_Redirect_GetTransIDCompleted(Me, New OBMENO_Redirect_GetTransIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Uses TerminalPassword like OBMENO_Redirect_GetTransID and takes TransID as a sent-only
    ''' String. TransResult is the one ByRef output.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.arkom.co.il/OBMENO_Redirect_GetTransResult", RequestNamespace:="https://secure.arkom.co.il/", ResponseNamespace:="https://secure.arkom.co.il/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function OBMENO_Redirect_GetTransResult(ByVal TerminalNum As String, ByVal TerminalPassword As String, ByVal TransID As String, ByRef TransResult As String) As Integer
        ' TransResult is sent and replaced from results(1).
        Dim results() As Object = Me.Invoke("OBMENO_Redirect_GetTransResult", New Object() {TerminalNum, TerminalPassword, TransID, TransResult})
        TransResult = CType(results(1),String)
        Return CType(results(0),Integer)
    End Function

    Public Overloads Sub OBMENO_Redirect_GetTransResultAsync(ByVal TerminalNum As String, ByVal TerminalPassword As String, ByVal TransID As String, ByVal TransResult As String)
        Me.OBMENO_Redirect_GetTransResultAsync(TerminalNum, TerminalPassword, TransID, TransResult, Nothing)
    End Sub

    Public Overloads Sub OBMENO_Redirect_GetTransResultAsync(ByVal TerminalNum As String, ByVal TerminalPassword As String, ByVal TransID As String, ByVal TransResult As String, ByVal userState As Object)
        If (Me.OBMENO_Redirect_GetTransResultOperationCompleted Is Nothing) Then
            Me.OBMENO_Redirect_GetTransResultOperationCompleted = AddressOf Me.OnOBMENO_Redirect_GetTransResultOperationCompleted
        End If
        Me.InvokeAsync("OBMENO_Redirect_GetTransResult", New Object() {TerminalNum, TerminalPassword, TransID, TransResult}, Me.OBMENO_Redirect_GetTransResultOperationCompleted, userState)
    End Sub

    Private Sub OnOBMENO_Redirect_GetTransResultOperationCompleted(ByVal arg As Object)
        If (Not (Me.OBMENO_Redirect_GetTransResultCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent OBMENO_Redirect_GetTransResultCompleted(Me, New OBMENO_Redirect_GetTransResultCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' DownloadLink is ByRef here but ByVal in OBMENO_TerminalDB_Ack, which takes a value of the
    ''' same name as a plain input.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.arkom.co.il/OBMENO_GetTerminalDB", RequestNamespace:="https://secure.arkom.co.il/", ResponseNamespace:="https://secure.arkom.co.il/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function OBMENO_GetTerminalDB(ByVal TerminalNum As String, ByVal Password As String, ByRef DownloadLink As String, ByVal ZipPassword As String) As Integer
        ' DownloadLink is sent and replaced from results(1). ZipPassword is sent only, and it
        ' stays at the end of the array because it follows the ByRef parameter in the
        ' signature.
        Dim results() As Object = Me.Invoke("OBMENO_GetTerminalDB", New Object() {TerminalNum, Password, DownloadLink, ZipPassword})
        DownloadLink = CType(results(1),String)
        Return CType(results(0),Integer)
    End Function

    Public Overloads Sub OBMENO_GetTerminalDBAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal DownloadLink As String, ByVal ZipPassword As String)
        Me.OBMENO_GetTerminalDBAsync(TerminalNum, Password, DownloadLink, ZipPassword, Nothing)
    End Sub

    Public Overloads Sub OBMENO_GetTerminalDBAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal DownloadLink As String, ByVal ZipPassword As String, ByVal userState As Object)
        If (Me.OBMENO_GetTerminalDBOperationCompleted Is Nothing) Then
            Me.OBMENO_GetTerminalDBOperationCompleted = AddressOf Me.OnOBMENO_GetTerminalDBOperationCompleted
        End If
        Me.InvokeAsync("OBMENO_GetTerminalDB", New Object() {TerminalNum, Password, DownloadLink, ZipPassword}, Me.OBMENO_GetTerminalDBOperationCompleted, userState)
    End Sub

    Private Sub OnOBMENO_GetTerminalDBOperationCompleted(ByVal arg As Object)
        If (Not (Me.OBMENO_GetTerminalDBCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent OBMENO_GetTerminalDBCompleted(Me, New OBMENO_GetTerminalDBCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.arkom.co.il/OBMENO_TerminalDB_Ack", RequestNamespace:="https://secure.arkom.co.il/", ResponseNamespace:="https://secure.arkom.co.il/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function OBMENO_TerminalDB_Ack(ByVal TerminalNum As String, ByVal Password As String, ByVal DownloadLink As String) As Integer
        ' DownloadLink is sent only here, so results holds just the return code.
        Dim results() As Object = Me.Invoke("OBMENO_TerminalDB_Ack", New Object() {TerminalNum, Password, DownloadLink})
        Return CType(results(0),Integer)
    End Function

    Public Overloads Sub OBMENO_TerminalDB_AckAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal DownloadLink As String)
        Me.OBMENO_TerminalDB_AckAsync(TerminalNum, Password, DownloadLink, Nothing)
    End Sub

    Public Overloads Sub OBMENO_TerminalDB_AckAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal DownloadLink As String, ByVal userState As Object)
        If (Me.OBMENO_TerminalDB_AckOperationCompleted Is Nothing) Then
            Me.OBMENO_TerminalDB_AckOperationCompleted = AddressOf Me.OnOBMENO_TerminalDB_AckOperationCompleted
        End If
        Me.InvokeAsync("OBMENO_TerminalDB_Ack", New Object() {TerminalNum, Password, DownloadLink}, Me.OBMENO_TerminalDB_AckOperationCompleted, userState)
    End Sub

    Private Sub OnOBMENO_TerminalDB_AckOperationCompleted(ByVal arg As Object)
        If (Not (Me.OBMENO_TerminalDB_AckCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent OBMENO_TerminalDB_AckCompleted(Me, New OBMENO_TerminalDB_AckCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Cancels the pending asynchronous call that was started with this same userState object,
    ''' and that call's completion event then reports Cancelled. Calls made through the
    ''' overloads without a userState carry Nothing as their state.
    ''' </summary>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        ' Shadows rather than overrides, so calling CancelAsync through a base-class reference
        ' reaches the same base method directly. This wrapper only forwards the state.
        MyBase.CancelAsync(userState)
    End Sub

    ''' <summary>
    ''' Returns true only for an absolute URL whose host is localhost, in any letter case, and whose
    ''' port is 1024 or above.
    ''' </summary>
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        ' Nothing returns false before the Uri constructor is reached, so the constructor and
        ' the setter accept a missing URL without throwing here.
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            ' Nothing counts as not local. In the Url setter, a current URL of Nothing therefore
            ' never triggers the credential switch-off.
            Return false
        End If
        ' A relative or malformed URL makes the Uri constructor throw UriFormatException. That
        ' exception comes out of the constructor of this class or out of the Url setter.
        Dim wsUri As System.Uri = New System.Uri(url)
        ' The port comes from the parsed Uri, so an http URL with no port gives 80 and an https
        ' URL gives 443; both are below 1024 and so not local. Example: localhost at port 8080
        ' gives true, and the same host at port 80 gives false. A loopback IP literal also gives
        ' false, because only the host name is compared.
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return true
        End If
        Return false
    End Function
End Class

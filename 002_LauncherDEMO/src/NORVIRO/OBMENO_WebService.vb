' Implements a SOAP client proxy, on top of SoapHttpClientProtocol, for a remote service handling
' card transactions, tokens and terminal data. Each remote operation appears three ways. A
' blocking function calls Invoke and unpacks the returned object array into a return code and its
' ByRef outputs. A pair of Async overloads start InvokeAsync with a lazily cached
' SendOrPostCallback, and a private handler wraps the InvokeCompletedEventArgs into the
' operation's own event args and raises its Completed event. The endpoint comes from application
' settings, and the shadowed Url and UseDefaultCredentials properties share one flag that decides
' whether default credentials are dropped when the URL leaves localhost.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace NORVIRO
    
    ''' <summary>
    ''' The binding name and namespace here apply to every SoapDocumentMethod below.
    ''' DebuggerStepThrough makes the debugger step over these members, and DesignerCategory("code")
    ''' makes the designer open the class as code. Because the class inherits
    ''' SoapHttpClientProtocol, how each call is serialized is set by the attributes and parameter
    ''' lists of the blocking methods.
    ''' </summary>
    <System.Web.Services.WebServiceBindingAttribute(Name:="OBMENO_WebServiceSoap", [Namespace]:="https://secure.telnera.co.il/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class OBMENO_WebService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for OBMENO_CC_TransactionAsync. It stays Nothing until the first
        ''' async call binds it to OnOBMENO_CC_TransactionOperationCompleted, and later calls reuse
        ''' that delegate. Each ...OperationCompleted field below follows the same rule for its own
        ''' operation.
        ''' </summary>
        Private OBMENO_CC_TransactionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OBMENO_PutTransactionRequestOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OBMENO_GetTransactionResultsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OBMENO_PutMultiTransactionRequestZIPOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OBMENO_PutMultiTransactionRequestOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OBMENO_GetMultiTransactionResultsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OBMENO_TransmitOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OBMENO_PingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OBMENO_GetTransactionIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OBMENO_GetErrorDescriptionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OBMENO_SendNotesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OBMENO_PutTransactionAcknowledgeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OBMENO_GetTerminalInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound lazily by OBMENO_TokenHandlerAsync, like the other callback fields; nothing else
        ''' assigns it.
        ''' </summary>
        Private OBMENO_TokenHandlerOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OBMENO_Redirect_GetTransIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OBMENO_Redirect_GetTransResultOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OBMENO_GetTerminalDBOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OBMENO_TerminalDB_AckOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether UseDefaultCredentials was decided on purpose. It is False only when the
        ''' constructor turned default credentials on because the configured URL is local. Any write
        ''' through the shadowed UseDefaultCredentials setter, or a non-local configured URL, makes
        ''' it True, after which changing Url never touches credentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Reads the endpoint from settings and chooses the credential policy. The flag assignments
        ''' come after the credential assignment because the shadowed UseDefaultCredentials setter
        ''' itself sets the flag to True.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Assigns through the shadowed Url setter. That setter clears credentials only when
            ' the previous base URL is local and the new one is not, so the setting's value is
            ' stored here either way. A string System.Uri cannot parse as absolute throws from the
            ' constructor.
            Me.Url = My.MySettings.Default.LauncherDEMO_il_co_telnera_secure_OBMENO_WebService
            ' Example: a URL on host localhost at port 8080 takes this branch. The same host with
            ' no port written uses the scheme default, 80 or 443, which is below 1024, and goes to
            ' Else.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Goes through the shadowed setter, which sets the flag to True as a side effect;
                ' the next line must follow it.
                Me.UseDefaultCredentials = true
                ' Marks the credentials just switched on as automatic, so a later Url pointing
                ' away from localhost turns them off again.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A remote configured endpoint leaves the base UseDefaultCredentials value alone
                ' and locks the flag, so later Url changes never alter credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Hides the base Url so that moving from a local endpoint to a remote one can undo the
        ''' automatic credentials. Because it uses Shadows rather than Overrides, code holding this
        ''' object as a base-class reference writes the base property directly and skips the check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three tests must hold: the old URL is local, credentials were not set on
                ' purpose, and the new URL is not local. Trace: after construction with
                ' localhost:8080, setting a remote host gives True, True, True, so default
                ' credentials go off. If the caller assigned UseDefaultCredentials in between, the
                ' second test fails. The old URL is always parsed; the new value is parsed only if
                ' the first two tests pass.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the flag stays False. Writing
                    ' Me.UseDefaultCredentials would mark the choice as explicit and block later
                    ' automatic changes.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored in every case that reaches this line. The check above only adjusts
                ' credentials and never rejects the new URL.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Hides the base property so that any write, including False, records an explicit choice
        ''' in useDefaultCredentialsSetExplicitly.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' From here on the Url setter's second test is False for the life of the instance.
                ' Only the constructor ever sets the flag back to False.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each Completed event is raised by the matching private On...OperationCompleted handler
        ''' when the async call ends, whether it succeeded, failed or was cancelled. The base
        ''' InvokeAsync delivers completion through the SynchronizationContext captured when the
        ''' call started, so in a UI application handlers run on the starting thread.
        ''' </summary>
        Public Event OBMENO_CC_TransactionCompleted As OBMENO_CC_TransactionCompletedEventHandler
        
        Public Event OBMENO_PutTransactionRequestCompleted As OBMENO_PutTransactionRequestCompletedEventHandler
        
        Public Event OBMENO_GetTransactionResultsCompleted As OBMENO_GetTransactionResultsCompletedEventHandler
        
        Public Event OBMENO_PutMultiTransactionRequestZIPCompleted As OBMENO_PutMultiTransactionRequestZIPCompletedEventHandler
        
        Public Event OBMENO_PutMultiTransactionRequestCompleted As OBMENO_PutMultiTransactionRequestCompletedEventHandler
        
        Public Event OBMENO_GetMultiTransactionResultsCompleted As OBMENO_GetMultiTransactionResultsCompletedEventHandler
        
        Public Event OBMENO_TransmitCompleted As OBMENO_TransmitCompletedEventHandler
        
        ''' <summary>
        ''' Ping has no ByRef outputs, so the results array handed to its event args carries only
        ''' the return code.
        ''' </summary>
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
        ''' Document/literal, wrapped: the request body is one element named after the operation.
        ''' Its children are named exactly as the parameters below, and the first string is sent as
        ''' the SOAPAction. Renaming, re-casing or reordering a parameter changes the request the
        ''' server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.telnera.co.il/OBMENO_CC_Transaction", RequestNamespace:="https://secure.telnera.co.il/", ResponseNamespace:="https://secure.telnera.co.il/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OBMENO_CC_Transaction(ByVal TerminalNUM As String, ByVal Password As String, ByVal TransactionID As String, ByVal CardNum As String, ByVal CardExpiry As String, ByVal TransSum As Double, ByVal TransPoints As Double, ByVal Last4Digits As String, ByVal CVV2 As String, ByVal ID As String, ByVal TransCurrency As String, ByVal ISO_Currency As String, ByVal CreditType As Integer, ByVal ApprovalCode As String, ByVal FirstPayment As Double, ByVal FixedPayment As Double, ByVal NumOfFixedPayments As Integer, ByVal TransRef As String, ByVal J_Prm As Integer, ByVal Z_Prm As String, ByVal Q_Prm As String, ByVal R_Prm As String, ByRef Answer As String, ByRef MerchantNote As String, ByRef ClientNote As String) As Integer
            ' Every argument is sent, including the current values of the ByRef Answer,
            ' MerchantNote and ClientNote. Invoke blocks until the reply and throws on a SOAP
            ' fault or transport error, so the ByRef outputs stay untouched on failure. The
            ' returned array holds the return value at index 0, then the ByRef parameters in
            ' declaration order.
            Dim results() As Object = Me.Invoke("OBMENO_CC_Transaction", New Object() {TerminalNUM, Password, TransactionID, CardNum, CardExpiry, TransSum, TransPoints, Last4Digits, CVV2, ID, TransCurrency, ISO_Currency, CreditType, ApprovalCode, FirstPayment, FixedPayment, NumOfFixedPayments, TransRef, J_Prm, Z_Prm, Q_Prm, R_Prm, Answer, MerchantNote, ClientNote})
            ' Answer is at index 1 because it is the first ByRef parameter in the signature.
            ' Moving ByRef parameters around shifts these indexes and the assignments below.
            Answer = CType(results(1),String)
            MerchantNote = CType(results(2),String)
            ClientNote = CType(results(3),String)
            ' The status code comes back as is: nothing in this class checks it or throws on any
            ' value, so the caller must interpret it.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Shorthand that starts the same call with Nothing as userState.
        ''' </summary>
        Public Overloads Sub OBMENO_CC_TransactionAsync(ByVal TerminalNUM As String, ByVal Password As String, ByVal TransactionID As String, ByVal CardNum As String, ByVal CardExpiry As String, ByVal TransSum As Double, ByVal TransPoints As Double, ByVal Last4Digits As String, ByVal CVV2 As String, ByVal ID As String, ByVal TransCurrency As String, ByVal ISO_Currency As String, ByVal CreditType As Integer, ByVal ApprovalCode As String, ByVal FirstPayment As Double, ByVal FixedPayment As Double, ByVal NumOfFixedPayments As Integer, ByVal TransRef As String, ByVal J_Prm As Integer, ByVal Z_Prm As String, ByVal Q_Prm As String, ByVal R_Prm As String, ByVal Answer As String, ByVal MerchantNote As String, ByVal ClientNote As String)
            Me.OBMENO_CC_TransactionAsync(TerminalNUM, Password, TransactionID, CardNum, CardExpiry, TransSum, TransPoints, Last4Digits, CVV2, ID, TransCurrency, ISO_Currency, CreditType, ApprovalCode, FirstPayment, FixedPayment, NumOfFixedPayments, TransRef, J_Prm, Z_Prm, Q_Prm, R_Prm, Answer, MerchantNote, ClientNote, Nothing)
        End Sub
        
        ''' <summary>
        ''' Answer, MerchantNote and ClientNote are ByVal here, so their values are only sent. The
        ''' server's outputs reach OBMENO_CC_TransactionCompleted in the results array at the same
        ''' indexes as in the blocking version. userState identifies this call in the event and in
        ''' CancelAsync.
        ''' </summary>
        Public Overloads Sub OBMENO_CC_TransactionAsync(ByVal TerminalNUM As String, ByVal Password As String, ByVal TransactionID As String, ByVal CardNum As String, ByVal CardExpiry As String, ByVal TransSum As Double, ByVal TransPoints As Double, ByVal Last4Digits As String, ByVal CVV2 As String, ByVal ID As String, ByVal TransCurrency As String, ByVal ISO_Currency As String, ByVal CreditType As Integer, ByVal ApprovalCode As String, ByVal FirstPayment As Double, ByVal FixedPayment As Double, ByVal NumOfFixedPayments As Integer, ByVal TransRef As String, ByVal J_Prm As Integer, ByVal Z_Prm As String, ByVal Q_Prm As String, ByVal R_Prm As String, ByVal Answer As String, ByVal MerchantNote As String, ByVal ClientNote As String, ByVal userState As Object)
            ' Binds the callback once per instance; later calls reuse the same delegate.
            If (Me.OBMENO_CC_TransactionOperationCompleted Is Nothing) Then
                Me.OBMENO_CC_TransactionOperationCompleted = AddressOf Me.OnOBMENO_CC_TransactionOperationCompleted
            End If
            ' InvokeAsync reads its serialization metadata from the synchronous OBMENO_CC_Transaction
            ' method. The name and argument order must match that method exactly.
            Me.InvokeAsync("OBMENO_CC_Transaction", New Object() {TerminalNUM, Password, TransactionID, CardNum, CardExpiry, TransSum, TransPoints, Last4Digits, CVV2, ID, TransCurrency, ISO_Currency, CreditType, ApprovalCode, FirstPayment, FixedPayment, NumOfFixedPayments, TransRef, J_Prm, Z_Prm, Q_Prm, R_Prm, Answer, MerchantNote, ClientNote}, Me.OBMENO_CC_TransactionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when InvokeAsync finishes. arg is the InvokeCompletedEventArgs built by the base
        ''' class, carrying Results, Error, Cancelled and the caller's userState; nothing is decoded
        ''' here.
        ''' </summary>
        Private Sub OnOBMENO_CC_TransactionOperationCompleted(ByVal arg As Object)
            ' Tests the hidden backing field VB creates for the event, so no event-args object is
            ' built when no handler is attached.
            If (Not (Me.OBMENO_CC_TransactionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error and Cancelled pass through unchanged. A failed or cancelled call
                ' shows up in Error or Cancelled, not as an exception from this handler.
                RaiseEvent OBMENO_CC_TransactionCompleted(Me, New OBMENO_CC_TransactionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same inputs as OBMENO_CC_Transaction, but without the Answer and note outputs. Only the
        ''' status code at index 0 comes back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.telnera.co.il/OBMENO_PutTransactionRequest", RequestNamespace:="https://secure.telnera.co.il/", ResponseNamespace:="https://secure.telnera.co.il/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OBMENO_PutTransactionRequest(ByVal TerminalNUM As String, ByVal Password As String, ByVal TransactionID As String, ByVal CardNum As String, ByVal CardExpiry As String, ByVal TransSum As Double, ByVal TransPoints As Double, ByVal Last4Digits As String, ByVal CVV2 As String, ByVal ID As String, ByVal TransCurrency As String, ByVal ISO_Currency As String, ByVal CreditType As Integer, ByVal ApprovalCode As String, ByVal FirstPayment As Double, ByVal FixedPayment As Double, ByVal NumOfFixedPayments As Integer, ByVal TransRef As String, ByVal J_Prm As Integer, ByVal Z_Prm As String, ByVal Q_Prm As String, ByVal R_Prm As String) As Integer
            ' The 22 values keep the same order as in OBMENO_CC_Transaction, under a different
            ' SOAPAction. TransSum, TransPoints, FirstPayment and FixedPayment go as doubles, and
            ' CreditType, NumOfFixedPayments and J_Prm as ints, following their .NET types.
            Dim results() As Object = Me.Invoke("OBMENO_PutTransactionRequest", New Object() {TerminalNUM, Password, TransactionID, CardNum, CardExpiry, TransSum, TransPoints, Last4Digits, CVV2, ID, TransCurrency, ISO_Currency, CreditType, ApprovalCode, FirstPayment, FixedPayment, NumOfFixedPayments, TransRef, J_Prm, Z_Prm, Q_Prm, R_Prm})
            ' Index 0 is the only entry read, since there are no ByRef parameters.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Starts the call with no userState.
        ''' </summary>
        Public Overloads Sub OBMENO_PutTransactionRequestAsync(ByVal TerminalNUM As String, ByVal Password As String, ByVal TransactionID As String, ByVal CardNum As String, ByVal CardExpiry As String, ByVal TransSum As Double, ByVal TransPoints As Double, ByVal Last4Digits As String, ByVal CVV2 As String, ByVal ID As String, ByVal TransCurrency As String, ByVal ISO_Currency As String, ByVal CreditType As Integer, ByVal ApprovalCode As String, ByVal FirstPayment As Double, ByVal FixedPayment As Double, ByVal NumOfFixedPayments As Integer, ByVal TransRef As String, ByVal J_Prm As Integer, ByVal Z_Prm As String, ByVal Q_Prm As String, ByVal R_Prm As String)
            Me.OBMENO_PutTransactionRequestAsync(TerminalNUM, Password, TransactionID, CardNum, CardExpiry, TransSum, TransPoints, Last4Digits, CVV2, ID, TransCurrency, ISO_Currency, CreditType, ApprovalCode, FirstPayment, FixedPayment, NumOfFixedPayments, TransRef, J_Prm, Z_Prm, Q_Prm, R_Prm, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion goes to OBMENO_PutTransactionRequestCompleted, whose results hold just the
        ''' status code.
        ''' </summary>
        Public Overloads Sub OBMENO_PutTransactionRequestAsync(ByVal TerminalNUM As String, ByVal Password As String, ByVal TransactionID As String, ByVal CardNum As String, ByVal CardExpiry As String, ByVal TransSum As Double, ByVal TransPoints As Double, ByVal Last4Digits As String, ByVal CVV2 As String, ByVal ID As String, ByVal TransCurrency As String, ByVal ISO_Currency As String, ByVal CreditType As Integer, ByVal ApprovalCode As String, ByVal FirstPayment As Double, ByVal FixedPayment As Double, ByVal NumOfFixedPayments As Integer, ByVal TransRef As String, ByVal J_Prm As Integer, ByVal Z_Prm As String, ByVal Q_Prm As String, ByVal R_Prm As String, ByVal userState As Object)
            ' Created on first use and kept for the life of the instance.
            If (Me.OBMENO_PutTransactionRequestOperationCompleted Is Nothing) Then
                Me.OBMENO_PutTransactionRequestOperationCompleted = AddressOf Me.OnOBMENO_PutTransactionRequestOperationCompleted
            End If
            ' The array is matched position by position against OBMENO_PutTransactionRequest's
            ' parameters, so it must keep that order.
            Me.InvokeAsync("OBMENO_PutTransactionRequest", New Object() {TerminalNUM, Password, TransactionID, CardNum, CardExpiry, TransSum, TransPoints, Last4Digits, CVV2, ID, TransCurrency, ISO_Currency, CreditType, ApprovalCode, FirstPayment, FixedPayment, NumOfFixedPayments, TransRef, J_Prm, Z_Prm, Q_Prm, R_Prm}, Me.OBMENO_PutTransactionRequestOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Same unwrapping as the other handlers, for OBMENO_PutTransactionRequestCompleted.
        ''' </summary>
        Private Sub OnOBMENO_PutTransactionRequestOperationCompleted(ByVal arg As Object)
            ' Skips building the event args when nobody listens.
            If (Not (Me.OBMENO_PutTransactionRequestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled pass through unchanged.
                RaiseEvent OBMENO_PutTransactionRequestCompleted(Me, New OBMENO_PutTransactionRequestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameters here are spelled TerminalNum, unlike TerminalNUM in the two operations above.
        ''' XML element names are case-sensitive, so each spelling is sent as is.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.telnera.co.il/OBMENO_GetTransactionResults", RequestNamespace:="https://secure.telnera.co.il/", ResponseNamespace:="https://secure.telnera.co.il/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OBMENO_GetTransactionResults(ByVal TerminalNum As String, ByVal Password As String, ByVal TransactionID As String, ByRef Answer As String, ByRef MerchantNote As String, ByRef ClientNote As String) As Integer
            ' The three ByRef strings are sent with whatever they hold on entry. They are
            ' overwritten only after a successful reply, since Invoke throws first on failure.
            Dim results() As Object = Me.Invoke("OBMENO_GetTransactionResults", New Object() {TerminalNum, Password, TransactionID, Answer, MerchantNote, ClientNote})
            ' Same index layout as OBMENO_CC_Transaction: Answer at 1, MerchantNote at 2, ClientNote
            ' at 3.
            Answer = CType(results(1),String)
            MerchantNote = CType(results(2),String)
            ClientNote = CType(results(3),String)
            ' Returned after all three outputs are assigned.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Starts the call with no userState.
        ''' </summary>
        Public Overloads Sub OBMENO_GetTransactionResultsAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal TransactionID As String, ByVal Answer As String, ByVal MerchantNote As String, ByVal ClientNote As String)
            Me.OBMENO_GetTransactionResultsAsync(TerminalNum, Password, TransactionID, Answer, MerchantNote, ClientNote, Nothing)
        End Sub
        
        ''' <summary>
        ''' Outputs are ByVal inputs here; the replies arrive at indexes 1 to 3 of the results given
        ''' to OBMENO_GetTransactionResultsCompleted.
        ''' </summary>
        Public Overloads Sub OBMENO_GetTransactionResultsAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal TransactionID As String, ByVal Answer As String, ByVal MerchantNote As String, ByVal ClientNote As String, ByVal userState As Object)
            ' Lazy one-time binding of the completion delegate.
            If (Me.OBMENO_GetTransactionResultsOperationCompleted Is Nothing) Then
                Me.OBMENO_GetTransactionResultsOperationCompleted = AddressOf Me.OnOBMENO_GetTransactionResultsOperationCompleted
            End If
            ' Six entries, in the blocking method's parameter order.
            Me.InvokeAsync("OBMENO_GetTransactionResults", New Object() {TerminalNum, Password, TransactionID, Answer, MerchantNote, ClientNote}, Me.OBMENO_GetTransactionResultsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Unwraps the completion for OBMENO_GetTransactionResultsCompleted.
        ''' </summary>
        Private Sub OnOBMENO_GetTransactionResultsOperationCompleted(ByVal arg As Object)
            ' No handler, no event args.
            If (Not (Me.OBMENO_GetTransactionResultsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled flow through unchanged.
                RaiseEvent OBMENO_GetTransactionResultsCompleted(Me, New OBMENO_GetTransactionResultsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The one operation here whose request carries binary content.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.telnera.co.il/OBMENO_PutMultiTransactionRequestZIP", RequestNamespace:="https://secure.telnera.co.il/", ResponseNamespace:="https://secure.telnera.co.il/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OBMENO_PutMultiTransactionRequestZIP(ByVal TerminalNUM As String, ByVal Password As String, ByVal TransactionID As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal ZipFile() As Byte) As Integer
            ' DataType base64Binary makes the serializer send ZipFile's bytes as base64 text
            ' inside the ZipFile element. The text is four characters for every three bytes, so a
            ' 3,000-byte archive becomes 4,000 characters.
            Dim results() As Object = Me.Invoke("OBMENO_PutMultiTransactionRequestZIP", New Object() {TerminalNUM, Password, TransactionID, ZipFile})
            ' Index 0 holds the status; there are no other outputs.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Starts the upload with no userState.
        ''' </summary>
        Public Overloads Sub OBMENO_PutMultiTransactionRequestZIPAsync(ByVal TerminalNUM As String, ByVal Password As String, ByVal TransactionID As String, ByVal ZipFile() As Byte)
            Me.OBMENO_PutMultiTransactionRequestZIPAsync(TerminalNUM, Password, TransactionID, ZipFile, Nothing)
        End Sub
        
        ''' <summary>
        ''' No DataType attribute is needed on this overload; the base64 encoding still comes from
        ''' the blocking method's parameter metadata.
        ''' </summary>
        Public Overloads Sub OBMENO_PutMultiTransactionRequestZIPAsync(ByVal TerminalNUM As String, ByVal Password As String, ByVal TransactionID As String, ByVal ZipFile() As Byte, ByVal userState As Object)
            ' Lazy one-time binding of the completion delegate.
            If (Me.OBMENO_PutMultiTransactionRequestZIPOperationCompleted Is Nothing) Then
                Me.OBMENO_PutMultiTransactionRequestZIPOperationCompleted = AddressOf Me.OnOBMENO_PutMultiTransactionRequestZIPOperationCompleted
            End If
            ' Four entries; the byte array goes in as is and is encoded during serialization.
            Me.InvokeAsync("OBMENO_PutMultiTransactionRequestZIP", New Object() {TerminalNUM, Password, TransactionID, ZipFile}, Me.OBMENO_PutMultiTransactionRequestZIPOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Unwraps the completion for OBMENO_PutMultiTransactionRequestZIPCompleted.
        ''' </summary>
        Private Sub OnOBMENO_PutMultiTransactionRequestZIPOperationCompleted(ByVal arg As Object)
            ' Skipped when nobody listens.
            If (Not (Me.OBMENO_PutMultiTransactionRequestZIPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled pass through unchanged.
                RaiseEvent OBMENO_PutMultiTransactionRequestZIPCompleted(Me, New OBMENO_PutMultiTransactionRequestZIPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Text counterpart of the ZIP upload: the content goes as one string element,
        ''' RequestBuffer, instead of base64 bytes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.telnera.co.il/OBMENO_PutMultiTransactionRequest", RequestNamespace:="https://secure.telnera.co.il/", ResponseNamespace:="https://secure.telnera.co.il/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OBMENO_PutMultiTransactionRequest(ByVal TerminalNUM As String, ByVal Password As String, ByVal TransactionID As String, ByVal RequestBuffer As String) As Integer
            ' The serializer escapes characters such as < and & in RequestBuffer, so the caller
            ' passes the raw text.
            Dim results() As Object = Me.Invoke("OBMENO_PutMultiTransactionRequest", New Object() {TerminalNUM, Password, TransactionID, RequestBuffer})
            ' Only the status comes back.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Starts the call with no userState.
        ''' </summary>
        Public Overloads Sub OBMENO_PutMultiTransactionRequestAsync(ByVal TerminalNUM As String, ByVal Password As String, ByVal TransactionID As String, ByVal RequestBuffer As String)
            Me.OBMENO_PutMultiTransactionRequestAsync(TerminalNUM, Password, TransactionID, RequestBuffer, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion reaches OBMENO_PutMultiTransactionRequestCompleted with only the status in
        ''' its results.
        ''' </summary>
        Public Overloads Sub OBMENO_PutMultiTransactionRequestAsync(ByVal TerminalNUM As String, ByVal Password As String, ByVal TransactionID As String, ByVal RequestBuffer As String, ByVal userState As Object)
            ' Lazy one-time binding of the completion delegate.
            If (Me.OBMENO_PutMultiTransactionRequestOperationCompleted Is Nothing) Then
                Me.OBMENO_PutMultiTransactionRequestOperationCompleted = AddressOf Me.OnOBMENO_PutMultiTransactionRequestOperationCompleted
            End If
            ' Same four entries and order as the blocking method.
            Me.InvokeAsync("OBMENO_PutMultiTransactionRequest", New Object() {TerminalNUM, Password, TransactionID, RequestBuffer}, Me.OBMENO_PutMultiTransactionRequestOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Unwraps the completion for OBMENO_PutMultiTransactionRequestCompleted.
        ''' </summary>
        Private Sub OnOBMENO_PutMultiTransactionRequestOperationCompleted(ByVal arg As Object)
            ' Skipped when nobody listens.
            If (Not (Me.OBMENO_PutMultiTransactionRequestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled flow through unchanged.
                RaiseEvent OBMENO_PutMultiTransactionRequestCompleted(Me, New OBMENO_PutMultiTransactionRequestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Retrieves a single Answer string, unlike OBMENO_GetTransactionResults, which also
        ''' returns two notes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.telnera.co.il/OBMENO_GetMultiTransactionResults", RequestNamespace:="https://secure.telnera.co.il/", ResponseNamespace:="https://secure.telnera.co.il/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OBMENO_GetMultiTransactionResults(ByVal TerminalNum As String, ByVal Password As String, ByVal TransactionID As String, ByRef Answer As String) As Integer
            ' Answer is ByRef: its entry value is sent, then replaced from index 1.
            Dim results() As Object = Me.Invoke("OBMENO_GetMultiTransactionResults", New Object() {TerminalNum, Password, TransactionID, Answer})
            ' The only ByRef parameter, so it sits at index 1.
            Answer = CType(results(1),String)
            ' Returned after Answer is set.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Starts the call with no userState.
        ''' </summary>
        Public Overloads Sub OBMENO_GetMultiTransactionResultsAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal TransactionID As String, ByVal Answer As String)
            Me.OBMENO_GetMultiTransactionResultsAsync(TerminalNum, Password, TransactionID, Answer, Nothing)
        End Sub
        
        ''' <summary>
        ''' Answer becomes a ByVal input; the reply is at index 1 of the results given to
        ''' OBMENO_GetMultiTransactionResultsCompleted.
        ''' </summary>
        Public Overloads Sub OBMENO_GetMultiTransactionResultsAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal TransactionID As String, ByVal Answer As String, ByVal userState As Object)
            ' Lazy one-time binding of the completion delegate.
            If (Me.OBMENO_GetMultiTransactionResultsOperationCompleted Is Nothing) Then
                Me.OBMENO_GetMultiTransactionResultsOperationCompleted = AddressOf Me.OnOBMENO_GetMultiTransactionResultsOperationCompleted
            End If
            ' Same order as the blocking parameter list.
            Me.InvokeAsync("OBMENO_GetMultiTransactionResults", New Object() {TerminalNum, Password, TransactionID, Answer}, Me.OBMENO_GetMultiTransactionResultsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Unwraps the completion for OBMENO_GetMultiTransactionResultsCompleted.
        ''' </summary>
        Private Sub OnOBMENO_GetMultiTransactionResultsOperationCompleted(ByVal arg As Object)
            ' No handler, no event args.
            If (Not (Me.OBMENO_GetMultiTransactionResultsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled pass through unchanged.
                RaiseEvent OBMENO_GetMultiTransactionResultsCompleted(Me, New OBMENO_GetMultiTransactionResultsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends three inputs and returns only a status.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.telnera.co.il/OBMENO_Transmit", RequestNamespace:="https://secure.telnera.co.il/", ResponseNamespace:="https://secure.telnera.co.il/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OBMENO_Transmit(ByVal TerminalNum As String, ByVal Password As String, ByVal TransID As String) As Integer
            ' The identifier parameter is named TransID, so the element on the wire is TransID,
            ' not TransactionID.
            Dim results() As Object = Me.Invoke("OBMENO_Transmit", New Object() {TerminalNum, Password, TransID})
            ' Status only; there are no ByRef outputs.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Starts the call with no userState.
        ''' </summary>
        Public Overloads Sub OBMENO_TransmitAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal TransID As String)
            Me.OBMENO_TransmitAsync(TerminalNum, Password, TransID, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState must be the same object later passed to CancelAsync to cancel this call.
        ''' </summary>
        Public Overloads Sub OBMENO_TransmitAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal TransID As String, ByVal userState As Object)
            ' Lazy one-time binding of the completion delegate.
            If (Me.OBMENO_TransmitOperationCompleted Is Nothing) Then
                Me.OBMENO_TransmitOperationCompleted = AddressOf Me.OnOBMENO_TransmitOperationCompleted
            End If
            ' Three entries in the blocking method's order.
            Me.InvokeAsync("OBMENO_Transmit", New Object() {TerminalNum, Password, TransID}, Me.OBMENO_TransmitOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Unwraps the completion for OBMENO_TransmitCompleted.
        ''' </summary>
        Private Sub OnOBMENO_TransmitOperationCompleted(ByVal arg As Object)
            ' Skipped when nobody listens.
            If (Not (Me.OBMENO_TransmitCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled flow through unchanged.
                RaiseEvent OBMENO_TransmitCompleted(Me, New OBMENO_TransmitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The smallest request here: only terminal number and password.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.telnera.co.il/OBMENO_Ping", RequestNamespace:="https://secure.telnera.co.il/", ResponseNamespace:="https://secure.telnera.co.il/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OBMENO_Ping(ByVal TerminalNum As String, ByVal Password As String) As Integer
            ' No transaction data is involved; the return code is the whole answer.
            Dim results() As Object = Me.Invoke("OBMENO_Ping", New Object() {TerminalNum, Password})
            ' A transport failure throws from Invoke instead of producing a code.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Starts the ping with no userState.
        ''' </summary>
        Public Overloads Sub OBMENO_PingAsync(ByVal TerminalNum As String, ByVal Password As String)
            Me.OBMENO_PingAsync(TerminalNum, Password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion goes to OBMENO_PingCompleted.
        ''' </summary>
        Public Overloads Sub OBMENO_PingAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal userState As Object)
            ' Lazy one-time binding of the completion delegate.
            If (Me.OBMENO_PingOperationCompleted Is Nothing) Then
                Me.OBMENO_PingOperationCompleted = AddressOf Me.OnOBMENO_PingOperationCompleted
            End If
            ' Two entries only.
            Me.InvokeAsync("OBMENO_Ping", New Object() {TerminalNum, Password}, Me.OBMENO_PingOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Unwraps the completion for OBMENO_PingCompleted.
        ''' </summary>
        Private Sub OnOBMENO_PingOperationCompleted(ByVal arg As Object)
            ' Skipped when nobody listens.
            If (Not (Me.OBMENO_PingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A failed ping arrives with Error set rather than as a thrown exception.
                RaiseEvent OBMENO_PingCompleted(Me, New OBMENO_PingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Obtains a transaction identifier from the service through a ByRef output.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.telnera.co.il/OBMENO_GetTransactionID", RequestNamespace:="https://secure.telnera.co.il/", ResponseNamespace:="https://secure.telnera.co.il/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OBMENO_GetTransactionID(ByVal TerminalNum As String, ByVal Password As String, ByRef TransactionID As String) As Integer
            ' TransactionID's entry value is sent with the request and replaced only after a
            ' successful reply.
            Dim results() As Object = Me.Invoke("OBMENO_GetTransactionID", New Object() {TerminalNum, Password, TransactionID})
            ' The only ByRef parameter, so index 1.
            TransactionID = CType(results(1),String)
            ' Returned after TransactionID is set.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Starts the call with no userState.
        ''' </summary>
        Public Overloads Sub OBMENO_GetTransactionIDAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal TransactionID As String)
            Me.OBMENO_GetTransactionIDAsync(TerminalNum, Password, TransactionID, Nothing)
        End Sub
        
        ''' <summary>
        ''' TransactionID is ByVal here; the new identifier is at index 1 of the results given to
        ''' OBMENO_GetTransactionIDCompletedEventArgs.
        ''' </summary>
        Public Overloads Sub OBMENO_GetTransactionIDAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal TransactionID As String, ByVal userState As Object)
            ' Lazy one-time binding of the completion delegate.
            If (Me.OBMENO_GetTransactionIDOperationCompleted Is Nothing) Then
                Me.OBMENO_GetTransactionIDOperationCompleted = AddressOf Me.OnOBMENO_GetTransactionIDOperationCompleted
            End If
            ' Three entries in the blocking order.
            Me.InvokeAsync("OBMENO_GetTransactionID", New Object() {TerminalNum, Password, TransactionID}, Me.OBMENO_GetTransactionIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Unwraps the completion for OBMENO_GetTransactionIDCompleted.
        ''' </summary>
        Private Sub OnOBMENO_GetTransactionIDOperationCompleted(ByVal arg As Object)
            ' Skipped when nobody listens.
            If (Not (Me.OBMENO_GetTransactionIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled pass through unchanged.
                RaiseEvent OBMENO_GetTransactionIDCompleted(Me, New OBMENO_GetTransactionIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Looks up text for an error code through the ErrorDesc output.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.telnera.co.il/OBMENO_GetErrorDescription", RequestNamespace:="https://secure.telnera.co.il/", ResponseNamespace:="https://secure.telnera.co.il/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OBMENO_GetErrorDescription(ByVal TerminalNum As String, ByVal Password As String, ByVal TransactionID As String, ByVal ErrorCode As String, ByRef ErrorDesc As String) As Integer
            ' ErrorCode is a String, while every method here returns its status as Integer, so a
            ' caller describing a returned status converts it first, for example 5 to "5".
            ' ErrorDesc's entry value is sent too.
            Dim results() As Object = Me.Invoke("OBMENO_GetErrorDescription", New Object() {TerminalNum, Password, TransactionID, ErrorCode, ErrorDesc})
            ' The only ByRef parameter, at index 1.
            ErrorDesc = CType(results(1),String)
            ' The status of the lookup itself, separate from the ErrorCode being described.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Starts the lookup with no userState.
        ''' </summary>
        Public Overloads Sub OBMENO_GetErrorDescriptionAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal TransactionID As String, ByVal ErrorCode As String, ByVal ErrorDesc As String)
            Me.OBMENO_GetErrorDescriptionAsync(TerminalNum, Password, TransactionID, ErrorCode, ErrorDesc, Nothing)
        End Sub
        
        ''' <summary>
        ''' ErrorDesc becomes a ByVal input; the description arrives at index 1 of the results given
        ''' to OBMENO_GetErrorDescriptionCompleted.
        ''' </summary>
        Public Overloads Sub OBMENO_GetErrorDescriptionAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal TransactionID As String, ByVal ErrorCode As String, ByVal ErrorDesc As String, ByVal userState As Object)
            ' Lazy one-time binding of the completion delegate.
            If (Me.OBMENO_GetErrorDescriptionOperationCompleted Is Nothing) Then
                Me.OBMENO_GetErrorDescriptionOperationCompleted = AddressOf Me.OnOBMENO_GetErrorDescriptionOperationCompleted
            End If
            ' Five entries in the blocking order.
            Me.InvokeAsync("OBMENO_GetErrorDescription", New Object() {TerminalNum, Password, TransactionID, ErrorCode, ErrorDesc}, Me.OBMENO_GetErrorDescriptionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Unwraps the completion for OBMENO_GetErrorDescriptionCompleted.
        ''' </summary>
        Private Sub OnOBMENO_GetErrorDescriptionOperationCompleted(ByVal arg As Object)
            ' Skipped when nobody listens.
            If (Not (Me.OBMENO_GetErrorDescriptionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled flow through unchanged.
                RaiseEvent OBMENO_GetErrorDescriptionCompleted(Me, New OBMENO_GetErrorDescriptionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends notes and an email string for a transaction; only a status returns.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.telnera.co.il/OBMENO_SendNotes", RequestNamespace:="https://secure.telnera.co.il/", ResponseNamespace:="https://secure.telnera.co.il/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OBMENO_SendNotes(ByVal TerminalNum As String, ByVal Password As String, ByVal TransactionID As String, ByVal MerchantNote As String, ByVal ClientNote As String, ByVal ClientEmail As String) As Integer
            ' MerchantNote and ClientNote are inputs here, while OBMENO_CC_Transaction and
            ' OBMENO_GetTransactionResults return values with those names as ByRef outputs.
            Dim results() As Object = Me.Invoke("OBMENO_SendNotes", New Object() {TerminalNum, Password, TransactionID, MerchantNote, ClientNote, ClientEmail})
            ' Status only.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Starts the call with no userState.
        ''' </summary>
        Public Overloads Sub OBMENO_SendNotesAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal TransactionID As String, ByVal MerchantNote As String, ByVal ClientNote As String, ByVal ClientEmail As String)
            Me.OBMENO_SendNotesAsync(TerminalNum, Password, TransactionID, MerchantNote, ClientNote, ClientEmail, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion goes to OBMENO_SendNotesCompleted with only the status.
        ''' </summary>
        Public Overloads Sub OBMENO_SendNotesAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal TransactionID As String, ByVal MerchantNote As String, ByVal ClientNote As String, ByVal ClientEmail As String, ByVal userState As Object)
            ' Lazy one-time binding of the completion delegate.
            If (Me.OBMENO_SendNotesOperationCompleted Is Nothing) Then
                Me.OBMENO_SendNotesOperationCompleted = AddressOf Me.OnOBMENO_SendNotesOperationCompleted
            End If
            ' Six entries in the blocking order.
            Me.InvokeAsync("OBMENO_SendNotes", New Object() {TerminalNum, Password, TransactionID, MerchantNote, ClientNote, ClientEmail}, Me.OBMENO_SendNotesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Unwraps the completion for OBMENO_SendNotesCompleted.
        ''' </summary>
        Private Sub OnOBMENO_SendNotesOperationCompleted(ByVal arg As Object)
            ' Skipped when nobody listens.
            If (Not (Me.OBMENO_SendNotesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled pass through unchanged.
                RaiseEvent OBMENO_SendNotesCompleted(Me, New OBMENO_SendNotesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same three inputs as OBMENO_Transmit but sends the identifier under the
        ''' TransactionID element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.telnera.co.il/OBMENO_PutTransactionAcknowledge", RequestNamespace:="https://secure.telnera.co.il/", ResponseNamespace:="https://secure.telnera.co.il/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OBMENO_PutTransactionAcknowledge(ByVal TerminalNum As String, ByVal Password As String, ByVal TransactionID As String) As Integer
            ' Three plain inputs; no ByRef outputs.
            Dim results() As Object = Me.Invoke("OBMENO_PutTransactionAcknowledge", New Object() {TerminalNum, Password, TransactionID})
            ' Status only.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Starts the call with no userState.
        ''' </summary>
        Public Overloads Sub OBMENO_PutTransactionAcknowledgeAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal TransactionID As String)
            Me.OBMENO_PutTransactionAcknowledgeAsync(TerminalNum, Password, TransactionID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion goes to OBMENO_PutTransactionAcknowledgeCompleted.
        ''' </summary>
        Public Overloads Sub OBMENO_PutTransactionAcknowledgeAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal TransactionID As String, ByVal userState As Object)
            ' Lazy one-time binding of the completion delegate.
            If (Me.OBMENO_PutTransactionAcknowledgeOperationCompleted Is Nothing) Then
                Me.OBMENO_PutTransactionAcknowledgeOperationCompleted = AddressOf Me.OnOBMENO_PutTransactionAcknowledgeOperationCompleted
            End If
            ' Three entries in the blocking order.
            Me.InvokeAsync("OBMENO_PutTransactionAcknowledge", New Object() {TerminalNum, Password, TransactionID}, Me.OBMENO_PutTransactionAcknowledgeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Unwraps the completion for OBMENO_PutTransactionAcknowledgeCompleted.
        ''' </summary>
        Private Sub OnOBMENO_PutTransactionAcknowledgeOperationCompleted(ByVal arg As Object)
            ' Skipped when nobody listens.
            If (Not (Me.OBMENO_PutTransactionAcknowledgeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled flow through unchanged.
                RaiseEvent OBMENO_PutTransactionAcknowledgeCompleted(Me, New OBMENO_PutTransactionAcknowledgeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Reads two terminal details through ByRef outputs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.telnera.co.il/OBMENO_GetTerminalInfo", RequestNamespace:="https://secure.telnera.co.il/", ResponseNamespace:="https://secure.telnera.co.il/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OBMENO_GetTerminalInfo(ByVal TerminalNum As String, ByVal Password As String, ByRef Terminal_Name As String, ByRef Terminal_Email As String) As Integer
            ' Both ByRef strings are sent with their entry values, then replaced from the reply.
            Dim results() As Object = Me.Invoke("OBMENO_GetTerminalInfo", New Object() {TerminalNum, Password, Terminal_Name, Terminal_Email})
            ' First ByRef parameter, so index 1.
            Terminal_Name = CType(results(1),String)
            ' Second ByRef parameter, so index 2.
            Terminal_Email = CType(results(2),String)
            ' Returned after both outputs are set.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Starts the call with no userState.
        ''' </summary>
        Public Overloads Sub OBMENO_GetTerminalInfoAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal Terminal_Name As String, ByVal Terminal_Email As String)
            Me.OBMENO_GetTerminalInfoAsync(TerminalNum, Password, Terminal_Name, Terminal_Email, Nothing)
        End Sub
        
        ''' <summary>
        ''' Terminal_Name and Terminal_Email are ByVal here; the replies are at indexes 1 and 2 of
        ''' the results given to OBMENO_GetTerminalInfoCompleted.
        ''' </summary>
        Public Overloads Sub OBMENO_GetTerminalInfoAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal Terminal_Name As String, ByVal Terminal_Email As String, ByVal userState As Object)
            ' Lazy one-time binding of the completion delegate.
            If (Me.OBMENO_GetTerminalInfoOperationCompleted Is Nothing) Then
                Me.OBMENO_GetTerminalInfoOperationCompleted = AddressOf Me.OnOBMENO_GetTerminalInfoOperationCompleted
            End If
            ' Four entries in the blocking order.
            Me.InvokeAsync("OBMENO_GetTerminalInfo", New Object() {TerminalNum, Password, Terminal_Name, Terminal_Email}, Me.OBMENO_GetTerminalInfoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Unwraps the completion for OBMENO_GetTerminalInfoCompleted.
        ''' </summary>
        Private Sub OnOBMENO_GetTerminalInfoOperationCompleted(ByVal arg As Object)
            ' Skipped when nobody listens.
            If (Not (Me.OBMENO_GetTerminalInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled pass through unchanged.
                RaiseEvent OBMENO_GetTerminalInfoCompleted(Me, New OBMENO_GetTerminalInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' OPcode goes as an int element and selects what the service does with the token. Its
        ''' values are not defined here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.telnera.co.il/OBMENO_TokenHandler", RequestNamespace:="https://secure.telnera.co.il/", ResponseNamespace:="https://secure.telnera.co.il/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OBMENO_TokenHandler(ByVal TerminalNum As String, ByVal Password As String, ByVal OPcode As Integer, ByRef TokenSTR As String, ByVal PAN As String, ByVal AltPan As String) As Integer
            ' TokenSTR sits between OPcode and PAN in both signature and array. Being ByRef, it is
            ' sent with its entry value and then replaced, even though PAN and AltPan follow it in
            ' the request.
            Dim results() As Object = Me.Invoke("OBMENO_TokenHandler", New Object() {TerminalNum, Password, OPcode, TokenSTR, PAN, AltPan})
            ' The only ByRef parameter, at index 1, whatever its position among the inputs.
            TokenSTR = CType(results(1),String)
            ' Returned after TokenSTR is set.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Starts the call with no userState.
        ''' </summary>
        Public Overloads Sub OBMENO_TokenHandlerAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal OPcode As Integer, ByVal TokenSTR As String, ByVal PAN As String, ByVal AltPan As String)
            Me.OBMENO_TokenHandlerAsync(TerminalNum, Password, OPcode, TokenSTR, PAN, AltPan, Nothing)
        End Sub
        
        ''' <summary>
        ''' TokenSTR becomes a ByVal input; the resulting token is at index 1 of the results given
        ''' to OBMENO_TokenHandlerCompleted.
        ''' </summary>
        Public Overloads Sub OBMENO_TokenHandlerAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal OPcode As Integer, ByVal TokenSTR As String, ByVal PAN As String, ByVal AltPan As String, ByVal userState As Object)
            ' Lazy one-time binding of the completion delegate.
            If (Me.OBMENO_TokenHandlerOperationCompleted Is Nothing) Then
                Me.OBMENO_TokenHandlerOperationCompleted = AddressOf Me.OnOBMENO_TokenHandlerOperationCompleted
            End If
            ' Six entries; OPcode stays third to match the blocking method.
            Me.InvokeAsync("OBMENO_TokenHandler", New Object() {TerminalNum, Password, OPcode, TokenSTR, PAN, AltPan}, Me.OBMENO_TokenHandlerOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Unwraps the completion for OBMENO_TokenHandlerCompleted.
        ''' </summary>
        Private Sub OnOBMENO_TokenHandlerOperationCompleted(ByVal arg As Object)
            ' Skipped when nobody listens.
            If (Not (Me.OBMENO_TokenHandlerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled pass through unchanged.
                RaiseEvent OBMENO_TokenHandlerCompleted(Me, New OBMENO_TokenHandlerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The password element is named TerminalPassword here, not Password, and TransCurrency is
        ''' an Integer, unlike the String TransCurrency of OBMENO_CC_Transaction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.telnera.co.il/OBMENO_Redirect_GetTransID", RequestNamespace:="https://secure.telnera.co.il/", ResponseNamespace:="https://secure.telnera.co.il/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OBMENO_Redirect_GetTransID(ByVal TerminalNum As String, ByVal TerminalPassword As String, ByRef TransSUM As Double, ByVal TransTASH As Integer, ByVal TransREF As String, ByVal TransCurrency As Integer, ByVal CreditType As Integer, ByVal CustomerEmail As String, ByVal ReturnURL As String, ByRef TransID As String) As Integer
            ' TransSUM is ByRef, so the amount is sent and then read back. TransID is ByRef too,
            ' and its entry value is also sent.
            Dim results() As Object = Me.Invoke("OBMENO_Redirect_GetTransID", New Object() {TerminalNum, TerminalPassword, TransSUM, TransTASH, TransREF, TransCurrency, CreditType, CustomerEmail, ReturnURL, TransID})
            ' TransSUM precedes TransID among the ByRef parameters, so it is at index 1. CType
            ' unboxes the Double the serializer produced, replacing the caller's amount with the
            ' service's value.
            TransSUM = CType(results(1),Double)
            ' Second ByRef parameter, so index 2.
            TransID = CType(results(2),String)
            ' Returned after both outputs are set.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Starts the call with no userState.
        ''' </summary>
        Public Overloads Sub OBMENO_Redirect_GetTransIDAsync(ByVal TerminalNum As String, ByVal TerminalPassword As String, ByVal TransSUM As Double, ByVal TransTASH As Integer, ByVal TransREF As String, ByVal TransCurrency As Integer, ByVal CreditType As Integer, ByVal CustomerEmail As String, ByVal ReturnURL As String, ByVal TransID As String)
            Me.OBMENO_Redirect_GetTransIDAsync(TerminalNum, TerminalPassword, TransSUM, TransTASH, TransREF, TransCurrency, CreditType, CustomerEmail, ReturnURL, TransID, Nothing)
        End Sub
        
        ''' <summary>
        ''' TransSUM and TransID are ByVal here; both outputs arrive only through
        ''' OBMENO_Redirect_GetTransIDCompleted, at indexes 1 and 2.
        ''' </summary>
        Public Overloads Sub OBMENO_Redirect_GetTransIDAsync(ByVal TerminalNum As String, ByVal TerminalPassword As String, ByVal TransSUM As Double, ByVal TransTASH As Integer, ByVal TransREF As String, ByVal TransCurrency As Integer, ByVal CreditType As Integer, ByVal CustomerEmail As String, ByVal ReturnURL As String, ByVal TransID As String, ByVal userState As Object)
            ' Lazy one-time binding of the completion delegate.
            If (Me.OBMENO_Redirect_GetTransIDOperationCompleted Is Nothing) Then
                Me.OBMENO_Redirect_GetTransIDOperationCompleted = AddressOf Me.OnOBMENO_Redirect_GetTransIDOperationCompleted
            End If
            ' Ten entries; TransSUM stays third to match the blocking method.
            Me.InvokeAsync("OBMENO_Redirect_GetTransID", New Object() {TerminalNum, TerminalPassword, TransSUM, TransTASH, TransREF, TransCurrency, CreditType, CustomerEmail, ReturnURL, TransID}, Me.OBMENO_Redirect_GetTransIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Unwraps the completion for OBMENO_Redirect_GetTransIDCompleted.
        ''' </summary>
        Private Sub OnOBMENO_Redirect_GetTransIDOperationCompleted(ByVal arg As Object)
            ' Skipped when nobody listens.
            If (Not (Me.OBMENO_Redirect_GetTransIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled pass through unchanged.
                RaiseEvent OBMENO_Redirect_GetTransIDCompleted(Me, New OBMENO_Redirect_GetTransIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Uses TerminalPassword as the element name, like OBMENO_Redirect_GetTransID.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.telnera.co.il/OBMENO_Redirect_GetTransResult", RequestNamespace:="https://secure.telnera.co.il/", ResponseNamespace:="https://secure.telnera.co.il/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OBMENO_Redirect_GetTransResult(ByVal TerminalNum As String, ByVal TerminalPassword As String, ByVal TransID As String, ByRef TransResult As String) As Integer
            ' TransResult's entry value is sent and replaced after a successful reply.
            Dim results() As Object = Me.Invoke("OBMENO_Redirect_GetTransResult", New Object() {TerminalNum, TerminalPassword, TransID, TransResult})
            ' The only ByRef parameter, at index 1.
            TransResult = CType(results(1),String)
            ' Returned after TransResult is set.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Starts the call with no userState.
        ''' </summary>
        Public Overloads Sub OBMENO_Redirect_GetTransResultAsync(ByVal TerminalNum As String, ByVal TerminalPassword As String, ByVal TransID As String, ByVal TransResult As String)
            Me.OBMENO_Redirect_GetTransResultAsync(TerminalNum, TerminalPassword, TransID, TransResult, Nothing)
        End Sub
        
        ''' <summary>
        ''' TransResult becomes a ByVal input; the reply is at index 1 of the results given to
        ''' OBMENO_Redirect_GetTransResultCompleted.
        ''' </summary>
        Public Overloads Sub OBMENO_Redirect_GetTransResultAsync(ByVal TerminalNum As String, ByVal TerminalPassword As String, ByVal TransID As String, ByVal TransResult As String, ByVal userState As Object)
            ' Lazy one-time binding of the completion delegate.
            If (Me.OBMENO_Redirect_GetTransResultOperationCompleted Is Nothing) Then
                Me.OBMENO_Redirect_GetTransResultOperationCompleted = AddressOf Me.OnOBMENO_Redirect_GetTransResultOperationCompleted
            End If
            ' Four entries in the blocking order.
            Me.InvokeAsync("OBMENO_Redirect_GetTransResult", New Object() {TerminalNum, TerminalPassword, TransID, TransResult}, Me.OBMENO_Redirect_GetTransResultOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Unwraps the completion for OBMENO_Redirect_GetTransResultCompleted.
        ''' </summary>
        Private Sub OnOBMENO_Redirect_GetTransResultOperationCompleted(ByVal arg As Object)
            ' Skipped when nobody listens.
            If (Not (Me.OBMENO_Redirect_GetTransResultCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled pass through unchanged.
                RaiseEvent OBMENO_Redirect_GetTransResultCompleted(Me, New OBMENO_Redirect_GetTransResultCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a DownloadLink string for terminal data through a ByRef output.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.telnera.co.il/OBMENO_GetTerminalDB", RequestNamespace:="https://secure.telnera.co.il/", ResponseNamespace:="https://secure.telnera.co.il/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OBMENO_GetTerminalDB(ByVal TerminalNum As String, ByVal Password As String, ByRef DownloadLink As String, ByVal ZipPassword As String) As Integer
            ' DownloadLink is ByRef and comes before the ByVal ZipPassword. The request array
            ' follows the signature order, while the results list only the return value and ByRef
            ' parameters.
            Dim results() As Object = Me.Invoke("OBMENO_GetTerminalDB", New Object() {TerminalNum, Password, DownloadLink, ZipPassword})
            ' DownloadLink is the only ByRef parameter, so index 1 despite ZipPassword following
            ' it.
            DownloadLink = CType(results(1),String)
            ' Returned after DownloadLink is set.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Starts the call with no userState.
        ''' </summary>
        Public Overloads Sub OBMENO_GetTerminalDBAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal DownloadLink As String, ByVal ZipPassword As String)
            Me.OBMENO_GetTerminalDBAsync(TerminalNum, Password, DownloadLink, ZipPassword, Nothing)
        End Sub
        
        ''' <summary>
        ''' DownloadLink becomes a ByVal input; the link is at index 1 of the results given to
        ''' OBMENO_GetTerminalDBCompleted.
        ''' </summary>
        Public Overloads Sub OBMENO_GetTerminalDBAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal DownloadLink As String, ByVal ZipPassword As String, ByVal userState As Object)
            ' Lazy one-time binding of the completion delegate.
            If (Me.OBMENO_GetTerminalDBOperationCompleted Is Nothing) Then
                Me.OBMENO_GetTerminalDBOperationCompleted = AddressOf Me.OnOBMENO_GetTerminalDBOperationCompleted
            End If
            ' Four entries; ZipPassword stays last.
            Me.InvokeAsync("OBMENO_GetTerminalDB", New Object() {TerminalNum, Password, DownloadLink, ZipPassword}, Me.OBMENO_GetTerminalDBOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Unwraps the completion for OBMENO_GetTerminalDBCompleted.
        ''' </summary>
        Private Sub OnOBMENO_GetTerminalDBOperationCompleted(ByVal arg As Object)
            ' Skipped when nobody listens.
            If (Not (Me.OBMENO_GetTerminalDBCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled pass through unchanged.
                RaiseEvent OBMENO_GetTerminalDBCompleted(Me, New OBMENO_GetTerminalDBCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes DownloadLink as a plain input, so a caller can pass back the value
        ''' OBMENO_GetTerminalDB returned.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.telnera.co.il/OBMENO_TerminalDB_Ack", RequestNamespace:="https://secure.telnera.co.il/", ResponseNamespace:="https://secure.telnera.co.il/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OBMENO_TerminalDB_Ack(ByVal TerminalNum As String, ByVal Password As String, ByVal DownloadLink As String) As Integer
            ' Three entries; no ByRef outputs.
            Dim results() As Object = Me.Invoke("OBMENO_TerminalDB_Ack", New Object() {TerminalNum, Password, DownloadLink})
            ' Status only.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Starts the call with no userState.
        ''' </summary>
        Public Overloads Sub OBMENO_TerminalDB_AckAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal DownloadLink As String)
            Me.OBMENO_TerminalDB_AckAsync(TerminalNum, Password, DownloadLink, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion goes to OBMENO_TerminalDB_AckCompleted with only the status.
        ''' </summary>
        Public Overloads Sub OBMENO_TerminalDB_AckAsync(ByVal TerminalNum As String, ByVal Password As String, ByVal DownloadLink As String, ByVal userState As Object)
            ' Lazy one-time binding of the completion delegate.
            If (Me.OBMENO_TerminalDB_AckOperationCompleted Is Nothing) Then
                Me.OBMENO_TerminalDB_AckOperationCompleted = AddressOf Me.OnOBMENO_TerminalDB_AckOperationCompleted
            End If
            ' Three entries in the blocking order.
            Me.InvokeAsync("OBMENO_TerminalDB_Ack", New Object() {TerminalNum, Password, DownloadLink}, Me.OBMENO_TerminalDB_AckOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Unwraps the completion for OBMENO_TerminalDB_AckCompleted.
        ''' </summary>
        Private Sub OnOBMENO_TerminalDB_AckOperationCompleted(ByVal arg As Object)
            ' Skipped when nobody listens.
            If (Not (Me.OBMENO_TerminalDB_AckCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled pass through unchanged.
                RaiseEvent OBMENO_TerminalDB_AckCompleted(Me, New OBMENO_TerminalDB_AckCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base CancelAsync. The base class finds the pending call by the userState
        ''' object given to one of the ...Async overloads. A cancelled call still reaches its
        ''' On...OperationCompleted handler, with Cancelled set.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Treats a URL as a local web service only for host localhost, matched without regard to
        ''' case, on port 1024 or above. The constructor and Url setter use the result to switch
        ''' default credentials on or off.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing and String.Empty return False without parsing, so an unset URL never counts
            ' as local.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Throws UriFormatException for a relative or malformed string, and the exception
            ' reaches whichever of the constructor or Url setter called this.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' Both tests passed: host and port count as local.
                Return true
            End If
            ' Any other host, or a port below 1024, counts as remote.
            Return false
        End Function
    End Class
    
End Namespace

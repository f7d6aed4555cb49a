' Holds typed completion data for a set of asynchronous web service operations, with one handler
' delegate type per operation that receives that data. Code in this assembly builds each args
' object from four things: an Object array with the operation's outputs in a fixed slot order,
' plus the error, the cancel flag and the caller's user state, which go to
' AsyncCompletedEventArgs. A handler subscribed through the matching delegate reads the outputs
' through read-only properties, and each property maps one fixed array slot to a typed value.
' Every getter first asks the base class to throw if the call failed or was cancelled. Handlers
' should therefore test Error and Cancelled before reading any result property.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' Completion data for the asynchronous CC_Transaction call, passed to
''' OBMENO_CC_TransactionCompletedEventHandler. It has four slots: the Integer return code,
''' then the Answer, MerchantNote and ClientNote strings. Every getter throws instead of
''' returning a value when the call failed or was cancelled.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class OBMENO_CC_TransactionCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The call's outputs by slot index: 0 is the Integer code and 1 to 3 are the three strings.
    ''' The array reference is stored as passed, so any later change to that array by its creator
    ''' shows through the getters.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Friend, so only code in this assembly can create these args. The getters index results
    ''' directly, so a successful call needs an array of at least four items: a shorter array raises
    ''' IndexOutOfRangeException and a Nothing array raises NullReferenceException.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' The base class keeps Error, Cancelled and UserState, and RaiseExceptionIfNecessary reads
        ' them in every getter below.
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Integer
        Get
            ' The base check looks at Error first and throws a TargetInvocationException wrapping
            ' it. Only when Error is Nothing does it test Cancelled and throw
            ' InvalidOperationException. So a call that both failed and was cancelled reports the
            ' failure.
            Me.RaiseExceptionIfNecessary
            ' CType from Object follows VB conversion rules: a Nothing slot yields 0 instead of
            ' throwing, and a value that cannot become an Integer raises InvalidCastException.
            Return CType(Me.results(0),Integer)
        End Get
    End Property
    
    '''<remarks/>
    Public ReadOnly Property Answer() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' Slot 1 must line up with the order the outputs were packed. Casting to String passes
            ' Nothing through, so a missing Answer arrives as Nothing rather than an empty string.
            Return CType(Me.results(1),String)
        End Get
    End Property
    
    '''<remarks/>
    Public ReadOnly Property MerchantNote() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' Slot 2. Like the other string getters, it re-runs the error check on every read, so
            ' repeated reads after a failure keep throwing.
            Return CType(Me.results(2),String)
        End Get
    End Property
    
    '''<remarks/>
    Public ReadOnly Property ClientNote() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' Slot 3, the last one this class reads. Items past index 3 are never looked at.
            Return CType(Me.results(3),String)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class OBMENO_PutTransactionRequestCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Only slot 0 is read here, so a one-item array is enough for a successful call.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Friend constructor. Error, cancel flag and state go to the base class, while the outputs
    ''' stay in results for the Result getter.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Integer
        Get
            ' Throws before touching results when the call failed or was cancelled. This means
            ' results may be Nothing in those cases without causing a NullReferenceException here.
            Me.RaiseExceptionIfNecessary
            ' The Integer code from slot 0. A Nothing slot converts to 0, which a caller cannot
            ' tell apart from a real 0 code.
            Return CType(Me.results(0),Integer)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class OBMENO_GetTransactionResultsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Same layout as the CC_Transaction args: slot 0 is the Integer code, and slots 1, 2 and 3 are
    ''' the Answer, MerchantNote and ClientNote strings.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' The getters need at least four items on success. Reading any of the string properties from a
    ''' shorter array raises IndexOutOfRangeException.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Integer
        Get
            ' The error check runs before the slot read, so a cancelled call surfaces as
            ' InvalidOperationException, not as a bad cast.
            Me.RaiseExceptionIfNecessary
            ' Slot 0 converted with CType. For example, a boxed Short 5 becomes the Integer 5, and
            ' Nothing becomes 0.
            Return CType(Me.results(0),Integer)
        End Get
    End Property
    
    '''<remarks/>
    Public ReadOnly Property Answer() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' Slot 1, returned as String. A Nothing slot stays Nothing.
            Return CType(Me.results(1),String)
        End Get
    End Property
    
    '''<remarks/>
    Public ReadOnly Property MerchantNote() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' Slot 2, read only after the same error and cancel check.
            Return CType(Me.results(2),String)
        End Get
    End Property
    
    '''<remarks/>
    Public ReadOnly Property ClientNote() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' Slot 3, read only after the same error and cancel check.
            Return CType(Me.results(3),String)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class OBMENO_PutMultiTransactionRequestZIPCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Holds just the Integer code in slot 0. Any further items in the array are ignored.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Same construction as the other args. The array is stored without checks, so a bad shape only
    ''' shows when Result is read.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Integer
        Get
            ' The getter throws when Error is set or the call was cancelled, so handlers must
            ' check those first.
            Me.RaiseExceptionIfNecessary
            ' Slot 0 converted to Integer, with Nothing giving 0.
            Return CType(Me.results(0),Integer)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class OBMENO_PutMultiTransactionRequestCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' A single-slot layout: slot 0 is the Integer code.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Base receives the error, the cancel flag and the user state. The outputs stay in results.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Integer
        Get
            ' The getter throws rather than returning a value for a failed or cancelled call.
            Me.RaiseExceptionIfNecessary
            ' Slot 0 as Integer. A value that cannot be converted raises InvalidCastException.
            Return CType(Me.results(0),Integer)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class OBMENO_GetMultiTransactionResultsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Two slots: 0 is the Integer code and 1 is the Answer string. A successful call needs at
    ''' least two items.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Friend construction, as in the other args classes.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Integer
        Get
            ' Throws first if the call failed or was cancelled.
            Me.RaiseExceptionIfNecessary
            ' Slot 0 converted to Integer. Nothing gives 0.
            Return CType(Me.results(0),Integer)
        End Get
    End Property
    
    '''<remarks/>
    Public ReadOnly Property Answer() As String
        Get
            ' The same check repeats here, because each property can be read on its own.
            Me.RaiseExceptionIfNecessary
            ' Slot 1 as String. Nothing passes through unchanged.
            Return CType(Me.results(1),String)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class OBMENO_TransmitCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Only slot 0, the Integer code, is read from this array.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Stores the outputs, and the base class keeps the completion state.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Integer
        Get
            ' Throws for a failed or cancelled call before any slot is read.
            Me.RaiseExceptionIfNecessary
            ' Slot 0 as Integer, with Nothing converting to 0.
            Return CType(Me.results(0),Integer)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class OBMENO_PingCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' A one-slot layout: the Integer code at index 0.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Same Friend constructor shape as every other args class here.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Integer
        Get
            ' The base check means a cancelled call throws InvalidOperationException here.
            Me.RaiseExceptionIfNecessary
            ' Slot 0 as Integer.
            Return CType(Me.results(0),Integer)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class OBMENO_GetTransactionIDCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Two slots: 0 is the Integer code and 1 is the TransactionID string.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' The array is stored as given. TransactionID needs index 1 to exist on success.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Integer
        Get
            ' Throws first on error or cancellation.
            Me.RaiseExceptionIfNecessary
            ' Slot 0 as Integer.
            Return CType(Me.results(0),Integer)
        End Get
    End Property
    
    '''<remarks/>
    Public ReadOnly Property TransactionID() As String
        Get
            ' The same guard runs again, so reading TransactionID after a failed call throws even
            ' if Result was never read.
            Me.RaiseExceptionIfNecessary
            ' Slot 1 as String. A Nothing slot gives Nothing, not an empty ID.
            Return CType(Me.results(1),String)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class OBMENO_GetErrorDescriptionCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Two slots: 0 is the Integer code and 1 is the ErrorDesc string.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Friend construction, with outputs kept in results.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Integer
        Get
            ' Throws on error or cancellation. Note that the Error property is separate from the
            ' ErrorDesc slot read below.
            Me.RaiseExceptionIfNecessary
            ' Slot 0 as Integer.
            Return CType(Me.results(0),Integer)
        End Get
    End Property
    
    '''<remarks/>
    Public ReadOnly Property ErrorDesc() As String
        Get
            ' Guarded like every getter, so ErrorDesc cannot be read after a failed or cancelled
            ' call.
            Me.RaiseExceptionIfNecessary
            ' Slot 1 as String.
            Return CType(Me.results(1),String)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class OBMENO_SendNotesCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Only slot 0 is read.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Stores outputs. The base class keeps the error, the cancel flag and the state.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Integer
        Get
            ' Throws for a failed or cancelled call.
            Me.RaiseExceptionIfNecessary
            ' Slot 0 as Integer, with Nothing giving 0.
            Return CType(Me.results(0),Integer)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class OBMENO_PutTransactionAcknowledgeCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' A single Integer code at slot 0.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Same constructor shape as the other args classes.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Integer
        Get
            ' The guard runs before the read.
            Me.RaiseExceptionIfNecessary
            ' Slot 0 as Integer.
            Return CType(Me.results(0),Integer)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class OBMENO_GetTerminalInfoCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Three slots: 0 is the Integer code, 1 is Terminal_Name and 2 is Terminal_Email. A successful
    ''' call needs at least three items.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' The array is kept by reference, so the getters see it exactly as its creator left it.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Integer
        Get
            ' Throws first if the call failed or was cancelled.
            Me.RaiseExceptionIfNecessary
            ' Slot 0 as Integer.
            Return CType(Me.results(0),Integer)
        End Get
    End Property
    
    '''<remarks/>
    Public ReadOnly Property Terminal_Name() As String
        Get
            ' Slot order matters here: swapping the packing of indexes 1 and 2 would swap name and
            ' email without any error.
            Me.RaiseExceptionIfNecessary
            ' Slot 1 as String.
            Return CType(Me.results(1),String)
        End Get
    End Property
    
    '''<remarks/>
    Public ReadOnly Property Terminal_Email() As String
        Get
            ' Guarded like the other getters.
            Me.RaiseExceptionIfNecessary
            ' Slot 2 as String. An array of only two items raises IndexOutOfRangeException here,
            ' while Terminal_Name still works.
            Return CType(Me.results(2),String)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class OBMENO_TokenHandlerCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Two slots: 0 is the Integer code and 1 is the TokenSTR string.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Friend construction, with outputs stored unchecked.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Integer
        Get
            ' Throws on error or cancellation.
            Me.RaiseExceptionIfNecessary
            ' Slot 0 as Integer.
            Return CType(Me.results(0),Integer)
        End Get
    End Property
    
    '''<remarks/>
    Public ReadOnly Property TokenSTR() As String
        Get
            ' The same guard applies before the string slot is read.
            Me.RaiseExceptionIfNecessary
            ' Slot 1 as String.
            Return CType(Me.results(1),String)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class OBMENO_Redirect_GetTransIDCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Three slots of mixed type: 0 is the Integer code, 1 is the Double TransSUM and 2 is the
    ''' TransID string.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' The array is stored as given. TransSUM and TransID need indexes 1 and 2 to exist.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Integer
        Get
            ' Throws first on error or cancellation.
            Me.RaiseExceptionIfNecessary
            ' Slot 0 as Integer.
            Return CType(Me.results(0),Integer)
        End Get
    End Property
    
    '''<remarks/>
    Public ReadOnly Property TransSUM() As Double
        Get
            ' The guard runs before the Double conversion.
            Me.RaiseExceptionIfNecessary
            ' CType follows VB rules here. A boxed Double 12.5 returns 12.5, a boxed Integer 12
            ' widens to 12.0, Nothing gives 0, and a numeric string is parsed with the current
            ' culture.
            Return CType(Me.results(1),Double)
        End Get
    End Property
    
    '''<remarks/>
    Public ReadOnly Property TransID() As String
        Get
            ' Guarded like the others.
            Me.RaiseExceptionIfNecessary
            ' Slot 2 as String. Its index is 2, not 1, because slot 1 holds the Double.
            Return CType(Me.results(2),String)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class OBMENO_Redirect_GetTransResultCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Two slots: 0 is the Integer code and 1 is the TransResult string.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Friend construction, as elsewhere.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Integer
        Get
            ' Throws on error or cancellation.
            Me.RaiseExceptionIfNecessary
            ' Slot 0 as Integer.
            Return CType(Me.results(0),Integer)
        End Get
    End Property
    
    '''<remarks/>
    Public ReadOnly Property TransResult() As String
        Get
            ' The same guard repeats, since each property is read independently.
            Me.RaiseExceptionIfNecessary
            ' Slot 1 as String.
            Return CType(Me.results(1),String)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class OBMENO_GetTerminalDBCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Two slots: 0 is the Integer code and 1 is the DownloadLink string.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Stores outputs. The base class keeps the completion state.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Integer
        Get
            ' Throws first if the call failed or was cancelled.
            Me.RaiseExceptionIfNecessary
            ' Slot 0 as Integer.
            Return CType(Me.results(0),Integer)
        End Get
    End Property
    
    '''<remarks/>
    Public ReadOnly Property DownloadLink() As String
        Get
            ' Guarded, so no link is returned after a failed or cancelled call.
            Me.RaiseExceptionIfNecessary
            ' Slot 1 as String. Nothing passes through.
            Return CType(Me.results(1),String)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class OBMENO_TerminalDB_AckCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Only the Integer code at slot 0 is read.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Same Friend constructor shape as the other args classes.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Integer
        Get
            ' Throws on error or cancellation before the read.
            Me.RaiseExceptionIfNecessary
            ' Slot 0 as Integer, with Nothing converting to 0.
            Return CType(Me.results(0),Integer)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
Public Delegate Sub OBMENO_CC_TransactionCompletedEventHandler(ByVal sender As Object, ByVal e As OBMENO_CC_TransactionCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
Public Delegate Sub OBMENO_PutTransactionRequestCompletedEventHandler(ByVal sender As Object, ByVal e As OBMENO_PutTransactionRequestCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
Public Delegate Sub OBMENO_GetTransactionResultsCompletedEventHandler(ByVal sender As Object, ByVal e As OBMENO_GetTransactionResultsCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
Public Delegate Sub OBMENO_PutMultiTransactionRequestZIPCompletedEventHandler(ByVal sender As Object, ByVal e As OBMENO_PutMultiTransactionRequestZIPCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
Public Delegate Sub OBMENO_PutMultiTransactionRequestCompletedEventHandler(ByVal sender As Object, ByVal e As OBMENO_PutMultiTransactionRequestCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
Public Delegate Sub OBMENO_GetMultiTransactionResultsCompletedEventHandler(ByVal sender As Object, ByVal e As OBMENO_GetMultiTransactionResultsCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
Public Delegate Sub OBMENO_TransmitCompletedEventHandler(ByVal sender As Object, ByVal e As OBMENO_TransmitCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
Public Delegate Sub OBMENO_PingCompletedEventHandler(ByVal sender As Object, ByVal e As OBMENO_PingCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
Public Delegate Sub OBMENO_GetTransactionIDCompletedEventHandler(ByVal sender As Object, ByVal e As OBMENO_GetTransactionIDCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
Public Delegate Sub OBMENO_GetErrorDescriptionCompletedEventHandler(ByVal sender As Object, ByVal e As OBMENO_GetErrorDescriptionCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
Public Delegate Sub OBMENO_SendNotesCompletedEventHandler(ByVal sender As Object, ByVal e As OBMENO_SendNotesCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
Public Delegate Sub OBMENO_PutTransactionAcknowledgeCompletedEventHandler(ByVal sender As Object, ByVal e As OBMENO_PutTransactionAcknowledgeCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
Public Delegate Sub OBMENO_GetTerminalInfoCompletedEventHandler(ByVal sender As Object, ByVal e As OBMENO_GetTerminalInfoCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
Public Delegate Sub OBMENO_TokenHandlerCompletedEventHandler(ByVal sender As Object, ByVal e As OBMENO_TokenHandlerCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
Public Delegate Sub OBMENO_Redirect_GetTransIDCompletedEventHandler(ByVal sender As Object, ByVal e As OBMENO_Redirect_GetTransIDCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
Public Delegate Sub OBMENO_Redirect_GetTransResultCompletedEventHandler(ByVal sender As Object, ByVal e As OBMENO_Redirect_GetTransResultCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
Public Delegate Sub OBMENO_GetTerminalDBCompletedEventHandler(ByVal sender As Object, ByVal e As OBMENO_GetTerminalDBCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
Public Delegate Sub OBMENO_TerminalDB_AckCompletedEventHandler(ByVal sender As Object, ByVal e As OBMENO_TerminalDB_AckCompletedEventArgs)

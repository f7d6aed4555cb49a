' Supplies the My namespace shortcuts for this web project, and is compiled only when _MyType is
' not "Empty". Most properties hand back whatever a ThreadSafeObjectProvider's GetInstance yields,
' while Request and Response read the current HttpContext directly. WebServices leads to
' MyWebServices, which holds a proxy field and builds the proxy on first read through
' Create__Instance__. Writing Nothing to the proxy property clears the field through
' Dispose__Instance__, so the next read builds a fresh proxy.
#If _MyType <> "Empty" Then

Namespace My
    ''' <summary>
    ''' Module used to define the properties that are available in the My Namespace for Web projects.
    ''' </summary>
    ''' <remarks></remarks>
    <Global.Microsoft.VisualBasic.HideModuleName()> _
    Module MyWebExtension
        ''' <summary>
        ''' Each provider is a module-level field; the matching property below returns its
        ''' GetInstance result rather than constructing the object itself.
        ''' </summary>
        Private s_Computer As New ThreadSafeObjectProvider(Of Global.Microsoft.VisualBasic.Devices.ServerComputer)
        Private s_User As New ThreadSafeObjectProvider(Of Global.Microsoft.VisualBasic.ApplicationServices.WebUser)
        Private s_Log As New ThreadSafeObjectProvider(Of Global.Microsoft.VisualBasic.Logging.AspLog)
        ''' <summary>
        ''' MyApplication is the partial class declared at the end of this file, deriving from
        ''' ApplicationBase.
        ''' </summary>
        Private s_Application As New ThreadSafeObjectProvider(Of MyApplication)
        ''' <summary>
        ''' Returns information about the current application.
        ''' </summary>
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
        Friend ReadOnly Property Application() As MyApplication
            Get
                Return s_Application.GetInstance()
            End Get
        End Property
        ''' <summary>
        ''' Returns information about the host computer.
        ''' </summary>
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
        Friend ReadOnly Property Computer() As Global.Microsoft.VisualBasic.Devices.ServerComputer
            Get
                Return s_Computer.GetInstance()
            End Get
        End Property
        ''' <summary>
        ''' Returns information for the current Web user.
        ''' </summary>
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
        Friend ReadOnly Property User() As Global.Microsoft.VisualBasic.ApplicationServices.WebUser
            Get
                Return s_User.GetInstance()
            End Get
        End Property
        ''' <summary>
        ''' Returns Request object.
        ''' </summary>
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
      <Global.System.ComponentModel.Design.HelpKeyword("My.Request")> _
        Friend ReadOnly Property Request() As Global.System.Web.HttpRequest
            <Global.System.Diagnostics.DebuggerHidden()> _
            Get
                ' HttpContext.Current is Nothing outside a request, such as on a thread not
                ' serving one, so the property returns Nothing there instead of throwing.
                Dim CurrentContext As Global.System.Web.HttpContext = Global.System.Web.HttpContext.Current
                If CurrentContext IsNot Nothing Then
                    Return CurrentContext.Request
                End If
                Return Nothing
            End Get
        End Property
        ''' <summary>
        ''' Returns Response object.
        ''' </summary>
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
      <Global.System.ComponentModel.Design.HelpKeyword("My.Response")> _
        Friend ReadOnly Property Response() As Global.System.Web.HttpResponse
            <Global.System.Diagnostics.DebuggerHidden()> _
            Get
                ' Same pattern as Request: callers must check for Nothing when code may run with
                ' no current request.
                Dim CurrentContext As Global.System.Web.HttpContext = Global.System.Web.HttpContext.Current
                If CurrentContext IsNot Nothing Then
                    Return CurrentContext.Response
                End If
                Return Nothing
            End Get
        End Property
        ''' <summary>
        ''' Returns the Asp log object.
        ''' </summary>
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
        Friend ReadOnly Property Log() As Global.Microsoft.VisualBasic.Logging.AspLog
            <Global.System.Diagnostics.DebuggerHidden()> _
            Get
                Return s_Log.GetInstance()
            End Get
        End Property
        ''' <summary>
        ''' Provides access to WebServices added to this project.
        ''' </summary>
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
        <Global.System.ComponentModel.Design.HelpKeyword("My.WebServices")> _
        Friend ReadOnly Property WebServices() As MyWebServices
            <Global.System.Diagnostics.DebuggerHidden()> _
            Get
                ' The MyWebServices container comes from its own provider declared at the end of
                ' the module, so the proxy property is reached through whatever object that
                ' provider returns.
                Return m_MyWebServicesObjectProvider.GetInstance()
            End Get
        End Property

        ''' <summary>
        ''' Holds one property per web service proxy, written out below, built with
        ''' Create__Instance__ and cleared with Dispose__Instance__.
        ''' </summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)> _
         <Global.System.Runtime.CompilerServices.CompilerGenerated()> _
         Friend NotInheritable Class MyWebServices

            ''' <summary>
            ''' Backing field for the proxy. It is public, so code can read or assign it directly
            ''' and bypass the property's create-on-read and Nothing-only rules.
            ''' </summary>
            Public m_OBMENO_WebService As LauncherDEMO.NORVIRO.OBMENO_WebService
            Public Property OBMENO_WebService() As LauncherDEMO.NORVIRO.OBMENO_WebService
                <Global.System.Diagnostics.DebuggerNonUserCode()> _
                Get
                    ' Creates the proxy on first read and stores it, so later reads return the
                    ' same object until the setter clears it.
                    m_OBMENO_WebService = Create__Instance__(m_OBMENO_WebService)
                    Return m_OBMENO_WebService
                End Get
                <Global.System.Diagnostics.DebuggerNonUserCode()> _
                Set(ByVal value As LauncherDEMO.NORVIRO.OBMENO_WebService)
                    ' Assigning the current instance is a no-op, assigning Nothing clears the
                    ' field, and any other object throws. Example: a read builds proxy A, setting
                    ' Nothing clears it, and the next read builds a new proxy B.
                    If Not value Is m_OBMENO_WebService Then
                        If Not value Is Nothing Then
                            Throw New ArgumentException("Property can only be set to Nothing")
                        End If
                        ' Only drops the reference; no Dispose call is made on the proxy.
                        Me.Dispose__Instance__(Of LauncherDEMO.NORVIRO.OBMENO_WebService)(m_OBMENO_WebService)
                    End If
                End Set
            End Property

            ''' <summary>
            ''' Equals, GetHashCode and ToString only forward to Object; the EditorBrowsable Never
            ''' attribute keeps them out of IntelliSense listings.
            ''' </summary>
            <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)> _
            <Global.System.Diagnostics.DebuggerHidden()> _
            Public Overrides Function [Equals](ByVal o As Object) As Boolean
                Return MyBase.Equals(o)
            End Function
            <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)> _
            <Global.System.Diagnostics.DebuggerHidden()> _
            Public Overrides Function GetHashCode() As Integer
                Return MyBase.GetHashCode
            End Function
            ''' <summary>
            ''' Declares a Friend GetType overload that returns the MyWebServices type, hidden from
            ''' the editor like the members above.
            ''' </summary>
            <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)> _
            <Global.System.Diagnostics.DebuggerHidden()> _
            Friend Overloads Function [GetType]() As Global.System.Type
                Return GetType(MyWebServices)
            End Function
            <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)> _
            <Global.System.Diagnostics.DebuggerHidden()> _
            Public Overrides Function ToString() As String
                Return MyBase.ToString
            End Function

            ''' <summary>
            ''' The New constraint lets the helper build any type that has a public parameterless
            ''' constructor. A non-Nothing instance is returned unchanged, so no second proxy is
            ''' made.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerHidden()> _
            Private Shared Function Create__Instance__(Of T As {New})(ByVal instance As T) As T
                If instance Is Nothing Then
                    Return New T()
                Else
                    Return instance
                End If
            End Function

            <Global.System.Diagnostics.DebuggerHidden()> _
            Private Sub Dispose__Instance__(Of T)(ByRef instance As T)
                ' ByRef lets this write Nothing straight into the caller's field, which is how the
                ' setter clears m_OBMENO_WebService.
                instance = Nothing
            End Sub

            <Global.System.Diagnostics.DebuggerHidden()> _
            <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)> _
            Public Sub New()
                MyBase.New()
            End Sub

        End Class

        ''' <summary>
        ''' Provider behind the WebServices property. It is ReadOnly, so the provider object itself
        ''' is not replaced after module initialization.
        ''' </summary>
        <Global.System.Runtime.CompilerServices.CompilerGenerated()> Private ReadOnly m_MyWebServicesObjectProvider As New ThreadSafeObjectProvider(Of MyWebServices)
    End Module

    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)> _
    <Global.System.Runtime.CompilerServices.CompilerGenerated()> Partial Friend Class MyApplication
        Inherits Global.Microsoft.VisualBasic.ApplicationServices.ApplicationBase
    End Class

End Namespace

#End If

Imports System.Web.SessionState

''' <summary>
''' The handlers are empty. ASP.NET binds them by method name, so renaming one means it stops being
''' called.
''' </summary>
Public Class Global_asax
    Inherits System.Web.HttpApplication

    Sub Application_Start(ByVal sender As Object, ByVal e As EventArgs)
        ' Called on the start of the application
    End Sub

    Sub Session_Start(ByVal sender As Object, ByVal e As EventArgs)
        ' Called when the session starts.
    End Sub


    Sub Application_BeginRequest(ByVal sender As Object, ByVal e As EventArgs)
        ' Called at the beginning of each request
    End Sub

    Sub Application_AuthenticateRequest(ByVal sender As Object, ByVal e As EventArgs)
        ' Called when an attempt is made to authenticate the use of the application
    End Sub

    ''' <summary>
    ''' Nothing is logged here, so unhandled exceptions fall through to the default ASP.NET error
    ''' handling.
    ''' </summary>
    Sub Application_Error(ByVal sender As Object, ByVal e As EventArgs)
        ' Called when an error occurs
    End Sub

    Sub Session_End(ByVal sender As Object, ByVal e As EventArgs)
        ' Called when the session ends
    End Sub

    Sub Application_End(ByVal sender As Object, ByVal e As EventArgs)
        ' Called when the application stops
    End Sub

End Class

Imports System.Web
Imports System.Web.SessionState
Imports System.Data


''' <summary>
''' ASP.NET wires these handlers by their names, so renaming a Sub stops it from being called.
''' </summary>
Public Class [Global]
    Inherits System.Web.HttpApplication

    ''' <summary>
    ''' Shared, so a single DataSet lives for the whole application and is seen by every request and
    ''' session alike.
    ''' </summary>
    Public Shared ds As New DataSet()

    Sub Application_Start(ByVal Sender As Object, ByVal e As EventArgs)
        ' Fires when the application is started
    End Sub

    Sub Session_Start(ByVal Sender As Object, ByVal e As EventArgs)
        ' Fires when the session is started

    End Sub

    Sub Application_BeginRequest(ByVal Sender As Object, ByVal e As EventArgs)
        ' Fires at the beginning of each request

    End Sub

    Sub Application_EndRequest(ByVal Sender As Object, ByVal e As EventArgs)
        ' Fires at the end of each request

    End Sub

    Sub Session_End(ByVal Sender As Object, ByVal e As EventArgs)
        ' Fires when the session ends

    End Sub

    Sub Application_End(ByVal Sender As Object, ByVal e As EventArgs)
        ' Fires when the application ends

    End Sub

End Class

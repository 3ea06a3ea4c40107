Imports System.Web
Imports System.Web.SessionState

Public Class [Global]
    Inherits System.Web.HttpApplication

    'the data set, connection and adapters in modCommon are shared: one request at a time uses them
    Private Shared DataInUse As New System.Threading.SemaphoreSlim(1)

    Sub Application_Start(ByVal sender As Object, ByVal e As EventArgs)
        ' Fires when the application is started
        ServerDataPath = Server.MapPath("~/data/")
        ServerImagePath = Server.MapPath("~/images/")

    End Sub

    Sub Session_Start(ByVal sender As Object, ByVal e As EventArgs)
        ' Fires when the session is started
        KeyCheck()

        If DatabaseFile = "" Or DatabaseFile <> GetDBFileToUse() Or dsDirectory1.Tables("Config").Rows.Count = 0 Then
            GetData()
        End If

    End Sub

    Sub Application_BeginRequest(ByVal sender As Object, ByVal e As EventArgs)
        ' Fires at the beginning of each request
        DataInUse.Wait()
    End Sub

    Sub Application_EndRequest(ByVal sender As Object, ByVal e As EventArgs)
        DataInUse.Release()
    End Sub

    Sub Application_AuthenticateRequest(ByVal sender As Object, ByVal e As EventArgs)
        ' Fires upon attempting to authenticate the use
    End Sub

    Sub Application_Error(ByVal sender As Object, ByVal e As EventArgs)
        ' Fires when an error occurs
    End Sub

    Sub Session_End(ByVal sender As Object, ByVal e As EventArgs)
        ' Fires when the session ends
    End Sub

    Sub Application_End(ByVal sender As Object, ByVal e As EventArgs)
        ' Fires when the application ends
    End Sub

End Class

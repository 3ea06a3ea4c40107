Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Public Class ManageBasePage
    Inherits Page

    Private Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim rowConfig As DataRow
        ' Reads row 0 of the shared Config table, so GetData must have loaded at least one Config
        ' row before any page built on this class loads.
        rowConfig = dsDirectory1.Tables("Config").Rows(0)
        If Convert.IsDBNull(rowConfig("AdminPassword")) Then rowConfig("AdminPassword") = ""
        ' An empty admin password turns the login off; otherwise a session without the
        ' LoggedAsAdmin flag is sent to Login.aspx.
        If Session("LoggedAsAdmin") Is Nothing And rowConfig("AdminPassword") <> "" Then
            'go to the login screen
            Server.Transfer("Login.aspx")
        End If

    End Sub 'Page_Load

End Class

''' <summary>
''' ManageBasePage transfers here while Config has an admin password and the session has not
''' logged in; the right password goes on to the page that was asked for.
''' </summary>
Public Partial Class Login
    Inherits System.Web.UI.Page

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        SetFocus(txtPassword)
        'after Server.Transfer the raw URL still names the page that was asked for
        If Not Page.IsPostBack Then ViewState("AskedFor") = Request.RawUrl
    End Sub

    Private Sub cmdLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLogin.Click
        If txtPassword.Text = dsDirectory1.Tables("Config").Rows(0)("AdminPassword").ToString Then
            Session("LoggedAsAdmin") = True
            Response.Redirect(ViewState("AskedFor"))
        Else
            lblMessage.Text = "Wrong password"
            lblMessage.Visible = True
        End If
    End Sub

End Class

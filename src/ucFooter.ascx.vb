Imports System.Web.UI.WebControls

Partial Public Class ucFooter
    Inherits System.Web.UI.UserControl

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        hlAppTitle.Text = AppTitle

        hlAppTitle.NavigateUrl = "About.aspx"
        hlCompany.Text = "©Copyright " & AppCompany
        hlCompany.NavigateUrl = "http://www.privitrasystems.example"

        lblRegisteredTo.Text = LicensedTo
    End Sub

    Protected Sub Page_PreRender(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.PreRender
        ' Checked at pre-render, after postback events, so a licence change made during this
        ' request still shows.
        If Licensed Then lblClickToActivate.Visible = False Else lblClickToActivate.Visible = True
    End Sub


End Class

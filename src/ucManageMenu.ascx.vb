' Sends the request to a management page when one of the command buttons is clicked.
Imports System.Web.UI.WebControls

Partial Public Class ucManageMenu
    Inherits System.Web.UI.UserControl

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Server.Transfer runs the target page inside this request, so the browser keeps the old URL,
    ''' and it ends this page, so nothing after it runs; the other handlers work alike.
    ''' </summary>
    Private Sub cmdPeople_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Server.Transfer("ManagePeople.aspx")
    End Sub

    Private Sub cmdDepartments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Server.Transfer("ManageDepts.aspx")
    End Sub

    Private Sub cmdVendors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Server.Transfer("ManageVendors.aspx")
    End Sub

    Private Sub cmdVendorTypes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Server.Transfer("ManageVendorTypes.aspx")
    End Sub

    Private Sub cmdConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Server.Transfer("ManageConfig.aspx")
    End Sub

End Class

' Styles the header at pre-render from the first row of the Config table in dsDirectory1: logo
' image, directory title text, and title colour by name.
Imports System.Drawing
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Public Class ucHeader
    Inherits System.Web.UI.UserControl

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Page_PreRender(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.PreRender
        ' Rows(0) throws if Config has no rows; a LogoImage of "logo.png" gives
        ' "~/images/logo.png".
        imgLogo.ImageUrl = "~/images/" & dsDirectory1.Tables("Config").Rows(0)("LogoImage").ToString
        lblDirectoryTitle.Text = dsDirectory1.Tables("Config").Rows(0)("DirectoryTitle").ToString
        lblDirectoryTitle.ForeColor = Color.FromName(dsDirectory1.Tables("Config").Rows(0)("DirectoryTitleColor").ToString)
    End Sub

End Class

''' <summary>The directory's home: the lists that Config shows, read-only.</summary>
Public Partial Class _Default
    Inherits System.Web.UI.Page

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Only the first Config row is read, so Config must hold at least one row or Rows(0)
        ' throws; each of its four Show flags switches one panel on or off.
        Dim rowConfig As DataRow = dsDirectory1.Tables("Config").Rows(0)

        panelPeople.Visible = rowConfig("ShowPeople")
        panelDepts.Visible = rowConfig("ShowDepts")
        panelVendors.Visible = rowConfig("ShowVendors")
        panelLinks.Visible = rowConfig("ShowLinks")

        gvPeople.DataSource = dsDirectory1.Tables("People")
        gvDepts.DataSource = dsDirectory1.Tables("Departments")
        gvVendors.DataSource = dsDirectory1.Tables("Vendors")
        gvLinks.DataSource = dsDirectory1.Tables("Links")
        ' The page-level DataBind binds all four grids set above in one call.
        DataBind()
    End Sub

End Class

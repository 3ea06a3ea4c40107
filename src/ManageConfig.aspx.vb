Public Partial Class ManageConfig
    Inherits ManageBasePage

    Private TableName As String = "Config"
    'the password box shows this in place of a stored password, which stays while it comes back
    Private PasswordUnchanged As String = "(unchanged)"
    ''' <summary>
    ''' The single configuration row, taken fresh from row 0 on each request, read by Page_PreRender
    ''' to fill the form and written by cmdSave_Click; an empty table makes the Rows(0) lookup
    ''' throw.
    ''' </summary>
    Dim DR As DataRow

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        SetFocus(txtDirectoryTitle)

        ' This runs on postbacks too, because the click handlers run after Load and need DR
        ' already set.
        DR = dsDirectory1.Tables(TableName).Rows(0)

        ' Colors are added only on the first request; adding them on every postback would
        ' duplicate them while the list keeps its items between requests.
        If Not Page.IsPostBack Then
            FillColorDropDown()
        End If

    End Sub
    ''' <summary>
    ''' PreRender runs after the click handlers, so the form always shows the row as it stands after
    ''' a save or reload. After a rejected save, for example, the checkboxes go back to their stored
    ''' values.
    ''' </summary>
    Private Sub Page_PreRender(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.PreRender

        txtDirectoryTitle.Text = DR("DirectoryTitle")
        ' The stored color must match one of the names from FillColorDropDown, or setting
        ' SelectedValue fails.
        ddlColors.SelectedValue = DR("DirectoryTitleColor")
        txtLogoImage.Text = DR("LogoImage")
        ' An empty stored password shows an empty box; any other password shows the placeholder
        ' instead of the real value.
        txtAdminPassword.Attributes.Add("value", If(DR("AdminPassword").ToString = "", "", PasswordUnchanged))
        cbShowPeople.Checked = DR("ShowPeople")
        cbShowDepts.Checked = DR("ShowDepts")
        cbShowVendors.Checked = DR("ShowVendors")
        cbShowLinks.Checked = DR("ShowLinks")

    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' At least one section must stay visible; when none is checked, nothing is written to DR.
        If cbShowPeople.Checked = False And _
        cbShowDepts.Checked = False And _
        cbShowLinks.Checked = False And _
        cbShowVendors.Checked = False Then

            lblMessage.Text = "Changes not saved.  You must show at least one directory."
            lblMessage.Visible = True
            Exit Sub
        End If

        ' Clears any message left by an earlier rejected save.
        lblMessage.Visible = False
        DR("DirectoryTitle") = txtDirectoryTitle.Text
        DR("DirectoryTitleColor") = ddlColors.SelectedValue
        DR("LogoImage") = txtLogoImage.Text
        ' Any text other than the placeholder replaces the password, including an empty box, which
        ' clears it.
        If txtAdminPassword.Text <> PasswordUnchanged Then DR("AdminPassword") = txtAdminPassword.Text
        DR("ShowPeople") = cbShowPeople.Checked
        DR("ShowDepts") = cbShowDepts.Checked
        DR("ShowVendors") = cbShowVendors.Checked
        DR("ShowLinks") = cbShowLinks.Checked

        ' DR has only been changed in memory until this call.
        SaveData(Me)

    End Sub

    Private Sub FillColorDropDown()

        ddlColors.Items.Add("Aqua")
        ddlColors.Items.Add("AquaMarine")
        ddlColors.Items.Add("Black")
        ddlColors.Items.Add("Blue")
        ddlColors.Items.Add("BlueViolet")
        ddlColors.Items.Add("Brown")
        ddlColors.Items.Add("Chocolate")
        ddlColors.Items.Add("Coral")
        ddlColors.Items.Add("Crimson")
        ddlColors.Items.Add("DarkBlue")
        ddlColors.Items.Add("DarkCyan")
        ddlColors.Items.Add("DarkGray")
        ddlColors.Items.Add("DarkGreen")
        ddlColors.Items.Add("DarkOliveGreen")
        ddlColors.Items.Add("DarkOrange")
        ddlColors.Items.Add("DarkRed")
        ddlColors.Items.Add("DeepPink")
        ddlColors.Items.Add("DeepSkyBlue")
        ddlColors.Items.Add("ForestGreen")
        ddlColors.Items.Add("Gold")
        ddlColors.Items.Add("Gray")
        ddlColors.Items.Add("Green")
        ddlColors.Items.Add("GreenYellow")
        ddlColors.Items.Add("Magenta")
        ddlColors.Items.Add("Maroon")
        ddlColors.Items.Add("MediumBlue")
        ddlColors.Items.Add("MediumPurple")
        ddlColors.Items.Add("MidnightBlue")
        ddlColors.Items.Add("Navy")
        ddlColors.Items.Add("Olive")
        ddlColors.Items.Add("Orange")
        ddlColors.Items.Add("OrangeRed")
        ddlColors.Items.Add("Plum")
        ddlColors.Items.Add("Purple")
        ddlColors.Items.Add("Red")
        ddlColors.Items.Add("RosyBrown")
        ddlColors.Items.Add("RoyalBlue")
        ddlColors.Items.Add("SandyBrown")
        ddlColors.Items.Add("SeaGreen")
        ddlColors.Items.Add("Silver")
        ddlColors.Items.Add("SkyBlue")
        ddlColors.Items.Add("SlateGray")
        ddlColors.Items.Add("SteelBlue")
        ddlColors.Items.Add("Tomato")
        ddlColors.Items.Add("Violet")
        ddlColors.Items.Add("Yellow")
        ddlColors.Items.Add("YellowGreen")

    End Sub

    Protected Sub cmdReload_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdReload.Click

        GetData()
        ' DR must be taken again after GetData so that PreRender shows the reloaded values.
        DR = dsDirectory1.Tables(TableName).Rows(0)

    End Sub
End Class

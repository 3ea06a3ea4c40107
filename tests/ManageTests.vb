''' <summary>The pages that the first commit's code sends users to: Default, Login and the table pages.</summary>
<Collection("Site")>
Public Class ManageTests
    ''' <summary>
    ''' One Site is shared by every test of the "Site" collection, so these tests see each other's
    ''' database changes, which is why several restore settings in Finally.
    ''' </summary>
    Private ReadOnly Site As Site

    Public Sub New(ByVal site As Site)
        Me.Site = site
    End Sub

    ''' <summary>Adds a row on a table page and fills in the columns given as pairs of name and value.</summary>
    Private Shared Sub AddRow(ByVal browser As Browser, ByVal path As String, ParamArray values() As String)
        browser.Get(path)
        ' The add button posts back, and the handler leaves the new blank row open for editing,
        ' which Update then fills in.
        browser.Post("UcManageTable1$cmdAdd")
        Update(browser, values)
    End Sub

    ''' <summary>Fills in the row being edited and follows its Update link.</summary>
    Private Shared Sub Update(ByVal browser As Browser, ParamArray values() As String)
        ' The Update link's target is read from its rendered __doPostBack call, whose quotes
        ' appear HTML-encoded as &#39;; sending it as __EVENTTARGET makes the post act as a click
        ' on that link.
        Dim fields As New List(Of String) From {"__EVENTTARGET", Regex.Match(browser.Page, "__doPostBack\(&#39;([^&]*)&#39;,&#39;&#39;\)"">Update").Groups(1).Value}
        For i = 0 To values.Length - 1 Step 2
            ' Each edit box is found by a title equal to the column name, and its name attribute
            ' becomes the form field; values come in name/value pairs, so an odd count indexes
            ' past the end.
            fields.Add(Regex.Match(browser.Page, "name=""([^""]*)"" title=""" & values(i) & """").Groups(1).Value)
            fields.Add(values(i + 1))
        Next
        ' No button is posted, so __EVENTTARGET alone decides which event the page raises.
        browser.Post(Nothing, fields.ToArray())
    End Sub

    Private Shared Sub Command(ByVal browser As Browser, ByVal argument As String)
        ' Grid commands are posted as the grid's target with arguments such as "Edit$0" or
        ' "Delete$0", a command name followed by a row index.
        browser.Post(Nothing, "__EVENTTARGET", "UcManageTable1$gvTable", "__EVENTARGUMENT", argument)
    End Sub

    <Fact>
    Public Sub DefaultListsTheRowsOfTheSectionsThatConfigShows()
        Dim browser As New Browser(Site)
        AddRow(browser, "ManagePeople.aspx", "Name", "Ada Lovelace", "Email", "ada@example.com")
        ' The person's row shows two empty cells between the name and the email, one for each
        ' column left blank.
        Assert.Contains("<td>Ada Lovelace</td><td>&nbsp;</td><td>&nbsp;</td><td>ada@example.com</td>", browser.Get("Default.aspx"))
        browser.Get("ManageConfig.aspx")
        ' A value of Nothing leaves cbShowPeople unchecked, while cbShowDepts stays checked so
        ' that at least one directory is still shown.
        browser.Post("cmdSave", "cbShowPeople", Nothing, "cbShowDepts", "on")
        Try
            Dim page = browser.Get("Default.aspx")
            Assert.DoesNotContain("Ada Lovelace", page)
            Assert.Contains("id=""panelDepts""", page)
        Finally
            ' Turns People back on for the later tests that share the site.
            browser.Get("ManageConfig.aspx")
            browser.Post("cmdSave", "cbShowPeople", "on")
        End Try
    End Sub

    <Fact>
    Public Sub AboutOKGoesToTheDirectory()
        Dim browser As New Browser(Site)
        browser.Get("About.aspx")
        Assert.Contains("<title>Company Directory</title>", browser.Post("cmdOK"))
    End Sub

    <Fact>
    Public Sub AnAdminPasswordGuardsTheManagePages()
        Dim admin As New Browser(Site)
        admin.Get("ManageConfig.aspx")
        ' Once an admin password is set, every session that has not logged in is sent to the login
        ' form, including this admin session itself.
        admin.Post("cmdSave", "txtAdminPassword", "secret")
        Try
            Dim visitor As New Browser(Site)
            Assert.Contains("id=""txtPassword""", visitor.Get("ManageConfig.aspx"))
            Assert.Contains("Wrong password", visitor.Post("cmdLogin", "txtPassword", "guess"))
            Dim page = visitor.Post("cmdLogin", "txtPassword", "secret")
            Assert.Contains("id=""txtDirectoryTitle""", page)
            ' The logged-in config page must not write the saved password back into its HTML.
            Assert.DoesNotContain("secret", page)
            visitor.Post("cmdSave", "txtDirectoryTitle", "Password Kept")
            ' Saving the title with the password box left blank must keep the password, so a fresh
            ' session is still asked to log in.
            Assert.Contains("id=""txtPassword""", New Browser(Site).Get("ManageConfig.aspx"))
        Finally
            admin.Get("ManageConfig.aspx")
            ' The admin browser must log in first, because its own session is also guarded now,
            ' before it can clear the password.
            admin.Post("cmdLogin", "txtPassword", "secret")
            admin.Post("cmdSave", "txtAdminPassword", "")
        End Try
    End Sub

    <Fact>
    Public Sub EachMenuLinkOpensItsPage()
        Dim links = Regex.Matches(New Browser(Site).Get("ManageConfig.aspx"), "id=""UcManageMenu1_\w+"" href=""([^""]+)""")
        ' Eight menu links are expected; a page that renders the footer label counts as opened.
        Assert.Equal(8, links.Count)
        For Each link As Match In links
            Assert.Contains("id=""UcFooter1_lblRegisteredTo""", New Browser(Site).Get(link.Groups(1).Value))
        Next
    End Sub

    <Fact>
    Public Sub TablePagesAddEditAndDeleteRowsInTheDatabase()
        AddRow(New Browser(Site), "ManageDepts.aspx", "Name", "Sales", "Phone", "555-0100")
        ' Site.Sql reads the database file through sqlite3, so the check sees what SaveData wrote
        ' rather than what the page shows.
        Assert.Equal("Sales|555-0100", Site.Sql("SELECT Name || '|' || Phone FROM Departments"))
        Dim browser As New Browser(Site)
        Assert.Contains("<td>Sales</td>", browser.Get("ManageDepts.aspx"))
        ' Row 0 is the only row, the department added above.
        Command(browser, "Edit$0")
        Update(browser, "Name", "Marketing")
        Assert.Equal("Marketing|555-0100", Site.Sql("SELECT Name || '|' || Phone FROM Departments"))
        Command(browser, "Delete$0")
        Assert.Equal("0", Site.Sql("SELECT COUNT(*) FROM Departments"))
    End Sub

    <Fact>
    Public Sub TrialModeRefusesRowsBeyondTheLimit()
        Dim browser As New Browser(Site)
        browser.Get("ManageVendorTypes.aspx")
        ' If VendorTypes starts out empty, the first ten adds succeed and the eleventh is refused,
        ' which leaves exactly ten rows in the table.
        For i = 1 To 11
            browser.Post("UcManageTable1$cmdAdd")
        Next
        Assert.Contains("Trial Mode holds at most 10 entries in each list.", browser.Page)
        Assert.Equal("10", Site.Sql("SELECT COUNT(*) FROM VendorTypes"))
    End Sub
End Class

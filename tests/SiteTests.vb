''' <summary>The jobs of the first commit's pages and controls, through HTTP on the running site.</summary>
<Collection("Site")>
Public Class SiteTests
    ''' <summary>
    ''' This is the same shared Site as in ManageTests, so any change made here must be undone for
    ''' the other tests.
    ''' </summary>
    Private ReadOnly Site As Site

    Public Sub New(ByVal site As Site)
        Me.Site = site
    End Sub

    <Fact>
    Public Sub StartServesTheSiteAndMakesTheDatabaseFromTheTemplate()
        Assert.Contains("version 2.0.1", New Browser(Site).Get("About.aspx"))
        ' Site deleted every data file except the Structure1 template, so a LogoImage value shows
        ' that the database was newly made from that template.
        Assert.Equal("logo.gif", Site.Sql("SELECT LogoImage FROM Config"))
    End Sub

    <Fact>
    Public Sub ANewSessionUsesTheDatabaseThatDBFileToUseNames()
        Dim before As New Browser(Site)
        before.Get("ManageConfig.aspx")
        Site.Sql("INSERT INTO Departments (Name) VALUES ('Only In Data')")
        ' The existing session rereads the database so that it now holds the row that was inserted
        ' on disk.
        before.Post("cmdReload")
        ' Only sessions started after this file names Other.mdb should use it; the browser above
        ' keeps Data.mdb.
        File.WriteAllText(Site.Data("DBFileToUse.txt"), "Other.mdb")
        Try
            Dim browser As New Browser(Site)
            browser.Get("ManageConfig.aspx")
            ' Opening a single page in the new session is enough to create Other.mdb.
            Assert.True(File.Exists(Site.Data("Other.mdb")))
            browser.Post("cmdSave", "txtDirectoryTitle", "Other Directory")
            Assert.Equal("Other Directory", Site.Sql("SELECT DirectoryTitle FROM Config", "Other.mdb"))
            ' The save reaches only Other.mdb, and Data.mdb keeps its former title.
            Assert.NotEqual("Other Directory", Site.Sql("SELECT DirectoryTitle FROM Config"))
            ' The row inserted into Data.mdb must not appear in a session that uses Other.mdb.
            Assert.DoesNotContain("Only In Data", browser.Get("ManageDepts.aspx"))
        Finally
            ' Removes the pointer file and the inserted row, then opens one more session once the
            ' file is gone.
            File.Delete(Site.Data("DBFileToUse.txt"))
            Site.Sql("DELETE FROM Departments WHERE Name = 'Only In Data'")
            Call New Browser(Site).Get("About.aspx")
        End Try
    End Sub

    <Fact>
    Public Sub AboutShowsTheProductAndTrialMode()
        Dim page = New Browser(Site).Get("About.aspx")
        Assert.Contains("id=""lblAppName"" style=""font-weight:bold;"">Company Directory<", page)
        Assert.Contains("©Copyright Privitra Systems", page)
        Assert.Contains("id=""lblLicensedTo"" style=""color:DarkRed;"">Trial Mode<", page)
        Assert.Contains("id=""panelActivate""", page)
    End Sub

    <Fact>
    Public Sub ActivationRefusesAWrongKeyAndABlankName()
        Dim browser As New Browser(Site)
        browser.Get("About.aspx")
        ' A wrong key and a blank name both draw the same message, and the page still shows Trial
        ' Mode afterwards.
        Assert.Contains("Invalid Name/Key Combo", browser.Post("cmdSubmit", "txtName", "Jane Smith", "txtKey", "12345"))
        Assert.Contains("Invalid Name/Key Combo", browser.Post("cmdSubmit", "txtName", "", "txtKey", "12345"))
        Assert.Contains(">Trial Mode<", browser.Page)
    End Sub

    <Fact>
    Public Sub HeaderShowsTheLogoAndTheTitleInItsColour()
        Dim browser As New Browser(Site)
        browser.Get("ManageConfig.aspx")
        browser.Post("cmdSave", "txtDirectoryTitle", "Header Test", "ddlColors", "Crimson")
        For Each path In {"About.aspx", "ManageConfig.aspx"}
            ' Fresh browsers show that the saved title and colour reach every session, not just
            ' the one that saved them.
            Dim page = New Browser(Site).Get(path)
            Assert.Contains("src=""images/logo.gif""", page)
            Assert.Contains("style=""color:Crimson;font-weight:bold;font-size:X-Large;"">Header Test<", page)
        Next
    End Sub

    <Fact>
    Public Sub FooterLinksToAboutAndTheCompanyAndAsksForActivation()
        For Each path In {"About.aspx", "ManageConfig.aspx"}
            Dim page = New Browser(Site).Get(path)
            Assert.Contains("href=""About.aspx"">Company Directory<", page)
            Assert.Contains("href=""http://www.privitrasystems.example"">©Copyright Privitra Systems<", page)
            Assert.Contains("id=""UcFooter1_lblRegisteredTo"">Trial Mode<", page)
            Assert.Contains("(Click to activate)", page)
        Next
    End Sub

    <Fact>
    Public Sub ManageConfigSavesKeepsOneDirectoryShownAndReloads()
        Dim browser As New Browser(Site)
        browser.Get("ManageConfig.aspx")
        ' A value of Nothing unchecks cbShowLinks, which Config stores as 0; joining the columns
        ' with || lets one string comparison check all three.
        browser.Post("cmdSave", "txtDirectoryTitle", "Saved Title", "ddlColors", "SeaGreen", "cbShowLinks", Nothing)
        Assert.Equal("Saved Title|SeaGreen|0", Site.Sql("SELECT DirectoryTitle || '|' || DirectoryTitleColor || '|' || ShowLinks FROM Config"))
        ' Links is already off, so unchecking People, Depts and Vendors would leave no directory
        ' shown; the whole save is refused.
        Dim page = browser.Post("cmdSave", "txtDirectoryTitle", "Not Saved", "cbShowPeople", Nothing, "cbShowDepts", Nothing, "cbShowVendors", Nothing)
        Assert.Contains("Changes not saved.  You must show at least one directory.", page)
        ' The refused save wrote nothing, so both the title and ShowPeople keep their earlier
        ' values.
        Assert.Equal("Saved Title|1", Site.Sql("SELECT DirectoryTitle || '|' || ShowPeople FROM Config"))
        Site.Sql("UPDATE Config SET DirectoryTitle = 'Edited On Disk'")
        ' Reload rereads Config, so the text box shows the value that was changed on disk behind
        ' the page.
        Assert.Contains("value=""Edited On Disk""", browser.Post("cmdReload"))
    End Sub

    <Fact>
    Public Sub ManageConfigSavesFromManySessionsAtOnce()
        Dim sessions = Enumerable.Range(0, 8).Select(Function(i) New Browser(Site)).ToList()
        sessions.ForEach(Sub(session) session.Get("ManageConfig.aspx"))
        ' 8 sessions × 3 saves gives 24 saves racing each other; the single save afterwards passes
        ' only if the site can still save once they are done.
        Parallel.ForEach(sessions, Sub(session)
                                       For i = 1 To 3
                                           session.Post("cmdSave", "txtDirectoryTitle", "Busy")
                                       Next
                                   End Sub)
        sessions(0).Post("cmdSave", "txtDirectoryTitle", "Saved After")
        Assert.Equal("Saved After", Site.Sql("SELECT DirectoryTitle FROM Config"))
    End Sub

    <Fact>
    Public Sub ALicenceKeyFileThatFailsItsChecksIsDeleted()
        ' The written key line fails its checks, so one About request must delete the file and
        ' leave the site in Trial Mode.
        File.WriteAllText(Site.Data("LicenseKey.txt"), """Jane Smith"",12345,1,2,3" & vbCrLf)
        Dim page = New Browser(Site).Get("About.aspx")
        Assert.False(File.Exists(Site.Data("LicenseKey.txt")))
        Assert.Contains(">Trial Mode<", page)
    End Sub
End Class

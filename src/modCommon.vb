Imports System.Data.OleDb
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.IO


Public Module modCommon
    Public Const AppTitle = "Company Directory"
    Public Const AppVersion = "2.0.1"
    Public Const AppCompany = "Privitra Systems"
    Public Const AppCompanyURL = "http://www.privitrasystems.com"

    Public ServerDataPath As String
    Public ServerImagePath As String
    Public DatabaseFile As String
    Public ConnString As String
    Public DBFileNameStoredInThisFile = "DBFileToUse.txt"
    Public DatabaseStructureFile As String = "Structure1.mdb"
    ''' <summary>
    ''' The single connection and data set are shared by every session; Global lets only one request
    ''' at a time through its semaphore so they are not used concurrently.
    ''' </summary>
    Public conDirectory As New OleDbConnection
    Public dsDirectory1 As New dsDirectory
    Public daConfig As OleDbDataAdapter
    Public daPeople As OleDbDataAdapter
    Public daDepts As OleDbDataAdapter
    Public daVendors As OleDbDataAdapter
    Public daVendorTypes As OleDbDataAdapter
    Public daLinks As OleDbDataAdapter
    Public cbConfig As OleDbCommandBuilder
    Public cbPeople As OleDbCommandBuilder
    Public cbDepts As OleDbCommandBuilder
    Public cbVendors As OleDbCommandBuilder
    Public cbVendorTypes As OleDbCommandBuilder
    Public cbLinks As OleDbCommandBuilder


    ''' <summary>
    ''' Returns the full path of the database named in the first field of DBFileToUse.txt, or of
    ''' Data.mdb when that file is missing or unreadable; for example, a file holding Branch.mdb
    ''' gives ServerDataPath followed by Branch.mdb.
    ''' </summary>
    Public Function GetDBFileToUse() As String
        Dim sTempDBFileName As String = ""
        Dim sTempDBFileNameExt As String = ""
        Dim sStructureDB1 As String

        sTempDBFileNameExt = ServerDataPath & DBFileNameStoredInThisFile
        sStructureDB1 = ServerDataPath & DatabaseStructureFile

        Try
            If File.Exists(sTempDBFileNameExt) Then
                FileOpen(1, sTempDBFileNameExt, OpenMode.Input)
                Input(1, sTempDBFileName)
                FileClose(1)
            Else
                sTempDBFileName = "Data.mdb"
            End If
        Catch ex As Exception
            'some kind of error opening the file (something is wrong)
            FileClose(1)
            '>> USE DEFAULT DATABASE
            sTempDBFileName = "Data.mdb"
        End Try

        Dim sNewDBFilePath As String
        sNewDBFilePath = ServerDataPath & sTempDBFileName

        Try
            ' A missing database is made by copying the Structure1.mdb template; if the copy
            ' fails, the empty string returned tells GetData to keep whatever data is already
            ' loaded.
            If File.Exists(sNewDBFilePath) = False Then
                'it doesn't exist so lets copy it from the template
                File.Copy(sStructureDB1, sNewDBFilePath)
            End If
        Catch ex As Exception
            'can't open the file or can't write it
            Return ""
        End Try

        Return sNewDBFilePath
    End Function 'GetDBFileToUse

    ''' <summary>
    ''' Points the shared connection at the chosen database and builds one adapter per table;
    ''' Session_Start calls it when no database is loaded yet, the chosen file has changed or Config
    ''' has no rows.
    ''' </summary>
    Public Sub GetData()
        DatabaseFile = GetDBFileToUse()
        If DatabaseFile = "" Then Exit Sub
        ConnString = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & DatabaseFile
        conDirectory.ConnectionString = ConnString
        daConfig = New OleDbDataAdapter("SELECT * from Config", conDirectory)
        daPeople = New OleDbDataAdapter("SELECT * from People", conDirectory)
        daDepts = New OleDbDataAdapter("SELECT * from Departments", conDirectory)
        daVendors = New OleDbDataAdapter("SELECT * from Vendors", conDirectory)
        daVendorTypes = New OleDbDataAdapter("SELECT * from VendorTypes", conDirectory)
        daLinks = New OleDbDataAdapter("SELECT * from Links", conDirectory)

        ' Each command builder derives the insert, update and delete commands that SaveData needs
        ' from its adapter's SELECT, and needs the table to have a primary key for updates and
        ' deletes.
        cbConfig = New OleDbCommandBuilder(daConfig)
        cbPeople = New OleDbCommandBuilder(daPeople)
        cbDepts = New OleDbCommandBuilder(daDepts)
        cbVendors = New OleDbCommandBuilder(daVendors)
        cbVendorTypes = New OleDbCommandBuilder(daVendorTypes)
        cbLinks = New OleDbCommandBuilder(daLinks)

        'the rows of the file read before go, so that only this file's rows are shown and saved
        dsDirectory1.Clear()
        ' Fill opens and closes the connection itself when it is closed, so no explicit Open is
        ' needed.
        daConfig.Fill(dsDirectory1, "Config")
        daPeople.Fill(dsDirectory1, "People")
        daDepts.Fill(dsDirectory1, "Departments")
        daVendors.Fill(dsDirectory1, "Vendors")
        daVendorTypes.Fill(dsDirectory1, "VendorTypes")
        daLinks.Fill(dsDirectory1, "Links")

    End Sub


    ''' <summary>
    ''' Writes back each table's added, changed and deleted rows through the adapters made by
    ''' GetData, so it fails on a null adapter if GetData has never loaded a database.
    ''' </summary>
    Public Sub SaveData(ByVal CallingPage As Page)
        daConfig.Update(dsDirectory1, "Config")
        daPeople.Update(dsDirectory1, "People")
        daDepts.Update(dsDirectory1, "Departments")
        daVendors.Update(dsDirectory1, "Vendors")
        daVendorTypes.Update(dsDirectory1, "VendorTypes")
        daLinks.Update(dsDirectory1, "Links")

    End Sub


End Module

' Stand-in for System.Data.OleDb, which Mono does not implement (and Jet does not exist on Linux):
' the members that modCommon calls, in the global namespace, handing on to Mono.Data.Sqlite.
' The .mdb files are SQLite databases; the connection string's Data Source names the file.
Imports Mono.Data.Sqlite

Public Class OleDbConnection
    Friend ReadOnly Connection As New SqliteConnection

    Public Property ConnectionString As String
        Get
            Return Connection.ConnectionString
        End Get
        Set(ByVal value As String)
            Connection.ConnectionString = value
        End Set
    End Property
End Class

Public Class OleDbDataAdapter
    Friend ReadOnly Adapter As SqliteDataAdapter

    Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
        Adapter = New SqliteDataAdapter(selectCommandText, selectConnection.Connection)
    End Sub

    Public Function Fill(ByVal dataSet As System.Data.DataSet, ByVal srcTable As String) As Integer
        Return Adapter.Fill(dataSet, srcTable)
    End Function

    Public Function Update(ByVal dataSet As System.Data.DataSet, ByVal srcTable As String) As Integer
        Return Adapter.Update(dataSet, srcTable)
    End Function
End Class

Public Class OleDbCommandBuilder
    Private ReadOnly Builder As SqliteCommandBuilder

    Public Sub New(ByVal adapter As OleDbDataAdapter)
        Builder = New SqliteCommandBuilder(adapter.Adapter)
    End Sub
End Class

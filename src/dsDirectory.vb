''' <summary>
''' The directory's data: the six tables that GetData fills, each keyed on ID, so that rows are
''' found by their key and the command builders can write changes back.
''' </summary>
Public Class dsDirectory
    Inherits DataSet

    Public Sub New()
        For Each TableName As String In New String() {"Config", "People", "Departments", "Vendors", "VendorTypes", "Links"}
            Dim ID As DataColumn = Tables.Add(TableName).Columns.Add("ID", GetType(Long))
            ID.AutoIncrement = True
            Tables(TableName).PrimaryKey = New DataColumn() {ID}
        Next
    End Sub
End Class

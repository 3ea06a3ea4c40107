Imports System.Web.UI.WebControls

''' <summary>
''' Lists the rows of one table of the directory, given by TableName, and lets the administrator
''' add, edit and delete them; each change is written to the database through SaveData.
''' </summary>
Partial Public Class ucManageTable
    Inherits System.Web.UI.UserControl

    ''' <summary>
    ''' Names the table of dsDirectory1 that this control lists and edits; Table looks it up on
    ''' every access, so TableName must be set before Load.
    ''' </summary>
    Public Property TableName As String

    Private ReadOnly Property Table() As DataTable
        Get
            Return dsDirectory1.Tables(TableName)
        End Get
    End Property

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Binding only on the first request leaves the grid to come back from view state on
        ' postbacks; every handler below rebinds after its own change.
        If Not Page.IsPostBack Then BindTable()
    End Sub

    Private Sub BindTable()
        gvTable.DataSource = Table
        gvTable.DataBind()
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        ' With a limit of 10, the eleventh add finds Rows.Count = 10 ≥ 10 and is refused before
        ' any row is made.
        If Not Licensed And Table.Rows.Count >= UnLicensedLimit Then
            lblMessage.Text = "Trial Mode holds at most " & UnLicensedLimit & " entries in each list.  Activate to add more."
            lblMessage.Visible = True
            Exit Sub
        End If

        'add a blank row and open it for editing
        Table.Rows.Add(Table.NewRow())
        ' The blank row is saved at once, and EditIndex takes the table's last position, so the
        ' grid must list rows in table order for the new row to open.
        SaveData(Page)
        gvTable.EditIndex = Table.Rows.Count - 1
        BindTable()
    End Sub

    Private Sub gvTable_RowEditing(ByVal sender As Object, ByVal e As GridViewEditEventArgs) Handles gvTable.RowEditing
        gvTable.EditIndex = e.NewEditIndex
        BindTable()
    End Sub

    Private Sub gvTable_RowCancelingEdit(ByVal sender As Object, ByVal e As GridViewCancelEditEventArgs) Handles gvTable.RowCancelingEdit
        gvTable.EditIndex = -1
        BindTable()
    End Sub

    Private Sub gvTable_RowUpdating(ByVal sender As Object, ByVal e As GridViewUpdateEventArgs) Handles gvTable.RowUpdating
        ' DataKeys gives the ID of the edited grid row, and Find looks it up through the ID
        ' primary key; only the columns present in NewValues are overwritten.
        Dim DR As DataRow = Table.Rows.Find(gvTable.DataKeys(e.RowIndex).Value)
        For Each entry As DictionaryEntry In e.NewValues
            DR(entry.Key) = entry.Value
        Next

        SaveData(Page)
        gvTable.EditIndex = -1
        BindTable()
    End Sub

    Private Sub gvTable_RowDeleting(ByVal sender As Object, ByVal e As GridViewDeleteEventArgs) Handles gvTable.RowDeleting
        ' Delete only marks the row, and SaveData writes that deletion; the rebind then leaves the
        ' row out of the grid.
        Table.Rows.Find(gvTable.DataKeys(e.RowIndex).Value).Delete()
        SaveData(Page)
        BindTable()
    End Sub

End Class

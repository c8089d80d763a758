Imports System.Data.OleDb

Namespace Global.MicoLibrary

    ''' <summary>
    ''' Edits the tbsystyp rows of the kind SQLF: add (新增 gives a row to type into, as Mono's
    ''' DataGridView cannot take typing into its user-added row), change and delete; COL1..COL3
    ''' caption its columns.
    ''' </summary>
    Public Class ufrmType
        Inherits ufrmCommon

        ''' <summary>
        ''' The tbsystyp KIND that is listed, given to every new row and shown as the window title.
        ''' </summary>
        Public SQLF As String = ""
        ''' <summary>
        ''' COL1..COL3 head VAL, MEMO and SHOW, read at Load, so they are set before the form is
        ''' shown.
        ''' </summary>
        Public COL1 As String = ""
        Public COL2 As String = ""
        Public COL3 As String = ""

        Friend WithEvents dgvView As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False}
        Friend WithEvents btnAdd As New Button With {.Text = "新增", .Dock = DockStyle.Bottom}
        Friend WithEvents btnSave As New Button With {.Text = "保存", .Dock = DockStyle.Bottom}
        Friend WithEvents btnDelete As New Button With {.Text = "删除", .Dock = DockStyle.Bottom}
        Private ReadOnly adtMain As New OleDbDataAdapter
        Private ReadOnly dtMain As New DataTable("tbsystyp")

        Public Sub New()
            ClientSize = New Size(500, 350)
            Controls.Add(dgvView)
            Controls.Add(btnAdd)
            Controls.Add(btnDelete)
            Controls.Add(btnSave)
            AddHandler dgvView.DataError, AddressOf grdDataError
        End Sub

        Private Sub ufrmType_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            Text = SQLF
            ' OLE DB placeholders are positional, so the parameters below follow each command's
            ' question marks: the update takes VAL, MEMO, SHOW, then BH; the insert leaves BH out.
            adtMain.SelectCommand = New OleDbCommand("select BH,KIND,VAL,MEMO,SHOW from tbsystyp where KIND=? order by BH", pubConn)
            adtMain.SelectCommand.Parameters.Add(New OleDbParameter With {.Value = SQLF})
            adtMain.InsertCommand = New OleDbCommand("insert into tbsystyp (KIND,VAL,MEMO,SHOW) values (?,?,?,?)", pubConn)
            adtMain.UpdateCommand = New OleDbCommand("update tbsystyp set VAL=?,MEMO=?,SHOW=? where BH=?", pubConn)
            adtMain.DeleteCommand = New OleDbCommand("delete from tbsystyp where BH=?", pubConn)
            For Each col In {"KIND", "VAL", "MEMO", "SHOW"}
                If col <> "KIND" Then adtMain.UpdateCommand.Parameters.Add(New OleDbParameter(col, OleDbType.VarChar, 100, col))
                adtMain.InsertCommand.Parameters.Add(New OleDbParameter(col, OleDbType.VarChar, 100, col))
            Next
            adtMain.UpdateCommand.Parameters.Add(New OleDbParameter("BH", OleDbType.BigInt, 8, "BH"))
            adtMain.DeleteCommand.Parameters.Add(New OleDbParameter("BH", OleDbType.BigInt, 8, "BH"))
            adtMain.Fill(dtMain)
            ' Fill creates the columns, so KIND's default can only be set after it; rows made by
            ' NewRow then carry SQLF in the hidden KIND column.
            dtMain.Columns("KIND").DefaultValue = SQLF
            dgvView.DataSource = dtMain
            dgvView.Columns("BH").Visible = False
            dgvView.Columns("KIND").Visible = False
            dgvView.Columns("VAL").HeaderText = COL1
            dgvView.Columns("MEMO").HeaderText = COL2
            dgvView.Columns("SHOW").HeaderText = COL3
        End Sub

        Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdd.Click
            dtMain.Rows.Add(dtMain.NewRow())
            ' Editing starts, text selected, in the VAL cell of the grid's last row, where the new
            ' row shows while the grid keeps the table's order.
            dgvView.CurrentCell = dgvView.Rows(dgvView.Rows.Count - 1).Cells("VAL")
            dgvView.BeginEdit(True)
        End Sub

        Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
            ' A loaded row is marked for the delete command on save; a row added since the last
            ' save is simply dropped.
            If dgvView.CurrentRow IsNot Nothing Then CType(dgvView.CurrentRow.DataBoundItem, DataRowView).Delete()
        End Sub

        Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
            dgvView.EndEdit()
            ' EndEdit commits the typed cell and EndCurrentEdit the row's pending edit to the
            ' table; without both, Update would miss the last change.
            BindingContext(dtMain).EndCurrentEdit()
            ' A new row left without a value is no entry.
            For Each dr In dtMain.Select("VAL is null or VAL=''", "", DataViewRowState.Added)
                dr.Delete()
            Next
            adtMain.Update(dtMain)
            ' Reading the table again gives rows just inserted their BH from the database, which a
            ' later change or delete of them matches on.
            dtMain.Clear()
            adtMain.Fill(dtMain)
        End Sub
    End Class

End Namespace

Imports System.Data.OleDb
Imports MicoLibrary.sysUtils

''' <summary>预算参数: shows and saves the tbcwparam values, the budget year ysnownian and month ysnowyue among them.</summary>
Public Class ufrmCwParam
    Inherits Form

    Friend WithEvents dgvMain As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False}
    Friend WithEvents btnSave As New Button With {.Text = "保存", .Dock = DockStyle.Bottom}
    Private ReadOnly adtMain As New OleDbDataAdapter
    Private ReadOnly dtMain As New DataTable("tbcwparam")

    Public Sub New()
        Text = readValue("预算参数", ShowTyp)
        ClientSize = New Size(520, 300)
        StartPosition = FormStartPosition.CenterScreen
        Controls.Add(dgvMain)
        Controls.Add(btnSave)
        adtMain.SelectCommand = New OleDbCommand("select NAMSTR,VALSTR,VALNUM,MEMO from tbcwparam order by NAMSTR", pubConn)
        ' The question marks are positional, so the parameters follow them: VALSTR, VALNUM, then
        ' NAMSTR as the key; NAMSTR and MEMO are read-only in the grid, so the key sent is the one
        ' read.
        adtMain.UpdateCommand = New OleDbCommand("update tbcwparam set VALSTR=?,VALNUM=? where NAMSTR=?", pubConn)
        adtMain.UpdateCommand.Parameters.AddRange(New OleDbParameter() {New OleDbParameter("VALSTR", OleDbType.VarChar, 50, "VALSTR"), New OleDbParameter("VALNUM", OleDbType.Integer, 4, "VALNUM"), New OleDbParameter("NAMSTR", OleDbType.VarChar, 30, "NAMSTR")})
        ' Fill runs in the constructor, so the values shown are those in tbcwparam when the form
        ' is created.
        adtMain.Fill(dtMain)
        dgvMain.DataSource = dtMain
        dgvMain.Columns("NAMSTR").ReadOnly = True
        dgvMain.Columns("MEMO").ReadOnly = True
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        dgvMain.EndEdit()
        BindingContext(dtMain).EndCurrentEdit()
        ' With no insert or delete command and a grid that neither adds nor deletes rows, Update
        ' only writes rows changed in place; if it throws, the success message is not shown.
        adtMain.Update(dtMain)
        MsgBox(readValue("保存成功！", ShowTyp))
    End Sub
End Class

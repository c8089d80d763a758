Imports System.Data.OleDb

Namespace Global.MicoLibrary

    ''' <summary>
    ''' Lists the rows of thisSql(fields, where, order) = table; typed text narrows the list; OK hands
    ''' the chosen rows back in pubTempHash2, keyed 1..n, as DataGridViewRows.
    ''' </summary>
    Public Class ufrmShowtip
        Inherits ufrmCommon

        ''' <summary>Several rows are chosen with check boxes.</summary>
        Public thisCheck As Boolean
        ''' <summary>OK hands the chosen rows back.</summary>
        Public thisImport As Boolean = True
        ''' <summary>True hands back the chosen rows, False the others.</summary>
        Public thisCondition As Boolean = True
        ''' <summary>The text that narrows the list at the start.</summary>
        Public thisFilter As String = ""

        Friend WithEvents txtFilter As New TextBox With {.Dock = DockStyle.Top}
        Friend WithEvents dgvView As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect}
        Friend WithEvents btnOK As New Button With {.Text = "确定", .Dock = DockStyle.Bottom}
        Private ReadOnly dtView As New DataTable("SHOWTIP")
        Private Const CheckColumn = "选择"

        Public Sub New()
            Text = readValue("选择", ShowTyp)
            ClientSize = New Size(700, 450)
            Controls.Add(dgvView)
            Controls.Add(txtFilter)
            Controls.Add(btnOK)
            AddHandler dgvView.DataError, AddressOf grdDataError
        End Sub

        ''' <summary>The query: select fields from the table assigned, where and order as given.</summary>
        Public WriteOnly Property thisSql(ByVal fields As String, ByVal where As String, ByVal order As String) As String
            Set(ByVal table As String)
                Dim adt As New OleDbDataAdapter With {.SelectCommand = New OleDbCommand("select " & fields & " from " & table & IIf(where.Trim = "", "", " where " & where) & " " & order, pubConn)}
                dtView.Clear()
                adt.Fill(dtView)
            End Set
        End Property

        Private Sub ufrmShowtip_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If thisCheck Then dtView.Columns.Add(CheckColumn, GetType(Boolean)).SetOrdinal(0)
            dgvView.DataSource = dtView
            For Each col As DataGridViewColumn In dgvView.Columns
                col.ReadOnly = col.Name <> CheckColumn
            Next
            txtFilter.Text = thisFilter
        End Sub

        Private Sub txtFilter_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtFilter.TextChanged
            Dim text = txtFilter.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")
            Dim conditions = From col As DataColumn In dtView.Columns Where col.ColumnName <> CheckColumn
                             Select "Convert([" & col.ColumnName & "], 'System.String') like '%" & text & "%'"
            dtView.DefaultView.RowFilter = IIf(text = "", "", String.Join(" or ", conditions))
        End Sub

        Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click, dgvView.DoubleClick
            dgvView.EndEdit()
            If thisImport Then
                pubTempHash2.Clear()
                For Each row As DataGridViewRow In dgvView.Rows
                    Dim chosen = If(thisCheck, readValue(row.Cells(CheckColumn).Value) = "True", row.Selected)
                    If chosen = thisCondition Then pubTempHash2(pubTempHash2.Count + 1) = row
                Next
            End If
            DialogResult = DialogResult.OK
        End Sub
    End Class

End Namespace

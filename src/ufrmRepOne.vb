Imports System.Data.OleDb
Imports MicoLibrary.sysUtils

''' <summary>A report of rows as they come (报销明细表): the query in pubStrTmp2, which gets back the value kept in pubStrTmp1.</summary>
Public Class ufrmRepOne
    Inherits Form

    Protected Friend WithEvents dgvView As New RowMergeView With {.Name = "dgvView", .Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False}

    Public Sub New()
        Text = readValue("报销明细表", ShowTyp)
        Size = New Size(900, 600)
        Controls.Add(dgvView)
        AddHandler dgvView.RowPostPaint, AddressOf RowPostPaint
        AddHandler dgvView.DataError, AddressOf grdDataError
    End Sub

    Private Sub ufrmRepOne_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        Dim dt As New DataTable("TBREPLIST")
        Call New OleDbDataAdapter With {.SelectCommand = New OleDbCommand(pubStrTmp2, pubConn)}.Fill(dt)
        dgvView.DataSource = dt
        pubStrTmp2 = pubStrTmp1
    End Sub

    ''' <summary>A grid that, with isMergeModel on, paints the cells of the columns in MergeColumnNames that repeat the row above as one cell.</summary>
    Public Class RowMergeView
        Inherits DataGridView

        Public Property isMergeModel As Boolean
        Public Property MergeColumnNames As New List(Of String)

        ' The cell's value equals that of the same column in the row at the offset.
        Private Function SameAs(ByVal e As DataGridViewCellPaintingEventArgs, ByVal offset As Integer) As Boolean
            Dim other = e.RowIndex + offset
            Return other >= 0 AndAlso other < Rows.Count AndAlso readValue(Rows(other).Cells(e.ColumnIndex).Value) = readValue(e.Value)
        End Function

        Protected Overrides Sub OnCellPainting(ByVal e As DataGridViewCellPaintingEventArgs)
            If isMergeModel AndAlso e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 AndAlso MergeColumnNames.Contains(Columns(e.ColumnIndex).Name) Then
                Dim bounds = e.CellBounds
                Using back As New SolidBrush(e.CellStyle.BackColor), line As New Pen(GridColor)
                    e.Graphics.FillRectangle(back, bounds)
                    e.Graphics.DrawLine(line, bounds.Right - 1, bounds.Top, bounds.Right - 1, bounds.Bottom - 1)
                    If Not SameAs(e, 1) Then e.Graphics.DrawLine(line, bounds.Left, bounds.Bottom - 1, bounds.Right - 1, bounds.Bottom - 1)
                    If Not SameAs(e, -1) Then TextRenderer.DrawText(e.Graphics, readValue(e.FormattedValue), e.CellStyle.Font, bounds, e.CellStyle.ForeColor, TextFormatFlags.Left Or TextFormatFlags.VerticalCenter)
                End Using
                e.Handled = True
                Return
            End If
            MyBase.OnCellPainting(e)
        End Sub
    End Class
End Class

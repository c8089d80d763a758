' Runs the query text left in the shared pubStrTmp2 on the shared connection, shows the rows of
' table TBZCLIST in a grid that merges column col1, then resets pubStrTmp2 from pubStrTmp1.
Imports System.Data.OleDb
Imports MicoLibrary.sysUtils
Public Class ufrmYsgroup

    Private Sub ufrmYsgroup_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        dgvView.isMergeModel = True
        dgvView.MergeColumnNames.Add("col1")
        Me.adtMain.SelectCommand.Connection = pubConn
        ' pubStrTmp2 must hold the query before the form is shown, because it is overwritten once
        ' the fill finishes.
        Me.adtMain.SelectCommand.CommandText = pubStrTmp2
        adtMain.Fill(DsMain, "TBZCLIST")
        dgvView.DataSource = DsMain
        dgvView.DataMember = "TBZCLIST"
        pubStrTmp2 = pubStrTmp1
        Me.dgvView.AlternatingRowsDefaultCellStyle.BackColor = Color.AliceBlue
        AddHandler dgvView.RowPostPaint, AddressOf RowPostPaint
        AddHandler dgvView.DataError, AddressOf grdDataError
        Me.Text = readValue("分类汇总", ShowTyp)
    End Sub

    Private Sub btnCount_Click(sender As System.Object, e As System.EventArgs) Handles btnCount.Click
        closeAll(Me)
        Me.Close()
    End Sub

End Class

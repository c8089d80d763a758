' Loads the query held in pubStrTmp2 into table TBZCLIST when the form is shown, binds it to a
' grid that merges cells in col1, and closes on the count button.
Imports MicoLibrary
Public Class ufrmYsgroup_Y
    Private Sub ufrmYsgroup_Y_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        With dgvView
            .isMergeModel = True
            .MergeColumnNames.Add("col1")
        End With
        adtMain.SelectCommand.Connection = pubConn
        adtMain.SelectCommand.CommandText = pubStrTmp2
        adtMain.Fill(DsMain, "TBZCLIST")
        dgvView.DataSource = DsMain
        dgvView.DataMember = "TBZCLIST"
        ' Runs only after Fill has used pubStrTmp2, so the query text is read before it is
        ' overwritten.
        pubStrTmp2 = pubStrTmp1

        dgvView.AlternatingRowsDefaultCellStyle.BackColor = Color.AliceBlue
        AddHandler dgvView.RowPostPaint, AddressOf RowPostPaint
        AddHandler dgvView.DataError, AddressOf grdDataError
        Me.Text = readValue("分类汇总", ShowTyp)
    End Sub

    Private Sub btnCount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCount.Click
        closeAll(Me)
        Close()
    End Sub
End Class

' Sets up and saves a form that works either as an expense reimbursement voucher (when the
' configured BH is "250021") or as a budget adjustment, with the choice made by comparing
' myhashTab("BH") against that value throughout. The Shown handler relabels the screen for that
' mode. oInitData wires the shared edtForm object to this form's controls and builds its master
' and detail WHERE clauses from the search inputs, then hands over to the base class. oSavData
' writes the master row first and then lets the base class save the detail rows. The other
' handlers fill fields from lookup dialogs and keep the debit and credit totals and the amount in
' words in step with the D1 detail table.
Imports MicoLibrary
Imports MicoLibrary.sysUtils
Imports System.Data.SqlClient
Imports System.Globalization
Imports Microsoft.Reporting

Partial Public Class BudgetExpenseForm
    Inherits ufrmMore

    Private Sub BudgetExpenseForm_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' Calls the base class version directly, not the override below, so the search filters are
        ' not built on first show.
        Call MyBase.oInitData()

        ' Each settlement method in SettlementMethodCombo is copied into the JSFS drop-down column
        ' of both grids, so both grids offer the same choices.
        For j As Integer = 0 To SettlementMethodCombo.Items.Count - 1
            CType(dgvMain.Columns("JSFS"), DataGridViewComboBoxColumn).Items.Add(SettlementMethodCombo.Items(j).ToString)
            CType(rmvDetail.Columns("JSFS"), DataGridViewComboBoxColumn).Items.Add(SettlementMethodCombo.Items(j).ToString)
        Next
        InsertPanel.Visible = False
        lbBXRQ.Text = IIf(myhashTab("BH") = "250021", "报销日期", "调整日期")
        lbTitle.Text = IIf(myhashTab("BH") = "250021", "费用报销单", "预算调整")
        lbBXR.Text = IIf(myhashTab("BH") = "250021", "报 销 人*", "经 办 人*")
        VoucherAmountLabel.Text = IIf(myhashTab("BH") = "250021", "报销金额", "调整差额")
        lbJE.Text = IIf(myhashTab("BH") = "250021", "报销金额", "调整金额")

        ' In "250021" mode the debit total (lbJFE, txtJFE) is hidden and the credit total (lbDFE,
        ' txtXX) is shown; in the other mode it is the reverse.
        lbJFE.Visible = (IIf(myhashTab("BH") = "250021", "T", "F") = "F")
        txtJFE.Visible = (IIf(myhashTab("BH") = "250021", "T", "F") = "F")
        lbDFE.Visible = (IIf(myhashTab("BH") = "250021", "T", "F") = "T")
        txtXX.Visible = (IIf(myhashTab("BH") = "250021", "T", "F") = "T")
        rmvDetail.MergeColumnNames.Clear()
        ' Only the reimbursement mode merges repeated voucher number, date, account and customer
        ' cells in the detail view; the adjustment mode leaves the merge list empty.
        If myhashTab("BH") = "250021" Then
            rmvDetail.MergeColumnNames.Add("PZBH")
            rmvDetail.MergeColumnNames.Add("PZRQ")
            rmvDetail.MergeColumnNames.Add("KMQC")
            rmvDetail.MergeColumnNames.Add("KHJC")
        End If

        lbJFE.Text = readValue("金额合计", ShowTyp)
        Me.pnlDet.SendToBack()
        Me.chkYue.BringToFront()
        Me.pnlToolBar.SendToBack()

    End Sub

    ''' <summary>
    ''' Links the approval stages to their controls (stage 1 to the SH boxes, stage 2 to FH, stage 3
    ''' to GZ) and sets which print report is used. It then builds the master and detail filters and
    ''' calls the base class, which reads these settings.
    ''' </summary>
    Friend Overrides Function oInitData() As Boolean
        Dim strFilter As String = ""
        Me.edtForm.FormKind = 3
        Me.edtForm.HJ1_Stat = Me.txtSHZT
        Me.edtForm.HJ1_User = Me.txtSHNAM
        Me.edtForm.HJ1_Date = Me.txtSHDAT
        Me.edtForm.HJ1_GH = txtSHGH
        Me.edtForm.HJ2_Stat = Me.txtFHZT
        Me.edtForm.HJ2_User = Me.txtFHNAM
        Me.edtForm.HJ2_Date = Me.txtFHDAT
        Me.edtForm.HJ2_GH = txtFHGH
        Me.edtForm.HJ3_Stat = Me.txtGZZT
        Me.edtForm.HJ3_User = Me.txtGZNAM
        Me.edtForm.HJ3_Date = Me.txtGZDAT
        Me.edtForm.HJ3_GH = txtGZGH
        Me.edtForm.MultiChkBox = False
        Me.edtForm.StrbhControl = txtBH
        Me.edtForm.EditContain1 = Me.TabPage2
        Me.edtForm.EditContain2 = Me.pnlDettop
        Me.edtForm.EditContain3 = Me.pnlDetbottom
        Me.edtForm.PrintRepName = IIf(myhashTab("BH") = "250021", "repYsbxd", "repYstzd")
        Me.edtForm.MainAdpt = adtMain
        Me.edtForm.Mainds = DsMain
        Me.edtForm.Mainsel = "*"
        ' Both clauses start as "(1=1)", so every later filter can be appended as " and (...)"
        ' whether or not any filter came before it.
        Me.edtForm.Buildwhe = "(1=1)"
        Me.edtForm.BuildwheDet = "(1=1)"

        '--------------主单据------------------------                
        If TextBox1.Text.Trim <> "" Then
            ' Up to five configured columns ZD1 to ZD5 are each matched with LIKE against the
            ' keyword, and blank column names are skipped. Each match is prefixed with " or ". For
            ' example, ZD1=A and ZD2=B with keyword x give " or (A like ...) or (B like ...)".
            strFilter &= returnStr(myhashTab("ZD1").ToString.Trim <> "", " or (" & myhashTab("ZD1").ToString.Trim & " like N" & sysUtils.AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            strFilter &= returnStr(myhashTab("ZD2").ToString.Trim <> "", " or (" & myhashTab("ZD2").ToString.Trim & " like N" & sysUtils.AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            strFilter &= returnStr(myhashTab("ZD3").ToString.Trim <> "", " or (" & myhashTab("ZD3").ToString.Trim & " like N" & sysUtils.AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            strFilter &= returnStr(myhashTab("ZD4").ToString.Trim <> "", " or (" & myhashTab("ZD4").ToString.Trim & " like N" & sysUtils.AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            strFilter &= returnStr(myhashTab("ZD5").ToString.Trim <> "", " or (" & myhashTab("ZD5").ToString.Trim & " like N" & sysUtils.AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            ' Removing the first three characters drops the leading " or", so the alternatives
            ' join into a single OR group.
            If strFilter.Trim <> "" Then strFilter = strFilter.Substring(3, strFilter.Length - 3)
        End If
        '--------------主单据------------------------
        Me.edtForm.Buildwhe &= returnStr(strFilter.Trim = "", "", " and (" & strFilter & ")")

        strFilter = ""
        ' The date range applies only when the box is ticked and a master date column is
        ' configured.
        If chkDat.Checked And myhashTab("MASTDAT").ToString <> "" Then
            strFilter = "(" & myhashTab("MASTDAT").ToString.Trim & " between " & AddYh(dat1.Text, 3) & " and "
            strFilter &= AddYh(dat2.Text, 3) & ")"
        End If
        Me.edtForm.Buildwhe &= returnStr(strFilter.Trim = "", "", " and (" & strFilter & ")")

        strFilter = ""
        If txt1KMMC1.Text <> "" Then
            Dim kmId As Long = 0
            ' If the ID text does not parse, kmId stays 0 and the filter becomes KMID=0.
            Long.TryParse(txt1KMID1.Text.Trim, kmId)
            strFilter = "(KMID=" & kmId.ToString(CultureInfo.InvariantCulture) & ")"
        End If
        Me.edtForm.BuildwheDet &= returnStr(strFilter = "", "", " and (" & strFilter & ")")

        strFilter = ""
        If txt1KHMC1.Text <> "" Then
            Dim khId As Long = 0
            Long.TryParse(txt1KHID1.Text.Trim, khId)
            ' The customer filter also requires the detail column E4 to equal the Tag stored on
            ' txt1KHBH1, with null treated as an empty string.
            strFilter = "(KHID=" & khId.ToString(CultureInfo.InvariantCulture) & ") and isnull(E4,'')=" & AddYh(readValue(txt1KHBH1.Tag, ""), 3)
        End If
        Me.edtForm.BuildwheDet &= returnStr(strFilter = "", "", " and (" & strFilter & ")")

        strFilter = ""
        Dim fheValue As Decimal
        ' The combo text is used as the comparison operator, and Items.Contains limits it to the
        ' listed entries. With ">" and 100, the filter is "(DFE>100)" in reimbursement mode and
        ' "(JFE>100)" otherwise.
        If cmbFH.Text <> "" And cmbFH.Items.Contains(cmbFH.Text) And txtFHE.Text <> "" And IsNumeric(txtFHE.Text.Trim) AndAlso Decimal.TryParse(txtFHE.Text.Trim, fheValue) Then
            strFilter = "(" & IIf(myhashTab("BH") = "250021", "DFE", "JFE") & cmbFH.Text & fheValue.ToString(CultureInfo.InvariantCulture) & ")"
        End If
        Me.edtForm.BuildwheDet &= returnStr(strFilter = "", "", " and (" & strFilter & ")")
        Me.edtForm.Buildord = myhashTab("ORDERPX")

        '===============数据处理控件=================
        grdEdit1 = Me.dgvMain
        adtEdit1 = adtMX1
        selZD1 = "*"
        picSign1 = Me.picSH
        picSign2 = Me.picFH
        picSign3 = Me.picGZ

        edtForm.prtdetTab1 = "D1"
        Call MyBase.oInitData()
        Return True
    End Function

    Friend Overrides Function oDelData() As Boolean
        Return MyBase.oDelData()
    End Function

    ''' <summary>
    ''' Finds the master row by the system key in lbSysbh. If there is no such row the voucher is
    ''' new, and its number is checked against the database before a row is created.
    ''' </summary>
    Friend Overrides Function oSavData() As Boolean
        Dim bolExitsMast As Boolean
        Dim dr As DataRow = edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Rows.Find(lbSysbh.Text.Trim) '根据主键查找记录，如果存在，此时更新
        bolExitsMast = Not (dr Is Nothing)
        If bolExitsMast = False Then    '主键不存在，此时为新增状态
            Dim strRes As String = readValue(sysUtils.getFieldValue(myhashTab("MASTTAB").ToString.Trim, myhashTab("MASTKEYSTR").ToString.Trim, " where " & myhashTab("MASTKEYSTR").ToString.Trim & "=N" & AddYh(Me.edtForm.StrbhControl.Text.Trim, 3)), "")
            '编号重复 
            If strRes.Trim <> "" Then
                ' With automatic numbering ("1"), a taken number is replaced with a new one from
                ' GetNewNO(6). Otherwise the user is told and the save stops with nothing written.
                If myhashTab("AUTOBH") = "1" Then
                    Me.edtForm.StrbhControl.Text = edtForm.GetNewNO(6)
                Else
                    MsgBox(readValue("此编号现在已被占用，请手动将编号上调之后再保存！", ShowTyp), Microsoft.VisualBasic.MsgBoxStyle.OkOnly, readValue("提醒", ShowTyp))
                    Return False
                End If
            End If
            dr = edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).NewRow
        Else
            dr.BeginEdit()
        End If
        dr("SYSBH") = lbSysbh.Text.Trim
        dr("PZBH") = txtBH.Text.Trim
        dr("PZZ") = cmbPZZ.Text.Trim
        ' Empty attachment count, sequence number and loan amount are stored as "0" rather than as
        ' empty text.
        dr("FJS") = IIf(txtFJS.Text = "", "0", txtFJS.Text)
        dr("PZXH") = IIf(txtPZXH.Text = "", "0", txtPZXH.Text)
        dr("PZRQ") = txtPZRQ.Text.Trim
        dr("YWRQ") = txtYWRQ.Text.Trim
        dr("YER") = txtYER.Text
        dr("YUE") = txtYUE.Text
        dr("MONQJ") = PeriodTextBox.Text
        dr("YERS") = txtYERS.Text
        dr("YUES") = txtYUES.Text
        dr("CKXX") = txtCKXX.Text.Trim
        dr("CRTGH") = TextBox38.Text.Trim
        dr("CRTNAM") = TextBox37.Text.Trim
        dr("CRTDAT") = TextBox36.Text.Trim
        dr("SHGH") = txtSHGH.Text
        dr("SHNAM") = txtSHNAM.Text
        dr("SHDAT") = txtSHDAT.Text
        dr("FHGH") = txtFHGH.Text
        dr("FHNAM") = txtFHNAM.Text
        dr("FHDAT") = txtFHDAT.Text
        dr("GZGH") = txtGZGH.Text.Trim
        dr("GZNAM") = txtGZNAM.Text.Trim
        dr("GZDAT") = txtGZDAT.Text.Trim
        dr("EMPNO") = txtEMPNO.Text.Trim
        dr("EMPNAM") = txtEMPNAM.Text.Trim
        dr("JSBH") = IIf(txtJSBH.Text.Trim = "", "0", txtJSBH.Text.Trim)
        dr("JSFS") = ""
        dr("MEMO") = txtMEMO.Text.Trim

        If Not bolExitsMast Then    '主键不存在，此时为新增状态 
            edtForm.Mainds.Tables(myhashTab("MASTTAB")).Rows.Add(dr)
        Else
            dr.EndEdit()
        End If
        ' The master table is written to the database and accepted before the base class saves the
        ' details. If the adapter update throws, the details are not saved.
        Me.edtForm.MainAdpt.Update(edtForm.Mainds, myhashTab("MASTTAB"))
        Me.edtForm.Mainds.Tables(myhashTab("MASTTAB")).AcceptChanges()

        bolExitsMast = MyBase.oSavData() '保存明细信息
        Return bolExitsMast
    End Function

    ''' <summary>
    ''' Opens an employee lookup for active staff outside the 'away' department, matching the typed
    ''' text against name or number. Selected grid rows come back in pubTempHash2 under the keys 1
    ''' to Count.
    ''' </summary>
    Private Sub txtEMPNO_DoubleClick(sender As Object, e As EventArgs) Handles txtEMPNO.DoubleClick
        Dim frmqry As New ufrmShowtip
        frmqry.thisCheck = False
        frmqry.thisImport = True
        frmqry.thisCondition = True
        frmqry.thisFilter = ""
        frmqry.thisSql("員工編號 工号,部門 部门,員工姓名 姓名,籍貫 籍贯,職務 职务,isnull(NJDAYY,0) 借款,sysbh" _
                       , "(部門<>N'away') and (zzzt=N'在职') and ((員工姓名 like N" & sysUtils.FormatLike(txtEMPNO.Text.Trim, 3) & _
                       ") or (員工編號 like N" & sysUtils.FormatLike(txtEMPNO.Text.Trim, 3) & "))", "order by 員工姓名") = "employees"
        frmqry.Tag = Me.Tag
        ' Cleared before the dialog so that only rows picked in this lookup are read afterwards.
        pubTempHash2.Clear()
        frmqry.ShowDialog()
        'pubTempHash2 (rowindex,editrow)
        txtEMPNO.Text = ""
        txtEMPNAM.Text = ""
        For i As Integer = 1 To pubTempHash2.Count
            Dim rd As DataGridViewRow = CType(pubTempHash2.Item(i), DataGridViewRow)
            txtEMPNO.Text = rd.Cells("工号").Value.ToString
            txtEMPNAM.Text = rd.Cells("姓名").Value.ToString
            txtJSBH.Text = IIf(sysUtils.readValue(rd.Cells("借款").Value, "") = "", "0", sysUtils.readValue(rd.Cells("借款").Value, "").ToString)
        Next


    End Sub

    Private Sub txtEmpno_KeyDown(sender As Object, e As KeyEventArgs) Handles txtEMPNO.KeyDown
        ' Pressing Enter in the employee box runs the same lookup as a double-click.
        If e.KeyCode = Keys.Return Then
            txtEMPNO_DoubleClick(sender, e)
        End If
    End Sub

    Friend Overrides Function oChkData(grdRow As DataGridViewRow, chkFlag As String, Optional chkFlagNam As String = "") As Boolean
        ' Hides the insert panel and accepts every row without any checks.
        InsertPanel.Visible = False
        Return True
    End Function

    Private Sub dgvMain_CellValueChanged(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMain.CellValueChanged
        Try
            If dgvMain.Columns(e.ColumnIndex).Name = "SL" Or dgvMain.Columns(e.ColumnIndex).Name = "DJ" Then

                ' The amount BBJE is recalculated from quantity times unit price, for example SL 3
                ' and DJ 2.5 give 7.5. If either cell is blank it is set to "0".
                If dgvMain.Rows(e.RowIndex).Cells("SL").Value.ToString.Trim = "" Or dgvMain.Rows(e.RowIndex).Cells("DJ").Value.ToString.Trim = "" Then
                    dgvMain.Rows(e.RowIndex).Cells("BBJE").Value = "0"
                Else
                    dgvMain.Rows(e.RowIndex).Cells("BBJE").Value = dgvMain.Rows(e.RowIndex).Cells("SL").Value * dgvMain.Rows(e.RowIndex).Cells("DJ").Value
                End If
            End If

            ' Both totals are recomputed from the whole D1 table after any cell change. Any
            ' exception here cancels the edit in progress.
            txtXX.Text = sysUtils.readValue(DsMain.Tables("D1").Compute("sum(DFE)", ""), "")
            txtJFE.Text = sysUtils.readValue(DsMain.Tables("D1").Compute("sum(JFE)", ""), "")
        Catch ex As Exception
            dgvMain.CancelEdit()
        End Try

    End Sub

    Private Sub dgvMain_CellFormatting(sender As System.Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvMain.CellFormatting

    End Sub

    Private Sub grdDoubleClick(sender As System.Object, e As System.EventArgs) Handles dgvView.DoubleClick

        ' Refreshes the credit and debit totals from D1 when the view grid is double-clicked.
        txtXX.Text = sysUtils.readValue(DsMain.Tables("D1").Compute("sum(DFE)", ""), "")
        txtJFE.Text = sysUtils.readValue(DsMain.Tables("D1").Compute("sum(JFE)", ""), "")
    End Sub

    Private Sub txtXX_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtXX.TextChanged
        ' With detail rows, the credit total is converted to Chinese capital amount text by the
        ' database function dbo.castMoney, and blank or "0" shows "零". With no rows, all three
        ' boxes are reset to zero. Setting txtXX to "0" raises this handler again only when the
        ' text actually changes.
        If dgvMain.RowCount > 0 Then
            Dim amount As Decimal = 0
            Decimal.TryParse(txtXX.Text.Trim, amount)
            txtDX.Text = IIf(txtXX.Text.Trim = "" Or txtXX.Text.Trim = "0", readValue("零", ShowTyp),
            getFieldValue("TB", "dbo.castMoney(" & amount.ToString(CultureInfo.InvariantCulture) & ")", ""))
        Else
            txtJFE.Text = "0"
            txtXX.Text = "0"
            txtDX.Text = "零"
        End If

    End Sub

    Private Sub txtSH_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtSHZT.TextChanged
        ' The stage stamp picture shows only while the status text equals the configured HJ1_JSZT
        ' value.
        picSHT.Visible = (txtSHZT.Text = myhashTab("HJ1_JSZT"))
    End Sub

    Private Sub txtFH_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtFHZT.TextChanged
        picFHT.Visible = (txtFHZT.Text = myhashTab("HJ2_JSZT"))
    End Sub


    Private Sub btnZY_Click(sender As System.Object, e As System.EventArgs) Handles btnZY.Click
        Dim fr As New ufrmType
        ' Opens the summary phrase dialog on the reimbursement or adjustment category, depending
        ' on the mode.
        fr.SQLF = IIf(myhashTab("BH") = "250021", "报销摘要", "调整摘要")
        fr.COL1 = readValue("备注", ShowTyp)
        fr.COL2 = readValue("说明1", ShowTyp)
        fr.COL3 = readValue("说明2", ShowTyp)
        fr.Tag = "100100"
        fr.ShowDialog()

    End Sub

    Private Sub txt1BMBH_DoubleClick(sender As Object, e As EventArgs) Handles txt1BMMC.DoubleClick, txt1BMBH.DoubleClick
        ' The tree dialog reads and writes the shared pubStrTmp fields. pubStrTmp3 passes in the
        ' source name "vdepartments", and on return fields 1 to 3 hold the ID, number and name. An
        ' empty pubStrTmp1 means nothing was chosen, so the boxes stay unchanged.
        pubStrTmp1 = ""
        pubStrTmp2 = ""
        pubStrTmp3 = "vdepartments"
        Dim fr As New ufrmTreedlg
        fr.ShowDialog()
        If pubStrTmp1 <> "" Then
            txt1BMID.Text = pubStrTmp1
            txt1BMBH.Text = pubStrTmp2
            txt1BMMC.Text = pubStrTmp3
        End If
    End Sub
End Class

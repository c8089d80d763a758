' Handlers for the entry panel of a budget voucher form. Budget subject and object fields are
' filled from pickers, and the subject's budget figures and period are looked up from tbyssysxm.
' insData turns the panel's controls into a new row of edtForm.Mainds. A subject-code edit clears
' every dependent field, so the subject must be chosen before the other fields are filled.
' addCount appends a totals row after each search, and getImpcond supplies the current budget
' period as an extra filter.
Imports MicoLibrary
Imports MicoLibrary.sysUtils

Partial Public Class ufrmYssystz
    Inherits RALBETRA.ufrmMore

    Private Sub txt1KMBH_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt1KMBH.KeyDown
        ' Enter only runs getValue; unlike a double-click, it does not load the budget amounts,
        ' period or handler for the subject.
        If e.KeyCode = Keys.Enter Then
            Call getValue(txt1KMBH.Text.Trim)
        End If
    End Sub

    Private Sub txt1KMBH_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt1KMBH.KeyPress
        ' Every typed character raises this prompt, so the code is meant to be filled only through
        ' the double-click picker.
        MsgBox(readValue("请双击本栏位选择输入！", ShowTyp))
    End Sub

    Private Sub txt1KMBH_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt1KMBH.DoubleClick
        ' The budget lookups run only when getValue succeeds and a budget object is present,
        ' because each query is keyed on both the subject ID and the object ID.
        If getValue(txt1KMBH.Text.Trim) = True Then
            If txt1KHID.Text <> "" And BudgetObjectName.Text <> "" Then
                ' Each filter appends Val(...) after a literal "=0", giving a numeric literal such
                ' as =012 for ID 12, which SQL Server reads as 12. All six queries read the same
                ' tbyssysxm row, one column each.
                txt1JBR.Text = readValue(getFieldValue("tbyssysxm", "EASYCODE", " where (isnull(EXP3,0)=0" & Val(txt1KMID.Text.Trim) & ") and (isnull(DAT07N,0)=0" & Val(txt1KHID.Text) & ")"), "")
                txt1SYYZ.Text = readValue(getFieldValue("tbyssysxm", "QTHSXM", " where (isnull(EXP3,0)=0" & Val(txt1KMID.Text.Trim) & ") and (isnull(DAT07N,0)=0" & Val(txt1KHID.Text) & ")"), "")
                BudgetPeriod.Text = readValue(getFieldValue("tbyssysxm", "cast(isnull(dwrate,0) as varchar)", " where (isnull(EXP3,0)=0" & Val(txt1KMID.Text.Trim) & ") and (isnull(DAT07N,0)=0" & Val(txt1KHID.Text) & ")"), "")
                ' The budget amount is DAT02 plus DAT11, the posted amount is DAT12, and the
                ' remaining budget on the next lines is their difference, for example 1000 + 200 -
                ' 300 = 900.
                txt1YSJE.Text = readValue(getFieldValue("tbyssysxm", "cast((isnull(DAT02,0)+isnull(DAT11,0)) as float)", " where (isnull(EXP3,0)=0" & Val(txt1KMID.Text.Trim) & ") and (isnull(DAT07N,0)=0" & Val(txt1KHID.Text) & ")"), "")
                txt1YGZE.Text = readValue(getFieldValue("tbyssysxm", "cast(isnull(DAT12,0) as float)", " where (isnull(EXP3,0)=0" & Val(txt1KMID.Text.Trim) & ") and (isnull(DAT07N,0)=0" & Val(txt1KHID.Text) & ")"), "")
                txt1SYYS.Text = readValue(getFieldValue("tbyssysxm", "cast((isnull(DAT02,0)+isnull(DAT11,0)-isnull(DAT12,0)) as float)", " where (isnull(EXP3,0)=0" & Val(txt1KMID.Text.Trim) & ") and (isnull(DAT07N,0)=0" & Val(txt1KHID.Text) & ")"), "")
                ' The period code's length picks the display: four characters are a year, five are
                ' a year plus a one-digit quarter, and six are a year plus a two-digit month.
                If BudgetPeriod.Text.Length = 4 Then
                    PeriodDisplay.Text = BudgetPeriod.Text & readValue("年度预算", ShowTyp)
                ElseIf BudgetPeriod.Text.Length = 5 Then
                    PeriodDisplay.Text = BudgetPeriod.Text.Substring(0, 4) & readValue("年", ShowTyp) & BudgetPeriod.Text.Substring(4, 1) & "季度预算"
                ElseIf BudgetPeriod.Text.Length = 6 Then
                    PeriodDisplay.Text = BudgetPeriod.Text.Substring(0, 4) & readValue("年", ShowTyp) & BudgetPeriod.Text.Substring(4, 2) & "月份预算"
                Else
                    MsgBox(readValue("不能确定当前科目的预算期间，请在预算科目档中重新保存更新！", ShowTyp))
                    ' Clearing the code raises txt1KMBH_TextChanged, which wipes every value
                    ' loaded above, so an entry with no usable period cannot be kept.
                    txt1KMBH.Text = ""

                End If
            End If
        End If
    End Sub

    Private Sub txt1KMBH_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt1KMBH.TextChanged
        ' Any change to the subject code makes the loaded values stale, so every dependent field
        ' returns to its empty or zero default.
        txt1KMID.Text = "0"
        txt1KMMC.Text = ""
        SubjectFullNameTextBox.Text = ""
        SubjectLevelTextBox.Text = 0
        txt1JF.Text = 0
        txt1DF.Text = 0
        ' This restores the currency to the default kept in CurrencyLabel.Tag. If that text is not
        ' in the list, IndexOf returns -1 and the selection is cleared.
        CurrencyComboBox.SelectedIndex = CurrencyComboBox.Items.IndexOf(CurrencyLabel.Tag.ToString.Trim)
        txtBBJE.Text = 0
        txt1JSH.Text = ""
        txt1JBR.Text = ""
        txt1MEMO.Text = ""
        txt1BMBH.Text = ""
        txt1BMMC.Text = ""
        txt1BMID.Text = 0
        txt1EMPNO.Text = ""
        txt1EMPNAM.Text = ""
        txt1EMPID.Text = 0
        txt1DW.Text = ""
        txt1SL.Text = 0
        txt1DJ.Text = 0
        txt1GSBH.Text = ""
        txt1GSMC.Text = ""
        txt1GSID.Text = 0
        txt1CKBH.Text = ""
        txt1CKMC.Text = ""
        txt1CKID.Text = 0
        txt1WLNO.Text = ""
        txt1WLNAM.Text = ""
        txt1WLID.Text = 0
        txt1SYYZ.Text = ""
        BudgetPeriod.Text = ""
        PeriodDisplay.Text = ""
        txt1YSJE.Text = 0
        txt1YGZE.Text = 0
        txt1SYYS.Text = 0
        ' All optional sections (currency, department, person, quantity, supplier, warehouse,
        ' item) are hidden here; nothing in this file shows them again.
        CurrencyLabel.Visible = False : ExchangeRateLabel.Visible = False : lbBBJE.Visible = False
        CurrencyComboBox.Visible = False : CurrencyNameComboBox.Visible = False : ExchangeRateComboBox.Visible = False
        txt1BBMC.Visible = False : txt1HL.Visible = False : txtBBJE.Visible = False
        DepartmentLabel.Visible = False : txt1BMBH.Visible = False : txt1BMID.Visible = False : txt1BMMC.Visible = False
        PersonLabel.Visible = False : txt1EMPNO.Visible = False : txt1EMPNAM.Visible = False : txt1EMPID.Visible = False
        QuantityLabel.Visible = False : UnitPriceLabel.Visible = False : txt1SL.Visible = False : txt1DJ.Visible = False : txt1DW.Visible = False
        SupplierLabel.Visible = False : txt1GSBH.Visible = False : txt1GSMC.Visible = False : txt1GSID.Visible = False
        WarehouseLabel.Visible = False : txt1CKBH.Visible = False : txt1CKMC.Visible = False : txt1CKID.Visible = False
        ItemLabel.Visible = False : txt1WLNO.Visible = False : txt1WLNAM.Visible = False : txt1WLID.Visible = False
    End Sub
    ''' <summary>
    ''' Builds one detail row in table strTab from the panel and always returns True. Blank numeric
    ''' boxes are stored as "0", so numeric columns never receive an empty string.
    ''' </summary>
    Friend Function insData(ByVal strTab As String) As Boolean
        Dim newrow As DataRow

        ' When the object's Tag reads "F", the department code, name and ID come from the
        ' tbyssysxm row for this object and subject. Otherwise the budget object itself fills the
        ' department fields. Either way, an empty ID becomes "0".
        If readValue(BudgetObjectCode.Tag, "") = "F" Then
            txt1BMBH.Text = readValue(getFieldValue("tbyssysxm", "typbh", "where (isnull(isqmth,0)=0) and isnull(dat07n,0)=0" & Val(txt1KHID.Text) & " and exp3=0" & Val(txt1KMID.Text)), "")
            txt1BMMC.Text = readValue(getFieldValue("tbyssysxm", "typnam", "where (isnull(isqmth,0)=0) and isnull(dat07n,0)=0" & Val(txt1KHID.Text) & " and exp3=0" & Val(txt1KMID.Text)), "")
            txt1BMID.Text = readValue(getFieldValue("tbyssysxm", "typid", "where (isnull(isqmth,0)=0) and isnull(dat07n,0)=0" & Val(txt1KHID.Text) & " and exp3=0" & Val(txt1KMID.Text)), "")
            txt1BMID.Text = IIf(txt1BMID.Text = "", "0", txt1BMID.Text)
        Else
            txt1BMBH.Text = readValue(BudgetObjectCode.Text, "")
            txt1BMMC.Text = readValue(BudgetObjectName.Text, "")
            txt1BMID.Text = readValue(txt1KHID.Text, "")
            txt1BMID.Text = IIf(txt1BMID.Text = "", "0", txt1BMID.Text)
        End If
        newrow = edtForm.Mainds.Tables(strTab).NewRow
        ' The line number is one past the current row count, so a table with three rows gives the
        ' new row XC = 4.
        newrow.Item("XC") = edtForm.Mainds.Tables(strTab).Rows.Count + 1
        newrow.Item("ZY") = SummaryCombo.Text.Trim
        newrow.Item("KMID") = txt1KMID.Text.Trim
        newrow.Item("KMBH") = txt1KMBH.Text.Trim()
        newrow.Item("KMMC") = txt1KMMC.Text.Trim
        newrow.Item("KMQC") = SubjectFullNameTextBox.Text.Trim
        newrow.Item("KMJB") = SubjectLevelTextBox.Text.Trim
        ' For the form whose BH entry is 250021, txt1JF goes to JFE and txt1DF to DFE; for any
        ' other form the two values are crossed.
        If myhashTab("BH") = "250021" Then
            newrow.Item("JFE") = IIf(txt1JF.Text.Trim = "", "0", txt1JF.Text.Trim)
            newrow.Item("DFE") = IIf(txt1DF.Text.Trim = "", "0", txt1DF.Text.Trim)
        Else
            newrow.Item("JFE") = IIf(txt1DF.Text.Trim = "", "0", txt1DF.Text.Trim)
            newrow.Item("DFE") = IIf(txt1JF.Text.Trim = "", "0", txt1JF.Text.Trim)
        End If
        newrow.Item("BB") = CurrencyComboBox.Text.Trim
        newrow.Item("BBMC") = txt1BBMC.Text.Trim
        newrow.Item("HL") = IIf(txt1HL.Text.Trim = "", "0", txt1HL.Text.Trim)
        newrow.Item("BBJE") = IIf(txtBBJE.Text.Trim = "", "0", txtBBJE.Text.Trim)
        newrow.Item("DW") = BudgetPeriod.Text
        newrow.Item("DJ") = IIf(txt1DJ.Text.Trim = "", "0", txt1DJ.Text.Trim)
        newrow.Item("SL") = IIf(txt1SL.Text.Trim = "", "0", txt1SL.Text.Trim)
        newrow.Item("KHID") = txt1KHID.Text.Trim
        newrow.Item("KHBH") = BudgetObjectCode.Text.Trim
        newrow.Item("KHJC") = BudgetObjectName.Text.Trim
        newrow.Item("GSID") = txt1GSID.Text.Trim
        newrow.Item("GSBH") = txt1GSBH.Text.Trim
        newrow.Item("GSJC") = txt1GSMC.Text.Trim
        newrow.Item("CKID") = txt1CKID.Text.Trim
        newrow.Item("CKBH") = txt1CKBH.Text.Trim
        newrow.Item("CKJC") = txt1CKMC.Text.Trim
        newrow.Item("LPID") = txt1WLID.Text.Trim
        newrow.Item("LPBH") = txt1WLNO.Text.Trim
        newrow.Item("LPJC") = txt1WLNAM.Text.Trim
        newrow.Item("BMID") = txt1BMID.Text.Trim
        newrow.Item("BMBH") = txt1BMBH.Text.Trim
        newrow.Item("BMMC") = txt1BMMC.Text.Trim
        newrow.Item("EMPID") = txt1EMPID.Text.Trim
        newrow.Item("EMPNO") = txt1EMPNO.Text.Trim
        newrow.Item("EMPNAM") = txt1EMPNAM.Text.Trim
        newrow.Item("JSFS") = SettlementMethodCombo.Text.Trim
        newrow.Item("JSH") = txt1JSH.Text.Trim
        newrow.Item("SM") = txt1MEMO.Text.Trim
        ' E1 to E3 hold the budget, posted and remaining amounts loaded by the subject
        ' double-click. DW keeps the raw period code, and WLYW keeps its display text.
        newrow.Item("E1") = txt1YSJE.Text
        newrow.Item("E2") = txt1YGZE.Text
        newrow.Item("E3") = txt1SYYS.Text
        newrow.Item("E4") = readValue(BudgetObjectCode.Tag, "").Trim
        newrow.Item("JBRNAM") = txt1JBR.Text.Trim
        newrow.Item("FPBILL") = txt1SYYZ.Text
        newrow.Item("WLYW") = PeriodDisplay.Text
        edtForm.Mainds.Tables(strTab).Rows.Add(newrow)
        Return True

    End Function

    Private Sub dgvMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvMain.DoubleClick
        ' A double-click on the grid toggles the insert panel; pnlINS_VisibleChanged then flips
        ' btnClsone to match.
        InsertPanel.Visible = Not InsertPanel.Visible
    End Sub

    Private Sub txt1KHBH_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BudgetObjectCode.KeyDown
        If e.KeyCode = Keys.Enter Then
            txt1KHBH_DoubleClick(sender, e)
        End If
    End Sub

    Private Sub txt1GSBH_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt1GSBH.KeyDown
        If e.KeyCode = Keys.Enter Then
            txt1GSBH_DoubleClick(sender, e)
        End If
    End Sub

    Private Sub txt1WLNO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt1WLNO.KeyDown
        If e.KeyCode = Keys.Enter Then
            txt1WLNO_DoubleClick(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Returns a WHERE fragment that begins with " and", so it can be appended to an existing
    ''' condition. Flags 991 and 992 build the same period filter; every other flag adds nothing.
    ''' </summary>
    Friend Overrides Function getImpcond(ByVal intflag As Integer, Optional ByVal strSour As String = "", Optional ByVal strDest As String = "") As String
        Dim str1 As String = ""
        If intflag = 991 Then
            ' The current period is the ysnownian value followed by the ysnowyue value from
            ' tbcwparam, with all spaces removed. PeriodTextBox must match that joined text.
            str1 = readValue(getFieldValue("tbcwparam", "valstr", " where namstr='ysnownian'"), "")
            str1 = str1 & readValue(getFieldValue("tbcwparam", "valstr", " where namstr='ysnowyue'"), "")
            str1 = str1.Replace(" ", "")
            Return " and (" & AddYh(PeriodTextBox.Text.Trim, 3) & "=" & AddYh(str1.Trim, 3) & ") and 1=1"
        ElseIf intflag = 992 Then
            str1 = readValue(getFieldValue("tbcwparam", "valstr", " where namstr='ysnownian'"), "")
            str1 = str1 & readValue(getFieldValue("tbcwparam", "valstr", " where namstr='ysnowyue'"), "")
            str1 = str1.Replace(" ", "")
            Return " and (" & AddYh(PeriodTextBox.Text.Trim, 3) & "=" & AddYh(str1.Trim, 3) & ") and 1=1"
        Else
            Return ""
        End If

    End Function

    Private Sub txt1KMBH1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt1KMBH1.KeyPress
        ' Every typed character raises this prompt, so this field is meant to be filled only
        ' through the picker below.
        MsgBox(readValue("请双击本栏位选择输入！", ShowTyp))
    End Sub

    Private Sub txt1KMBH1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt1KMBH1.DoubleClick
        Dim dlgTemp As New ufrmShowtip()
        Dim rowt As DataGridViewRow
        Dim i As Integer
        dlgTemp.thisCheck = False
        dlgTemp.thisImport = True
        dlgTemp.thisCondition = True
        dlgTemp.thisFilter = ""
        ' The picker searches code, name, full name and mnemonic for the typed text. It leaves out
        ' subjects whose SYSBH already appears as an exp3 value in tbyssyskm. The Chinese column
        ' aliases must match the names read back from the cells below.
        dlgTemp.thisSql("kmbh 科目代号,kmmc 科目,memo 全称,hswb 账期符号,hswbmc 预算账期,easycode 助记码,SYSBH", "((kmbh like N" & FormatLike(txt1KMBH1.Text.Trim()) & " or kmmc like N" & FormatLike(txt1KMBH1.Text.Trim()) & " or memo like N" & FormatLike(txt1KMBH1.Text.Trim()) & " or easycode like N" & FormatLike(txt1KMBH1.Text.Trim()) & ") and (sysbh not in (select isnull(exp3,0) from tbyssyskm)) )", " order by KMBH") = "tbyssyskm"
        dlgTemp.Tag = Me.Tag
        ' The dialog returns its choices through pubTempHash2, so the hash is emptied first to
        ' avoid reading rows left over from an earlier picker.
        pubTempHash2.Clear()
        dlgTemp.ShowDialog()
        ' If nothing is chosen, the fields stay cleared, with the ID at "0".
        txt1KMBH1.Text = ""
        txt1KMMC1.Text = ""
        txt1KMID1.Text = "0"
        ' Only the last selected row survives the loop. The code is set before the name and ID
        ' because setting it raises TextChanged, which would wipe them.
        For i = 1 To pubTempHash2.Count
            rowt = pubTempHash2.Item(i)
            txt1KMBH1.Text = rowt.Cells("科目代号").Value.ToString.Trim
            txt1KMMC1.Text = rowt.Cells("科目").Value.ToString.Trim
            txt1KMID1.Text = rowt.Cells("SYSBH").Value.ToString.Trim
        Next
    End Sub

    Private Sub txt1KMBH1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt1KMBH1.TextChanged
        ' A changed code no longer matches the chosen subject, so its ID and name are reset.
        txt1KMID1.Text = "0"
        txt1KMMC1.Text = ""
    End Sub

    Private Sub txt1KHBH1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt1KHBH1.TextChanged
        txt1KHID1.Text = "0"
        txt1KHMC1.Text = ""
        ' Tag holds the department flag from the picker and is cleared along with the ID and name.
        txt1KHBH1.Tag = ""
    End Sub

    Private Sub txt1KHBH1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt1KHBH1.DoubleClick
        Dim dlgTemp As New ufrmShowtip()
        Dim rowt As DataGridViewRow
        Dim i As Integer
        dlgTemp.thisCheck = False
        dlgTemp.thisImport = True
        dlgTemp.thisCondition = True
        dlgTemp.thisFilter = ""
        ' The department flag column is 'T' when xz equals the department-budget text and 'F'
        ' otherwise. The empty and zero columns only fill the picker's layout.
        dlgTemp.thisSql("empbh 编号,empmc 预算对象,(case when isnull(xz,'')='部门预算' then 'T' else 'F' end) 部门对象,'' 预算期间,BMMC 所属部门,'' 报销验证,'' 使用原则,0 预算金额,0 已过账金额,0 剩余预算,empid SYSBH", "", " order by bmid,bmbh,empbh") = "vTbysdeptandemp"
        dlgTemp.Tag = Me.Tag
        pubTempHash2.Clear()
        dlgTemp.ShowDialog()
        txt1KHBH1.Text = ""
        txt1KHMC1.Text = ""
        txt1KHID1.Text = "0"
        For i = 1 To pubTempHash2.Count
            rowt = pubTempHash2.Item(i)
            ' Text is assigned first because its TextChanged handler clears Tag, name and ID;
            ' setting them afterwards keeps the picked values.
            txt1KHBH1.Text = rowt.Cells("编号").Value.ToString()
            txt1KHBH1.Tag = rowt.Cells("部门对象").Value.ToString()
            txt1KHMC1.Text = rowt.Cells("预算对象").Value.ToString()
            txt1KHID1.Text = rowt.Cells("SYSBH").Value.ToString()
        Next
    End Sub

    ''' <summary>
    ''' Appends a totals row to the search result table when it has rows. The sums are computed
    ''' before the row is added, so the new row is not counted in its own totals.
    ''' </summary>
    Private Sub addCount()
        Dim rownew As DataRow
        If edtForm.Mainds.Tables(myhashTab("SEARCHTABNAM").ToString()).Rows.Count > 0 Then
            ' With On Error Resume Next, a failing column assignment is skipped and the remaining
            ' columns are still set.
            On Error Resume Next
            rownew = edtForm.Mainds.Tables(myhashTab("SEARCHTABNAM").ToString.Trim).NewRow
            rownew.Item("PZRQ") = "∑"
            rownew.Item("PZBH") = ""
            rownew.Item("XC") = 0
            rownew.Item("KHJC") = ""
            rownew.Item("KHBH") = ""
            rownew.Item("ZY") = "合计"
            rownew.Item("ITEMID") = 0
            rownew.Item("BH") = 0
            ' The ID columns get -1, a value a picked record does not carry, which marks this as
            ' the totals row rather than a data row.
            rownew.Item("KHID") = -1
            rownew.Item("BMID") = -1
            rownew.Item("EMPID") = -1
            rownew.Item("KMID") = -1
            rownew.Item("YWBILLID") = -1
            rownew.Item("GSID") = 0
            rownew.Item("CKID") = 0
            rownew.Item("LPID") = 0

            rownew.Item("KMBH") = ""
            rownew.Item("KMMC") = ""
            rownew.Item("KMQC") = ""

            rownew.Item("KMJB") = -1
            rownew.Item("HL") = 0
            rownew.Item("SL") = 0
            rownew.Item("DJ") = 0
            rownew.Item("SHJG") = 0
            rownew.Item("FHJG") = 0
            rownew.Item("GZJG") = 0
            ' Sums JFE over the whole table; when readValue of the sum is empty, "0" is stored
            ' instead. DFE below works the same way.
            rownew.Item("JFE") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("SEARCHTABNAM").ToString.Trim).Compute("sum(JFE)", ""), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("SEARCHTABNAM").ToString.Trim).Compute("sum(JFE)", ""), ""))
            rownew.Item("DFE") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("SEARCHTABNAM").ToString.Trim).Compute("sum(DFE)", ""), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("SEARCHTABNAM").ToString.Trim).Compute("sum(DFE)", ""), ""))
            edtForm.Mainds.Tables(myhashTab("SEARCHTABNAM").ToString.Trim).Rows.Add(rownew)
        End If
    End Sub
    Private Sub btnFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDetFind.Click
        '汇总查询完成后—－增加合计行
        Call addCount()
    End Sub

    Private Sub btnAdvance_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDetAdv.Click
        '高级查询完成后－－增加合计行
        Call addCount()
    End Sub

    Private Sub lvList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvMonth.Click
        ' Picking a month in the list also re-adds the totals row.
        Call addCount()
    End Sub

    Private Sub txtEMPNO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEMPNO.KeyPress
        MsgBox(readValue("请双击选择报销人！", ShowTyp))
    End Sub

    Private Sub txt1KHBH_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles BudgetObjectCode.KeyPress
        MsgBox(readValue("请双击本栏位选择输入！", ShowTyp))
    End Sub

    Private Sub txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt1DF.KeyPress
        ' A second decimal point or a second minus sign is rejected. Trim turns a space into "",
        ' so spaces fall through to the final branch and are blocked.
        If e.KeyChar.ToString.Trim = "." And CType(sender, TextBox).Text.IndexOf(".") >= 0 Then
            e.Handled = True
        ElseIf e.KeyChar.ToString.Trim = "-" And CType(sender, TextBox).Text.IndexOf("-") >= 0 Then
            e.Handled = True
        ElseIf IsNumeric(e.KeyChar) Or e.KeyChar.ToString.Trim = "." Or e.KeyChar = vbBack Or e.KeyChar.ToString.Trim = "-" Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub btnXkm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectSubjectButton.Click
        ' Clearing the code first means the picker starts from empty search text rather than the
        ' previous code.
        Me.txt1KMBH1.Text = "" : txt1KMBH1_DoubleClick(Me.txt1KMBH1, e)
    End Sub

    Private Sub btnXbxr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectPayerButton.Click
        Me.txtEMPNO_DoubleClick(txtEMPNO, e)
    End Sub

    Private Sub btnDelrow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelrow.Click
        If tabEdit.SelectedTab Is tabMain Then
            If grdEdit1.CurrentRow IsNot Nothing Then
                ' Deleting through the bound DataRowView removes a newly added row and only marks
                ' an existing row as deleted in the DataTable.
                CType(grdEdit1.CurrentRow.DataBoundItem, DataRowView).Delete()
                grdDoubleClick(sender, e)
            Else
                MsgBox(readValue("请点击要删除的行以后再删除", ShowTyp))
            End If
        End If
    End Sub

    Private Sub pnlINS_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles InsertPanel.VisibleChanged
        ' btnClsone is shown only while the insert panel is hidden.
        btnClsone.Visible = Not InsertPanel.Visible
    End Sub

    Private Sub btnCancellr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancellr.Click
        InsertPanel.Visible = False
        btnClsone.Visible = True
    End Sub

    Private Sub btnClsone_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClsone.Click
        ' Toggles the panel and returns to the main tab, where btnDelrow acts on grdEdit1.
        InsertPanel.Visible = Not InsertPanel.Visible
        tabEdit.SelectedTab = tabMain
    End Sub

    Private Sub btnXdx_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelectItemButton.Click
        txt1KHBH_DoubleClick(BudgetObjectCode, e)
    End Sub

    Private Sub btnXyskm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelectBudgetSubjectButton.Click
        txt1KMBH_DoubleClick(txt1KMBH, e)
    End Sub

    Private Sub btn1Xdx_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelectSecondItemButton.Click
        ' Clearing the code first raises TextChanged, which resets the ID, name and department
        ' flag before the picker opens.
        txt1KHBH1.Text = ""
        txt1KHBH1_DoubleClick(txt1KHBH1, e)
    End Sub

End Class

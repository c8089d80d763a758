' Fills in and validates one budget-expense detail line on the form before it is added to table
' D1. Each picker builds a ufrmShowtip grid from a column list, a condition and an order, clears
' pubTempHash2, shows the grid modally, then copies the picked rows back from pubTempHash2.
' Because it walks every picked row, the last one wins. getValue resolves a budget subject from
' search text, and the object and supplier pickers are then limited by the chosen subject's id in
' txt1KMID. btnIns_Click checks the line and calls insData. The TextChanged handlers clear hidden
' ids, and the currency combos stay aligned by index.
Imports System.Data.OleDb
Imports MicoLibrary.sysUtils

Partial Public Class ufrmYssystz
    Inherits RALBETRA.ufrmMore

    ''' <summary>
    ''' Opens the settlement-method type dialog, then reloads SettlementMethodCombo from tbsystyp
    ''' for that kind once the dialog closes, so the combo reflects whatever the list holds at that
    ''' point.
    ''' </summary>
    Private Sub btnJS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJS.Click
        Dim frmx As New ufrmType
        With frmx
            .SQLF = readValue("财务结算", ShowTyp)
            .COL1 = readValue("备注", ShowTyp)
            .COL2 = readValue("说明1", ShowTyp)
            .COL3 = readValue("说明2", ShowTyp)
            .Tag = "100100"
            .ShowDialog()
        End With

        getFieldValues("tbsystyp", "val", "where kind=N'" & "财务结算" & "'", True, pubTempHash2, SettlementMethodCombo)

    End Sub

    Private Sub btnIns_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIns.Click
        ' "0" counts as missing for txt1KMID and txt1DF, the same as blank. Or is not
        ' short-circuiting, so every test is evaluated.
        If BudgetObjectName.Text = "" Or txt1KHID.Text = "" Or txt1KMID.Text = "" Or txt1KMID.Text = "0" Or SummaryCombo.Text.Trim = "" Or
            txt1DF.Text = "" Or txt1DF.Text.Trim = "0" Or BudgetPeriod.Text = "" Then
            MsgBox(readValue("报销对象、费用科目、摘要用途、报销金额等项目必填！", ShowTyp), , readValue("提示", ShowTyp))
            Exit Sub
        End If

        ' The remaining-budget rule runs only when myhashTab("BH") equals "250021"; otherwise only
        ' the duplicate check below applies.
        If myhashTab("BH") = "250021" Then

            ' Sums DGZ in vtbyssysxmye for the chosen object (dat07n) and subject (exp3), with
            ' blank ids sent as 0. isqmth is 0 when the object's Tag is "F" and 1 for any other
            ' Tag.
            Dim tmp1 = getFieldValue("vtbyssysxmye", "sum(isnull(DGZ,0))", "where dat07n=" & IIf(txt1KHID.Text = "", "0", Val(txt1KHID.Text)) & " and (isnull(exp3,0)=" _
                & IIf(txt1KMID.Text = "", "0", Val(txt1KMID.Text)) & ") and isqmth=" & IIf(readValue(BudgetObjectCode.Tag, "") = "F", 0, 1))

            If CDbl(IIf(txt1SYYS.Text = "", "0", txt1SYYS.Text)) < CDbl(IIf(txt1DF.Text = "", "0", txt1DF.Text)) + CDbl(IIf(tmp1 = "", "0", tmp1)) Then

                If txt1JBR.Text = "超预算提醒" Then
                    ' Yes falls through to the duplicate check; any other answer abandons the
                    ' insert.
                    If MsgBox(readValue("剩余预算不足，是否继续？剩余预算:" & txt1SYYS.Text & " 未过账报销:" & tmp1, ShowTyp), vbYesNo, readValue("提醒", ShowTyp)) = vbYes Then
                    Else
                        Exit Sub
                    End If
                ElseIf txt1JBR.Text = "超预算拒绝" Then
                    MsgBox(readValue("剩余预算不足，操作被拒绝！剩余预算:" & txt1SYYS.Text & " 未过账报销:" & tmp1, ShowTyp), , readValue("提示", ShowTyp))
                    Exit Sub
                End If

            End If

        End If

        ' Rows already marked Deleted are skipped. Another row with the same KMID, KHID and E4
        ' (the object's T/F Tag) blocks the insert.
        For Each rowload In edtForm.Mainds.Tables("D1").Rows
            If rowload.RowState = DataRowState.Deleted Then
            ElseIf rowload.Item("KMID") = readValue(txt1KMID.Text, "") And rowload.Item("KHID") = readValue(txt1KHID.Text, "") And rowload.Item("E4") = readValue(BudgetObjectCode.Tag, "") Then
                MsgBox(readValue("同一个预算对象的预算科目在同一张单据中不允许重复！", ShowTyp), , readValue("提示", ShowTyp))
                Exit Sub
            End If
        Next

        ' insData is reached only after every check above passes.
        Call insData("D1")

        ' DataTable.Compute re-totals the DFE and JFE columns of D1 after each insert.
        txtXX.Text = readValue(DsMain.Tables("D1").Compute("sum(DFE)", ""), "")
        txtJFE.Text = readValue(DsMain.Tables("D1").Compute("sum(JFE)", ""), "")

        ' Clearing the subject code and focusing it readies the form for the next line.
        txt1KMBH.Text = ""
        txt1KMBH.Focus()
    End Sub

    ''' <summary>
    ''' With no subject chosen (txt1KMMC blank) the picker lists departments and employees from
    ''' vTbysdeptandemp, with a blank period and zero amounts, and the typed code is not used as a
    ''' filter. Once a subject is chosen, it lists tbyssysxm items whose EXP3 matches txt1KMID.
    ''' Budget is DAT02+DAT11, posted is DAT12, and remaining is their difference.
    ''' </summary>
    Private Sub txt1KHBH_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles BudgetObjectCode.DoubleClick

        Dim bfrm As New MicoLibrary.ufrmShowtip
        bfrm.thisCheck = False
        bfrm.thisImport = True
        bfrm.thisCondition = True
        bfrm.thisFilter = ""
        If txt1KMMC.Text = "" Then
            ' The indexed thisSql property takes the columns, the condition and the order, and is
            ' assigned the source table or view.
            bfrm.thisSql("empbh 编号,empmc 预算对象,(case when isnull(xz,'')='部门预算' then 'T' else 'F' end) 部门对象,'' 预算期间,BMMC 所属部门,'' 报销验证,'' 使用原则,0 预算金额,0 已过账金额,0 剩余预算,empid SYSBH", "", " order by bmid,bmbh,empbh") = "vTbysdeptandemp"
        Else
            bfrm.thisSql("KMBH 编号,KMMC 预算对象,(case when isnull(ISQMTH,0)=1 then 'T' else 'F' end) 部门对象,cast(isnull(dwrate,0) as varchar) 预算期间,TYPNAM 所属部门,EASYCODE 报销验证,QTHSXM 使用原则,cast((isnull(DAT02,0)+isnull(DAT11,0)) as float) 预算金额,cast(isnull(DAT12,0) as float) 已过账金额,cast((isnull(DAT02,0)+isnull(DAT11,0)-isnull(DAT12,0)) as float) 剩余预算,isnull(DAT07N,0) SYSBH" _
                , IIf(BudgetObjectName.Text = "", "((KMBH like " & FormatLike(BudgetObjectCode.Text.Trim, 3) & ") or (KMMC like " & FormatLike(BudgetObjectCode.Text.Trim, 3) & "))", "(1=1)") _
                & " and (SYSBH IN (select isnull(SYSBH,0) from tbyssysxm where (isnull(EXP3,0)=0" & Val(txt1KMID.Text.Trim) & ") ))", "order by KMBH") = "tbyssysxm"
        End If
        bfrm.Tag = Me.Tag

        ' Clearing before ShowDialog means only this dialog's picks are read back. If nothing is
        ' picked, the fields cleared below stay empty.
        pubTempHash2.Clear()
        bfrm.ShowDialog()

        BudgetObjectCode.Text = ""
        BudgetObjectName.Text = ""
        txt1KHID.Text = 0
        Dim pickedRow As System.Windows.Forms.DataGridViewRow

        For rowno = 1 To pubTempHash2.Count
            pickedRow = pubTempHash2.Item(rowno)
            ' Setting BudgetObjectCode.Text fires its TextChanged handler, which blanks the name
            ' and txt1KHID, so those two must be assigned after the code.
            BudgetObjectCode.Text = pickedRow.Cells.Item("编号").Value.ToString
            BudgetObjectCode.Tag = pickedRow.Cells.Item("部门对象").Value.ToString
            BudgetObjectName.Text = pickedRow.Cells.Item("预算对象").Value.ToString
            txt1JBR.Text = pickedRow.Cells.Item("报销验证").Value.ToString
            txt1SYYZ.Text = pickedRow.Cells.Item("使用原则").Value.ToString

            BudgetPeriod.Text = pickedRow.Cells.Item("预算期间").Value.ToString
            txt1YSJE.Text = pickedRow.Cells.Item("预算金额").Value.ToString
            txt1YGZE.Text = pickedRow.Cells.Item("已过账金额").Value.ToString
            txt1SYYS.Text = pickedRow.Cells.Item("剩余预算").Value.ToString

            ' SYSBH holds empid in the employee list and DAT07N in the item list, so txt1KHID
            ' always receives the object id used by the budget queries.
            txt1KHID.Text = pickedRow.Cells.Item("SYSBH").Value.ToString

            ' Four characters give a yearly period, five give a year plus one quarter digit, and
            ' six give a year plus two month digits. Other lengths are an error only when a
            ' subject is chosen, because the employee list always returns a blank period.
            If BudgetPeriod.Text.Length = 4 Then
                PeriodDisplay.Text = BudgetPeriod.Text & readValue("年度预算", ShowTyp)
            ElseIf BudgetPeriod.Text.Length = 5 Then
                PeriodDisplay.Text = BudgetPeriod.Text.Substring(0, 4) & readValue("年", ShowTyp) & BudgetPeriod.Text.Substring(4, 1) & "季度预算"
            ElseIf BudgetPeriod.Text.Length = 6 Then
                PeriodDisplay.Text = BudgetPeriod.Text.Substring(0, 4) & readValue("年", ShowTyp) & BudgetPeriod.Text.Substring(4, 2) & "月份预算"
            ElseIf txt1KMMC.Text <> "" Then
                MsgBox(readValue("不能确定当前科目的预算期间，请在预算科目档中重新保存更新！", ShowTyp))
                txt1KMBH.Text = ""
                Exit Sub
            End If

        Next
    End Sub

    ''' <summary>
    ''' Lists only suppliers whose SYSBH appears as DAT07N on tbyssysxm rows of type GS for the
    ''' current subject. Code and name are assigned before the id for the same TextChanged reason as
    ''' the object picker.
    ''' </summary>
    Private Sub txt1GSBH_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt1GSBH.DoubleClick

        Dim bfrm As New MicoLibrary.ufrmShowtip

        bfrm.thisCheck = False
        bfrm.thisImport = True
        bfrm.thisCondition = True
        bfrm.thisFilter = ""
        bfrm.thisSql("供商編號 供商编号,供商簡稱 供商简称,sysbh", "((供商編號 like " & FormatLike(txt1GSBH.Text.Trim, 3) & ") or (供商簡稱 like " & FormatLike(txt1GSBH.Text.Trim, 3) & ")) and (SYSBH IN (select isnull(DAT07N,0) from tbyssysxm where (isnull(EXP3,0)=0" & Val(txt1KMID.Text.Trim) & ") and (TYPBH='GS') ))", "order by 供商編號") = "suppliers"

        bfrm.Tag = Me.Tag

        pubTempHash2.Clear()
        bfrm.ShowDialog()

        txt1GSBH.Text = ""
        txt1GSMC.Text = ""
        txt1GSID.Text = 0

        Dim pickedRow As System.Windows.Forms.DataGridViewRow

        For rowno = 1 To pubTempHash2.Count
            pickedRow = pubTempHash2.Item(rowno)
            txt1GSBH.Text = pickedRow.Cells.Item("供商编号").Value.ToString
            txt1GSMC.Text = pickedRow.Cells.Item("供商简称").Value.ToString

            txt1GSID.Text = pickedRow.Cells.Item("SYSBH").Value.ToString

        Next
    End Sub

    ''' <summary>
    ''' Editing a code by hand drops its name and id, so a stale id from an earlier pick cannot
    ''' reach the insert.
    ''' </summary>
    Private Sub txt1KHBH_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BudgetObjectCode.TextChanged
        BudgetObjectName.Text = ""
        txt1KHID.Text = 0
    End Sub

    Private Sub txt1GSBH_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt1GSBH.TextChanged
        txt1GSMC.Text = ""
        txt1GSID.Text = 0
    End Sub

    Private Sub txt1EMPNO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt1EMPNO.TextChanged
        txt1EMPNAM.Text = ""
        txt1EMPID.Text = 0
    End Sub

    ''' <summary>
    ''' Resolves a subject from search text and returns True when one is set. It first resets every
    ''' line field. Because txt1KMMC is blanked here, the searches below filter on strBH whenever it
    ''' is non-empty and list every subject when it is blank.
    ''' </summary>
    Private Function getValue(ByVal strBH As String) As Boolean
        Dim subjectCount As String = "0"

        txt1KMID.Text = "0"
        txt1KMBH.Text = ""
        txt1KMMC.Text = ""
        SubjectFullNameTextBox.Text = ""
        SubjectLevelTextBox.Text = 0
        txt1JF.Text = 0
        txt1DF.Text = 0

        ' An index of -1, returned when the Tag's value is not in the list, clears the selection.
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

        ' Counts approved subjects (shjg=1) that no row in tbyssyskm names in its exp3 column,
        ' matching code, name, full name or easy code.
        subjectCount = getFieldValue("tbyssyskm", "count(kmbh)", "where " & IIf((txt1KMMC.Text = "" And strBH <> ""), "(kmbh like N" & FormatLike(strBH.Trim, 3) & " or kmmc like N" & FormatLike(strBH.Trim, 3) & " or memo like N" & FormatLike(strBH.Trim, 3) & " or easycode like N" & FormatLike(strBH.Trim, 3) & ")", "(1=1)") & " and (sysbh not in (select isnull(exp3,0) from tbyssyskm)) and isnull(shjg,0)=1")

        ' With several matches a picker opens. Its condition drops the shjg test but, once an
        ' object is picked, keeps only subjects tied to that object in tbyssysxm.
        If CInt(subjectCount) > 1 Then

            Dim frmN As New MicoLibrary.ufrmShowtip

            frmN.thisCheck = False
            frmN.thisImport = True
            frmN.thisCondition = True
            frmN.thisFilter = ""
            frmN.thisSql("kmbh 科目代号,kmmc 科目,memo 全称,hswb 账期符号,hswbmc 预算账期,easycode 助记码,convert(int,isnull(TMP5,0)) 级别,SYSBH", IIf((txt1KMMC.Text = "" And strBH <> ""), "(kmbh like N" & FormatLike(strBH.Trim, 3) & " or kmmc like N" & FormatLike(strBH.Trim, 3) & " or memo like N" & FormatLike(strBH.Trim, 3) & " or easycode like N" & FormatLike(strBH.Trim, 3) & ")", "(1=1)") & " and (sysbh not in (select isnull(exp3,0) from tbyssyskm)) " & IIf(BudgetObjectName.Text <> "", " and (sysbh in (select exp3 from tbyssysxm where dat07n=0" & Val(txt1KHID.Text) & " and isqmth=" & IIf(readValue(BudgetObjectCode.Tag, "") = "T", 1, 0) & ")) ", ""), " order by KMBH") = "tbyssyskm"


            frmN.Tag = Me.Tag

            pubTempHash2.Clear()
            frmN.ShowDialog()

            Dim pickedRow As System.Windows.Forms.DataGridViewRow

            For rowno = 1 To pubTempHash2.Count
                pickedRow = pubTempHash2.Item(rowno)
                txt1KMBH.Text = pickedRow.Cells.Item("科目代号").Value.ToString.Trim
                txt1KMID.Text = pickedRow.Cells.Item("SYSBH").Value.ToString.Trim
                txt1KMMC.Text = pickedRow.Cells.Item("科目").Value.ToString.Trim
                SubjectFullNameTextBox.Text = pickedRow.Cells.Item("全称").Value.ToString.Trim
                SubjectLevelTextBox.Text = pickedRow.Cells.Item("级别").Value.ToString.Trim
                txt1DW.Text = ""
                ' A blank period symbol falls back to the default held in CurrencyLabel.Tag; a value
                ' not in the list gives index -1, which clears the selection.
                If pickedRow.Cells.Item("账期符号").Value.ToString = "" Then
                    CurrencyComboBox.SelectedIndex = CurrencyComboBox.Items.IndexOf(CurrencyLabel.Tag.ToString.Trim)
                Else
                    CurrencyComboBox.SelectedIndex = CurrencyComboBox.Items.IndexOf(pickedRow.Cells.Item("账期符号").Value.ToString.Trim)
                End If
            Next

            ' A cancelled or empty pick returns False with the fields left cleared.
            Return pubTempHash2.Count >= 1

        ElseIf CInt(subjectCount) = 1 Then

            ' Exactly one match is read directly, and the fields are taken by column ordinal: 0
            ' code, 1 name, 2 full name, 3 period symbol, 5 dwzdw, 11 level and 14 SYSBH.
            ' Reordering the select list breaks these reads.
            ExecSQL("select kmbh,kmmc,memo,hswb,hswbmc,dwzdw,(case when isnull(ISKHWL,0)=1 then 'Y' else 'N' end) 客户往来,(case when isnull(ISGYSWL,0)=1 then 'Y' else 'N' end) 供商往来,(case when isnull(ISBMWL,0)=1 then 'Y' else 'N' end) 部门往来,(case when isnull(ISRYWL,0)=1 then 'Y' else 'N' end) 人员往来,(case when isnull(ISSJHS,0)=1 then 'Y' else 'N' end) 数量金额,convert(int,isnull(TMP5,0)) 级别,(case when isnull(ISCKWL,0)=1 then 'Y' else 'N' end) 仓库核算,(case when isnull(ISWLWL,0)=1 then 'Y' else 'N' end) 物料核算,SYSBH from tbyssyskm where " & IIf((txt1KMMC.Text = "" And strBH <> ""), "(kmbh like N" & FormatLike(strBH.Trim, 3) & " or kmmc like N" & FormatLike(strBH.Trim, 3) & " or memo like N" & FormatLike(strBH.Trim, 3) & " or easycode like N" & FormatLike(strBH.Trim, 3) & ")", "(1=1)") & " and (sysbh not in (select isnull(exp3,0) from tbyssyskm)) and (isnull(shjg,0)=1)", True, pubRead1, True, Nothing)
            While pubRead1.Read
                txt1KMBH.Text = readValue(pubRead1.GetValue(0), "").Trim
                txt1KMID.Text = readValue(pubRead1.GetValue(14), "").Trim
                txt1KMMC.Text = readValue(pubRead1.GetValue(1), "").Trim
                SubjectFullNameTextBox.Text = readValue(pubRead1.GetValue(2), "").Trim
                SubjectLevelTextBox.Text = readValue(pubRead1.GetValue(11), "").Trim
                txt1DW.Text = readValue(pubRead1.GetValue(5), "").Trim
                If readValue(pubRead1.GetValue(3), "").ToString = "" Then
                    CurrencyComboBox.SelectedIndex = CurrencyComboBox.Items.IndexOf(CurrencyLabel.Tag.ToString.Trim)
                Else
                    CurrencyComboBox.SelectedIndex = CurrencyComboBox.Items.IndexOf(readValue(pubRead1.GetValue(3), "").ToString.Trim)
                End If
            End While

            ' The subject counts as found only when an id other than blank or "0" was read.
            Return (txt1KMID.Text.Trim <> "0") And ((txt1KMID.Text.Trim <> ""))
        End If

        ' No match leaves every field cleared and returns False.
        Return False

    End Function

    ''' <summary>
    ''' The three combos are parallel lists aligned by index. Changing their index fires the
    ''' handlers below, which copy the name into txt1BBMC and the rate into txt1HL.
    ''' </summary>
    Private Sub cmbBB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CurrencyComboBox.SelectedIndexChanged
        CurrencyNameComboBox.SelectedIndex = CurrencyComboBox.SelectedIndex
        ExchangeRateComboBox.SelectedIndex = CurrencyComboBox.SelectedIndex
    End Sub

    Private Sub cmb1BBMC_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CurrencyNameComboBox.SelectedIndexChanged
        txt1BBMC.Text = CurrencyNameComboBox.Text
    End Sub

    Private Sub cmb1HL_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExchangeRateComboBox.SelectedIndexChanged
        txt1HL.Text = ExchangeRateComboBox.Text
    End Sub

End Class

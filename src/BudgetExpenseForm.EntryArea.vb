' Handles the entry area of a budget expense form. The user types a search text in txt1KMBH and
' presses Enter or double-clicks it. getValue then resolves a subject from tbyssyskm, either
' directly or through a ufrmShowtip picker. The double-click handler then loads budget figures and
' the budget period for that subject and the chosen budget object from tbyssysxm. Any change to
' the txt1KMBH text clears and hides the dependent fields, so every fill routine must set txt1KMBH
' before the fields that follow it. insData finally copies the entry fields into a new row of a
' table in edtForm.Mainds.
Imports MicoLibrary
Imports MicoLibrary.sysUtils
Imports System.Data.OleDb
Partial Public Class BudgetExpenseForm
    Inherits ufrmMore

#Region "录入区"

    'txt1KMBH 科目
#Region "txt1KMBH-科目"

    ''' <summary>
    ''' Turns an ID text into a plain integer string for splicing into SQL, and text that is not a
    ''' whole number becomes "0". Callers append the result after a literal 0, so "12" yields
    ''' "=012", which SQL reads as 12, and a bad value yields "=00".
    ''' </summary>
    Private Function sqlID(ByVal strID As String) As String
        Dim lngID As Long = 0
        Long.TryParse(readValue(strID, "").Trim, lngID)
        Return lngID.ToString(Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Clears the entry fields, counts the matching subjects and fills the fields from the single
    ''' match or from the picker. Returns True only when a subject was resolved.
    ''' </summary>
    Private Function getValue(ByVal strBH As String) As Boolean
        Dim subjectCount As String = "0"
        Dim recordID As Integer = 1
        txt1KMID.Text = "0"
        ' Assigning txt1KMBH here also fires txt1KMBH_TextChanged, which clears and hides the
        ' dependent fields.
        txt1KMBH.Text = ""
        txt1KMMC.Text = ""
        SubjectFullNameTextBox.Text = ""
        SubjectLevelTextBox.Text = 0
        txt1JF.Text = 0
        txt1DF.Text = 0
        ' Selects the default currency held in CurrencyLabel.Tag. IndexOf returns -1 when that
        ' code is not listed, which leaves no item selected.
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
        ' txt1KMMC was cleared above, so the search filter applies whenever strBH is non-empty. It
        ' matches code, name, full name or easycode. The sysbh clause keeps only rows that no row
        ' names in exp3, and only those with shjg=1. An empty strBH counts every such row.
        subjectCount = getFieldValue("tbyssyskm", "count(kmbh)", "where " &
                               IIf(txt1KMMC.Text = "" And strBH <> "", "(kmbh like N" & FormatLike(strBH.Trim, 3) & " or kmmc like N" & FormatLike(strBH.Trim, 3) & " or memo like N" & FormatLike(strBH.Trim, 3) & " or easycode like N" & FormatLike(strBH.Trim, 3) & ")", "(1=1)") &
                               " and (sysbh not in (select isnull(exp3,0) from tbyssyskm)) and isnull(shjg,0)=1")
        ' More than one match lets the user choose in a ufrmShowtip grid, whose column aliases are
        ' read back below.
        If CInt(subjectCount) > 1 Then
            Dim frmYssyskm As New ufrmShowtip
            frmYssyskm.thisCheck = False
            frmYssyskm.thisImport = True
            frmYssyskm.thisCondition = True
            frmYssyskm.thisFilter = ""
            frmYssyskm.thisSql("kmbh 科目代号,kmmc 科目,memo 全称,hswb 账期符号,hswbmc 预算账期," _
                                 & "easycode 助记码,convert(int,isnull(TMP5,0)) 级别,SYSBH", _
                                 IIf(txt1KMMC.Text = "" And strBH <> "", "(kmbh like N" & FormatLike(strBH.Trim, 3) & " or kmmc like N" & FormatLike(strBH.Trim, 3) & " or memo like N" & FormatLike(strBH.Trim, 3) & " or easycode like N" & FormatLike(strBH.Trim, 3) & ")", "(1=1)") _
                                 & " and (sysbh not in (select isnull(exp3,0) from tbyssyskm)) " _
                                 & IIf(BudgetObjectName.Text <> "", " and (sysbh in (select exp3 from tbyssysxm where dat07n=0" & sqlID(txt1KHID.Text) & " and isqmth=" & IIf(readValue(BudgetObjectCode.Tag, "") = "T", 1, 0) & ")) ", ""), _
                                 " order by KMBH") = "tbyssyskm"
            frmYssyskm.Tag = Me.Tag
            ' The picker returns its chosen rows in pubTempHash2, so rows from an earlier lookup
            ' are cleared first.
            pubTempHash2.Clear()
            frmYssyskm.ShowDialog()
            ' Each chosen row overwrites the fields, so with several selections the last one wins.
            For recordID = 1 To pubTempHash2.Count
                Dim dgvrMain As DataGridViewRow = pubTempHash2(recordID)
                ' The code goes first because setting it fires TextChanged, which resets the ID,
                ' name, level and currency. If the assignments below came earlier, they would be
                ' wiped.
                txt1KMBH.Text = dgvrMain.Cells("科目代号").Value.ToString.Trim
                txt1KMID.Text = dgvrMain.Cells("SYSBH").Value.ToString.Trim
                txt1KMMC.Text = dgvrMain.Cells("科目").Value.ToString.Trim
                SubjectFullNameTextBox.Text = dgvrMain.Cells("全称").Value.ToString.Trim
                SubjectLevelTextBox.Text = dgvrMain.Cells("级别").Value.ToString.Trim
                txt1DW.Text = ""
                If dgvrMain.Cells("账期符号").Value.ToString = "" Then
                    CurrencyComboBox.SelectedIndex = CurrencyComboBox.Items.IndexOf(CurrencyLabel.Tag.ToString.Trim)
                Else
                    CurrencyComboBox.SelectedIndex = CurrencyComboBox.Items.IndexOf(dgvrMain.Cells("账期符号").Value.ToString.Trim)
                End If
            Next

            ' True when at least one row was picked. Closing the picker without a choice leaves
            ' the cleared fields and returns False.
            Return pubTempHash2.Count >= 1
        ElseIf CInt(subjectCount) = 1 Then
            ' Exactly one match is read directly. The reads below rely on column order: 0 code, 1
            ' name, 2 full name, 3 currency, 5 dwzdw, 11 level, 14 SYSBH.
            ExecSQL("select kmbh,kmmc,memo,hswb,hswbmc,dwzdw" &
                       ",(case when isnull(ISKHWL,0)=1 then 'Y' else 'N' end) 客户往来" &
                       ",(case when isnull(ISGYSWL,0)=1 then 'Y' else 'N' end) 供商往来" &
                       ",(case when isnull(ISBMWL,0)=1 then 'Y' else 'N' end) 部门往来" &
                       ",(case when isnull(ISRYWL,0)=1 then 'Y' else 'N' end) 人员往来" &
                       ",(case when isnull(ISSJHS,0)=1 then 'Y' else 'N' end) 数量金额" &
                       ",convert(int,isnull(TMP5,0)) 级别" &
                       ",(case when isnull(ISCKWL,0)=1 then 'Y' else 'N' end) 仓库核算" &
                       ",(case when isnull(ISWLWL,0)=1 then 'Y' else 'N' end) 物料核算" &
                       ",SYSBH from tbyssyskm where " &
                       IIf(txt1KMMC.Text = "" And strBH <> "", "(kmbh like N" & FormatLike(strBH.Trim, 3) & " or kmmc like N" & FormatLike(strBH.Trim, 3) & " or memo like N" & FormatLike(strBH.Trim, 3) & " or easycode like N" & FormatLike(strBH.Trim, 3) & ")", "(1=1)") &
                       " and (sysbh not in (select isnull(exp3,0) from tbyssyskm)) and (isnull(shjg,0)=1)", True, pubRead1, True, Nothing)
            While pubRead1.Read
                txt1KMBH.Text = readValue(pubRead1.GetValue(0), "").Trim
                txt1KMID.Text = readValue(pubRead1.GetValue(14), "").Trim
                txt1KMMC.Text = readValue(pubRead1.GetValue(1), "").Trim
                SubjectFullNameTextBox.Text = readValue(pubRead1.GetValue(2), "").Trim
                SubjectLevelTextBox.Text = readValue(pubRead1.GetValue(11), "").Trim
                txt1DW.Text = readValue(pubRead1.GetValue(5), "").Trim
                ' A subject with no currency of its own falls back to the default code in
                ' CurrencyLabel.Tag.
                If readValue(pubRead1.GetValue(3), "").ToString = "" Then
                    CurrencyComboBox.SelectedIndex = CurrencyComboBox.Items.IndexOf(CurrencyLabel.Tag.ToString.Trim)
                Else
                    CurrencyComboBox.SelectedIndex = CurrencyComboBox.Items.IndexOf(readValue(pubRead1.GetValue(3), "").ToString.Trim)
                End If
            End While
            ' Success means a non-zero ID was read into txt1KMID.
            Return txt1KMID.Text.Trim <> "0" And txt1KMID.Text.Trim <> ""
        End If
        ' No match (count 0) returns False with all fields left cleared.
        Return False
    End Function

    ''' <summary>
    ''' The three currency combos are parallel lists, so copying the index keeps name and rate
    ''' aligned with the code. Their own handlers then copy the text into txt1BBMC and txt1HL.
    ''' </summary>
    Private Sub cmbBB_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CurrencyComboBox.SelectedIndexChanged
        CurrencyNameComboBox.SelectedIndex = CurrencyComboBox.SelectedIndex
        ExchangeRateComboBox.SelectedIndex = CurrencyComboBox.SelectedIndex
    End Sub

    Private Sub cmb1BBMC_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CurrencyNameComboBox.SelectedIndexChanged
        txt1BBMC.Text = CurrencyNameComboBox.Text
    End Sub

    Private Sub cmb1HL_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ExchangeRateComboBox.SelectedIndexChanged
        txt1HL.Text = ExchangeRateComboBox.Text
    End Sub

    ''' <summary>
    ''' Enter runs only the lookup, without the budget-figure queries of the double-click handler.
    ''' </summary>
    Private Sub txt1KMBH_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txt1KMBH.KeyDown
        If e.KeyCode = Keys.Enter Then getValue(txt1KMBH.Text.Trim)
    End Sub

    ''' <summary>
    ''' Reminds the user on each key press that this field is filled by double-clicking.
    ''' </summary>
    Private Sub txt1KMBH_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt1KMBH.KeyPress
        MsgBox(readValue("请双击本栏位选择输入！", ShowTyp))
    End Sub

    ''' <summary>
    ''' Runs the lookup and, only when both a budget object ID and a name are present, loads the
    ''' figures. Each of the six queries uses the same filter, pairing the subject ID in EXP3 with
    ''' the object ID in DAT07N.
    ''' </summary>
    Private Sub txt1KMBH_DoubleClick(sender As System.Object, e As System.EventArgs) Handles txt1KMBH.DoubleClick
        If getValue(txt1KMBH.Text.Trim) Then
            If txt1KHID.Text <> "" And BudgetObjectName.Text <> "" Then
                txt1JBR.Text = readValue(getFieldValue("tbyssysxm", "EASYCODE", " where (isnull(EXP3,0)=0" & sqlID(txt1KMID.Text) & ") and (isnull(DAT07N,0)=0" & sqlID(txt1KHID.Text) & ")"), "")
                txt1SYYZ.Text = readValue(getFieldValue("tbyssysxm", "QTHSXM", " where (isnull(EXP3,0)=0" & sqlID(txt1KMID.Text) & ") and (isnull(DAT07N,0)=0" & sqlID(txt1KHID.Text) & ")"), "")
                BudgetPeriod.Text = readValue(getFieldValue("tbyssysxm", "cast(isnull(dwrate,0) as varchar)", " where (isnull(EXP3,0)=0" & sqlID(txt1KMID.Text) & ") and (isnull(DAT07N,0)=0" & sqlID(txt1KHID.Text) & ")"), "")
                ' The budget amount is DAT02 plus DAT11, and the amount already charged is DAT12.
                txt1YSJE.Text = readValue(getFieldValue("tbyssysxm", "cast((isnull(DAT02,0)+isnull(DAT11,0)) as float)", " where (isnull(EXP3,0)=0" & sqlID(txt1KMID.Text) & ") and (isnull(DAT07N,0)=0" & sqlID(txt1KHID.Text) & ")"), "")
                txt1YGZE.Text = readValue(getFieldValue("tbyssysxm", "cast(isnull(DAT12,0) as float)", " where (isnull(EXP3,0)=0" & sqlID(txt1KMID.Text) & ") and (isnull(DAT07N,0)=0" & sqlID(txt1KHID.Text) & ")"), "")
                ' The remaining amount equals txt1YSJE minus txt1YGZE: with DAT02 1000, DAT11 200
                ' and DAT12 300, the box shows 900.
                txt1SYYS.Text = readValue(getFieldValue("tbyssysxm", "cast((isnull(DAT02,0)+isnull(DAT11,0)-isnull(DAT12,0)) as float)", " where (isnull(EXP3,0)=0" & sqlID(txt1KMID.Text) & ") and (isnull(DAT07N,0)=0" & sqlID(txt1KHID.Text) & ")"), "")
                ' The length of the period text picks its display form. Four characters are shown
                ' with 年度预算 appended. Five are split into the first four, 年, the fifth character
                ' and 季度预算. Six become the first four, 年, the last two and 月份预算.
                If BudgetPeriod.Text.Length = 4 Then
                    PeriodDisplay.Text = BudgetPeriod.Text & readValue("年度预算", ShowTyp)
                ElseIf BudgetPeriod.Text.Length = 5 Then
                    PeriodDisplay.Text = BudgetPeriod.Text.Substring(0, 4) & readValue("年", ShowTyp) & BudgetPeriod.Text.Substring(4, 1) & "季度预算"
                ElseIf BudgetPeriod.Text.Length = 6 Then
                    PeriodDisplay.Text = BudgetPeriod.Text.Substring(0, 4) & readValue("年", ShowTyp) & BudgetPeriod.Text.Substring(4, 2) & "月份预算"
                Else
                    MsgBox(readValue("不能确定当前科目的预算期间，请在预算科目档中重新保存更新！", ShowTyp))
                    ' Clearing the code fires TextChanged, which wipes the subject and the figures
                    ' just loaded.
                    txt1KMBH.Text = ""
                    Exit Sub
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Any edit of the subject code makes the resolved subject stale. All dependent values go back
    ''' to empty or 0, and every optional group is hidden: currency, department, person, quantity,
    ''' supplier, warehouse and item.
    ''' </summary>
    Private Sub txt1KMBH_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt1KMBH.TextChanged
        txt1KMID.Text = "0"
        txt1KMMC.Text = ""
        SubjectFullNameTextBox.Text = ""
        SubjectLevelTextBox.Text = 0
        txt1JF.Text = 0
        txt1DF.Text = 0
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

        CurrencyLabel.Visible = False
        ExchangeRateLabel.Visible = False
        lbBBJE.Visible = False
        CurrencyComboBox.Visible = False
        CurrencyNameComboBox.Visible = False
        ExchangeRateComboBox.Visible = False
        txt1BBMC.Visible = False
        txt1HL.Visible = False
        txtBBJE.Visible = False
        DepartmentLabel.Visible = False
        txt1BMBH.Visible = False
        txt1BMID.Visible = False
        txt1BMMC.Visible = False
        PersonLabel.Visible = False
        txt1EMPNO.Visible = False
        txt1EMPNAM.Visible = False
        txt1EMPID.Visible = False

        QuantityLabel.Visible = False
        UnitPriceLabel.Visible = False
        txt1SL.Visible = False
        txt1DJ.Visible = False
        txt1DW.Visible = False

        SupplierLabel.Visible = False
        txt1GSBH.Visible = False
        txt1GSMC.Visible = False
        txt1GSID.Visible = False
        WarehouseLabel.Visible = False
        txt1CKBH.Visible = False
        txt1CKMC.Visible = False
        txt1CKID.Visible = False
        ItemLabel.Visible = False
        txt1WLNO.Visible = False
        txt1WLNAM.Visible = False
        txt1WLID.Visible = False
    End Sub

    ''' <summary>
    ''' Adds one detail row to edtForm.Mainds.Tables(strTab) from the current entry fields and
    ''' returns True.
    ''' </summary>
    Friend Function insData(ByVal strTab As String) As Boolean
        Dim dtrMain As DataRow
        ' With tag "F", the department comes from the tbyssysxm row that links the object and
        ' subject with isqmth 0. Otherwise the budget object itself is recorded as the department.
        ' An empty ID falls back to "0".
        If readValue(BudgetObjectCode.Tag, "") = "F" Then
            txt1BMBH.Text = readValue(getFieldValue("tbyssysxm", "typbh", "where (isnull(isqmth,0)=0) and isnull(dat07n,0)=0" & sqlID(txt1KHID.Text) & " and exp3=0" & sqlID(txt1KMID.Text)), "")
            txt1BMMC.Text = readValue(getFieldValue("tbyssysxm", "typnam", "where (isnull(isqmth,0)=0) and isnull(dat07n,0)=0" & sqlID(txt1KHID.Text) & " and exp3=0" & sqlID(txt1KMID.Text)), "")
            txt1BMID.Text = readValue(getFieldValue("tbyssysxm", "typid", "where (isnull(isqmth,0)=0) and isnull(dat07n,0)=0" & sqlID(txt1KHID.Text) & " and exp3=0" & sqlID(txt1KMID.Text)), "")
            txt1BMID.Text = IIf(txt1BMID.Text = "", "0", txt1BMID.Text)
        Else
            txt1BMBH.Text = readValue(BudgetObjectCode.Text, "")
            txt1BMMC.Text = readValue(BudgetObjectName.Text, "")
            txt1BMID.Text = readValue(txt1KHID.Text, "")
            txt1BMID.Text = IIf(txt1BMID.Text = "", "0", txt1BMID.Text)
        End If
        dtrMain = edtForm.Mainds.Tables(strTab).NewRow
        ' The sequence continues from the current count, so with 3 rows present the new row gets
        ' 4.
        dtrMain("XC") = edtForm.Mainds.Tables(strTab).Rows.Count + 1
        dtrMain("ZY") = SummaryCombo.Text.Trim
        dtrMain("KMID") = txt1KMID.Text.Trim
        dtrMain("KMBH") = txt1KMBH.Text.Trim
        dtrMain("KMMC") = txt1KMMC.Text.Trim
        dtrMain("KMQC") = SubjectFullNameTextBox.Text.Trim
        dtrMain("KMJB") = SubjectLevelTextBox.Text.Trim
        ' Only when myhashTab("BH") is "250021" do JF and DF go to JFE and DFE unchanged. Any
        ' other value swaps them.
        If myhashTab("BH") = "250021" Then
            dtrMain("JFE") = IIf(txt1JF.Text.Trim = "", "0", txt1JF.Text.Trim)
            dtrMain("DFE") = IIf(txt1DF.Text.Trim = "", "0", txt1DF.Text.Trim)
        Else
            dtrMain("JFE") = IIf(txt1DF.Text.Trim = "", "0", txt1DF.Text.Trim)
            dtrMain("DFE") = IIf(txt1JF.Text.Trim = "", "0", txt1JF.Text.Trim)
        End If
        dtrMain("BB") = CurrencyComboBox.Text.Trim
        dtrMain("BBMC") = txt1BBMC.Text.Trim
        ' Blank numeric boxes are stored as "0" rather than empty text.
        dtrMain("HL") = IIf(txt1HL.Text.Trim = "", "0", txt1HL.Text.Trim)
        dtrMain("BBJE") = IIf(txtBBJE.Text.Trim = "", "0", txtBBJE.Text.Trim)
        ' DW receives the budget period, not the unit text from txt1DW.
        dtrMain("DW") = BudgetPeriod.Text
        dtrMain("DJ") = IIf(txt1DJ.Text.Trim = "", "0", txt1DJ.Text.Trim)
        dtrMain("SL") = IIf(txt1SL.Text.Trim = "", "0", txt1SL.Text.Trim)

        dtrMain("KHID") = txt1KHID.Text.Trim
        dtrMain("KHBH") = BudgetObjectCode.Text.Trim
        dtrMain("KHJC") = BudgetObjectName.Text.Trim
        dtrMain("GSID") = txt1GSID.Text.Trim
        dtrMain("GSBH") = txt1GSBH.Text.Trim
        dtrMain("GSJC") = txt1GSMC.Text.Trim
        dtrMain("CKID") = txt1CKID.Text.Trim
        dtrMain("CKBH") = txt1CKBH.Text.Trim
        dtrMain("CKJC") = txt1CKMC.Text.Trim
        dtrMain("LPID") = txt1WLID.Text.Trim
        dtrMain("LPBH") = txt1WLNO.Text.Trim
        dtrMain("LPJC") = txt1WLNAM.Text.Trim
        dtrMain("BMID") = txt1BMID.Text.Trim
        dtrMain("BMBH") = txt1BMBH.Text.Trim
        dtrMain("BMMC") = txt1BMMC.Text.Trim
        dtrMain("EMPID") = txt1EMPID.Text.Trim
        dtrMain("EMPNO") = txt1EMPNO.Text.Trim
        dtrMain("EMPNAM") = txt1EMPNAM.Text.Trim
        dtrMain("JSFS") = SettlementMethodCombo.Text.Trim
        dtrMain("JSH") = txt1JSH.Text.Trim
        dtrMain("SM") = txt1MEMO.Text.Trim

        '应 用 金 额
        dtrMain("E1") = txt1YSJE.Text
        '挂 帐 金 额
        dtrMain("E2") = txt1YGZE.Text
        '剩 余 余 额
        dtrMain("E3") = txt1SYYS.Text
        '科 目 类 别 
        dtrMain("E4") = readValue(BudgetObjectCode.Tag, "").Trim
        dtrMain("JBRNAM") = txt1JBR.Text.Trim
        dtrMain("FPBILL") = txt1SYYZ.Text
        dtrMain("WLYW") = PeriodDisplay.Text

        ' The row is only added to the in-memory table, and nothing here writes to the database.
        edtForm.Mainds.Tables(strTab).Rows.Add(dtrMain)
        Return True
    End Function
#End Region

    ''' <summary>
    ''' Double-clicking the grid shows or hides the entry panel.
    ''' </summary>
    Private Sub dgvMain_DoubleClick(sender As System.Object, e As System.EventArgs) Handles dgvMain.DoubleClick
        InsertPanel.Visible = Not InsertPanel.Visible
    End Sub


    ''' <summary>
    ''' Enter reuses the double-click handler, passing the key arguments as its EventArgs.
    ''' </summary>
    Private Sub txt1KHBH_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles BudgetObjectCode.KeyDown
        If e.KeyCode = Keys.Enter Then
            txt1KHBH_DoubleClick(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Enter in the supplier code box runs its double-click handler.
    ''' </summary>
    Private Sub txt1GSBH_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txt1GSBH.KeyDown
        If e.KeyCode = Keys.Enter Then
            txt1GSBH_DoubleClick(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Enter in the item code box runs its double-click handler.
    ''' </summary>
    Private Sub txt1WLNO_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txt1WLNO.KeyDown
        If e.KeyCode = Keys.Enter Then
            txt1WLNO_DoubleClick(sender, e)
        End If
    End Sub
#End Region
End Class

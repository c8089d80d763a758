' Double-click pickers and the add-line button for a budget expense form. Each picker builds a
' column list and filter from the current text, opens a selection dialog, and copies the returned
' row into the form's code, name and id boxes. Employee, product and supplier lookups are limited
' to records linked to the chosen subject id in tbyssysxm. The budget-object lookup supplies the
' remaining budget, check mode and period that btnIns_Click later uses to validate and add a D1
' line. Results come back through shared sysUtils state (pubTempHash2 or pubStrTmp1-3), which each
' handler resets before showing its dialog and reads after it closes.
Imports MicoLibrary

Partial Public Class BudgetExpenseForm
    Inherits ufrmMore

    ''' <summary>
    ''' Lists in-service employees outside the 'away' department whose name or number matches the
    ''' typed text and whose SYSBH is linked to the current subject with TYPBH 'RY'. When a
    ''' department id is set (not empty and not "0"), only that department's staff are shown.
    ''' </summary>
    Private Sub txt1EMPNO_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt1EMPNO.DoubleClick
        Dim u1 As New ufrmShowtip()
        u1.thisCheck = False
        u1.thisImport = True '是否导入 
        u1.thisCondition = True  '对话框返回记录的条件 ，True 选中 False 反选
        u1.thisFilter = ""
        u1.thisSql("員工編號 工号,部門 部门,員工姓名 姓名,籍貫 籍贯,職務 职务,手機 手机,sysbh",
                   "(部門<>N'away') and (zzzt=N'在职') and ((員工姓名 like N" & sysUtils.FormatLike(txt1EMPNO.Text.Trim, 3) & ") or (員工編號 like N" & sysUtils.FormatLike(txt1EMPNO.Text.Trim, 3) & ")) and (SYSBH IN (select isnull(DAT07N,0) from tbyssysxm where (isnull(EXP3,0)=0" & ToIdLiteral(txt1KMID.Text) & ") and (TYPBH='RY') ))" & IIf(txt1BMID.Text = "" Or txt1BMID.Text = "0", "", " and (部門=N" & sysUtils.AddYh(txt1BMBH.Text.Trim, 3) & ")"), "order by 員工姓名") = "employees"
        u1.Tag = Me.Tag
        ' Cleared right before the dialog so that only rows chosen in this session are read back
        ' below.
        sysUtils.pubTempHash2.Clear()
        u1.ShowDialog()
        txt1EMPNO.Text = ""
        txt1EMPNAM.Text = ""
        ' Rows are read from index 1 to Count; if several come back, each overwrites the boxes and
        ' the last one wins, and with none the boxes stay empty. Setting txt1EMPNO.Text fires
        ' txt1EMPNO_TextChanged, which clears name and id, so those two must be assigned after the
        ' number.
        For rowno As Integer = 1 To sysUtils.pubTempHash2.Count
            Dim dr As DataGridViewRow = sysUtils.pubTempHash2.Item(rowno)
            txt1EMPNO.Text = dr.Cells("工号").Value.ToString
            txt1EMPNAM.Text = dr.Cells("姓名").Value.ToString
            txt1EMPID.Text = dr.Cells("SYSBH").Value.ToString
        Next
    End Sub

    ''' <summary>
    ''' pubStrTmp1 to pubStrTmp3 act as in/out slots: slot 3 carries the view name into the tree
    ''' dialog, and afterwards slot 1 holds the id, slot 2 the code and slot 3 the name.
    ''' </summary>
    Private Sub txt1CKBH_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt1CKMC.DoubleClick, txt1CKBH.DoubleClick
        sysUtils.pubStrTmp1 = ""
        sysUtils.pubStrTmp2 = ""
        sysUtils.pubStrTmp3 = "vdepartments"


        Dim u1 As New ufrmTreedlg
        u1.ShowDialog()


        ' An empty slot 1 after closing means nothing was picked, so the current warehouse fields
        ' are left unchanged.
        If sysUtils.pubStrTmp1 <> "" Then
            txt1CKID.Text = sysUtils.pubStrTmp1
            txt1CKBH.Text = sysUtils.pubStrTmp2
            txt1CKMC.Text = sysUtils.pubStrTmp3
        End If
    End Sub

    ''' <summary>
    ''' Matches the typed text against product code, name, type or easy code, skips rows flagged in
    ''' 幽靈, and keeps only products linked to the subject with TYPBH 'WL'.
    ''' </summary>
    Private Sub txt1WLNO_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt1WLNO.DoubleClick
        Dim u1 As New ufrmShowtip()
        u1.thisCheck = False
        u1.thisImport = True '是否导入 
        u1.thisCondition = True  '对话框返回记录的条件 ，True 选中 False 反选
        u1.thisFilter = ""
        u1.thisSql("料品編號 品号,料品名稱 品名,產品類型 规格,ZUNIT1 单位,EASYCODE 助记码,SYSBH",
                   "(isnull(幽靈,0)=0) and ((料品編號 like N" & sysUtils.FormatLike(txt1WLNO.Text.Trim, 3) & ") or (料品名稱 like N" & sysUtils.FormatLike(txt1WLNO.Text.Trim, 3) & ") or (產品類型 like N" & sysUtils.FormatLike(txt1WLNO.Text.Trim, 3) & ") or (EASYCODE like N" & sysUtils.FormatLike(txt1WLNO.Text.Trim, 3) & ")) and (SYSBH IN (select isnull(DAT07N,0) from tbyssysxm where (isnull(EXP3,0)=0" & ToIdLiteral(txt1KMID.Text) & ") and (TYPBH='WL') ))", "order by 料品編號") = "products"
        u1.Tag = Me.Tag
        sysUtils.pubTempHash2.Clear()
        u1.ShowDialog()
        ' The id is reset to "0" before reading, so a cancelled pick leaves no stale product id.
        txt1WLID.Text = "0"
        txt1WLNO.Text = ""
        txt1WLNAM.Text = ""
        For rowno As Integer = 1 To sysUtils.pubTempHash2.Count
            Dim dr As DataGridViewRow = sysUtils.pubTempHash2.Item(rowno)
            txt1WLNO.Text = dr.Cells("品号").Value.ToString
            txt1WLNAM.Text = dr.Cells("品名").Value.ToString
            txt1WLID.Text = dr.Cells("SYSBH").Value.ToString
        Next
    End Sub

    ''' <summary>
    ''' Opens the settlement-type editor, then reloads SettlementMethodCombo from tbsystyp so that
    ''' entries added or changed in the dialog appear at once.
    ''' </summary>
    Private Sub btnJS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnJS.Click
        Dim u1 As New ufrmType
        u1.SQLF = sysUtils.readValue("财务结算", sysUtils.ShowTyp)
        u1.COL1 = sysUtils.readValue("备注", sysUtils.ShowTyp)
        u1.COL2 = sysUtils.readValue("说明1", sysUtils.ShowTyp)
        u1.COL3 = sysUtils.readValue("说明2", sysUtils.ShowTyp)
        u1.Tag = "100100"
        u1.ShowDialog()
        sysUtils.getFieldValues("tbsystyp", "val", "where kind=N'财务结算'", True, sysUtils.pubTempHash2, SettlementMethodCombo)
    End Sub

    Private Sub btnIns_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIns.Click
        ' Required fields are the budget object name and id, a subject id other than 0, the
        ' summary, a nonzero amount and a budget period.
        If BudgetObjectName.Text = "" Or txt1KHID.Text = "" Or txt1KMID.Text = "" Or txt1KMID.Text = "0" Or SummaryCombo.Text.Trim = "" Or txt1DF.Text = "" Or txt1DF.Text.Trim = "0" Or BudgetPeriod.Text = "" Then
            MsgBox(sysUtils.readValue("报销对象、费用科目、摘要用途、报销金额等项目必填！", sysUtils.ShowTyp), MsgBoxStyle.OkOnly, sysUtils.readValue("提示", sysUtils.ShowTyp))
            Exit Sub

        End If
        ' The remaining-budget check applies only when the form's BH entry is 250021.
        If myhashTab.Item("BH") = "250021" Then
            ' Sums unposted DGZ amounts for this object and subject; isqmth is 0 when the object
            ' was picked as a non-department object (Tag "F") and 1 otherwise.
            Dim wgzsy As String = sysUtils.getFieldValue("vtbyssysxmye", "sum(isnull(DGZ,0))", "where dat07n=" & ToIdLiteral(txt1KHID.Text) & " and (isnull(exp3,0)=" & ToIdLiteral(txt1KMID.Text) & ") and isqmth=" & IIf(sysUtils.readValue(BudgetObjectCode.Tag, "") = "F", 0, 1))

            ' Blank values count as 0. For example, remaining 1000, this amount 300 and unposted
            ' 800 gives 1000 < 1100, so the check mode taken from the picker's 报销验证 column decides
            ' whether to ask or to refuse. Any other mode lets the line through.
            If CDbl(IIf(txt1SYYS.Text = "", "0", txt1SYYS.Text)) < CDbl(IIf(txt1DF.Text = "", "0", txt1DF.Text)) + CDbl(IIf(wgzsy = "", "0", wgzsy)) Then
                If txt1JBR.Text = "超预算提醒" Then
                    If MsgBox(sysUtils.readValue("剩余预算不足，是否继续？剩余预算:" & txt1SYYS.Text & " 未过账报销:" & wgzsy, sysUtils.ShowTyp), MsgBoxStyle.YesNo, sysUtils.readValue("提醒", sysUtils.ShowTyp)) = MsgBoxResult.Yes Then
                    Else
                        Exit Sub
                    End If
                ElseIf txt1JBR.Text = "超预算拒绝" Then
                    MsgBox(sysUtils.readValue("剩余预算不足，操作被拒绝！剩余预算:" & txt1SYYS.Text & " 未过账报销:" & wgzsy, sysUtils.ShowTyp), MsgBoxStyle.OkOnly, sysUtils.readValue("提示", sysUtils.ShowTyp))
                    Exit Sub

                End If
            End If
        End If

        ' Rows are late-bound Objects. Deleted rows are skipped because reading a deleted
        ' DataRow's current values throws.
        For Each dr As Object In edtForm.Mainds.Tables("D1").Rows
            If dr.RowState = DataRowState.Deleted Then
                Continue For
            End If
            ' A line counts as a duplicate when subject id, object id and department flag (E4) all
            ' match an existing line.
            If dr.Item("KMID") = sysUtils.readValue(txt1KMID.Text, "") And dr.Item("KHID") = sysUtils.readValue(txt1KHID.Text, "") And dr.Item("E4") = sysUtils.readValue(BudgetObjectCode.Tag, "") Then
                MsgBox(sysUtils.readValue("同一个预算对象的预算科目在同一张单据中不允许重复！", sysUtils.ShowTyp), MsgBoxStyle.OkOnly, sysUtils.readValue("提示", sysUtils.ShowTyp))
                Exit Sub
            End If

        Next
        insData("D1")


        ' After inserting, the debit and credit totals are recomputed over all D1 rows, and the
        ' subject code is cleared and focused for the next entry.
        txtXX.Text = sysUtils.readValue(DsMain.Tables("D1").Compute("sum(DFE)", ""), "")
        txtJFE.Text = sysUtils.readValue(DsMain.Tables("D1").Compute("sum(JFE)", ""), "")
        txt1KMBH.Text = ""
        txt1KMBH.Focus()
    End Sub
    ''' <summary>
    ''' With no subject name, every department and employee is listed with placeholder budget
    ''' columns. Once a subject is chosen, only budget objects linked to it are listed, with their
    ''' budget, posted and remaining amounts. In that case the typed code filters on KMBH or KMMC
    ''' only while the object name is empty.
    ''' </summary>
    Private Sub txt1KHBH_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles BudgetObjectCode.DoubleClick
        Dim u1 As New ufrmShowtip()
        u1.thisCheck = False
        u1.thisImport = True '是否导入 
        u1.thisCondition = True  '对话框返回记录的条件 ，True 选中 False 反选
        u1.thisFilter = ""
        If txt1KMMC.Text = "" Then
            u1.thisSql("empbh 编号,empmc 预算对象,(case when isnull(xz,'')='部门预算' then 'T' else 'F' end) 部门对象,'' 预算期间,BMMC 所属部门,'' 报销验证,'' 使用原则,0 预算金额,0 已过账金额,0 剩余预算,empid SYSBH",
                       "", " order by bmid,bmbh,empbh") = "vTbysdeptandemp"
        Else
            u1.thisSql("KMBH 编号,KMMC 预算对象,(case when isnull(ISQMTH,0)=1 then 'T' else 'F' end) 部门对象,cast(isnull(dwrate,0) as varchar) 预算期间,TYPNAM 所属部门,EASYCODE 报销验证,QTHSXM 使用原则,cast((isnull(DAT02,0)+isnull(DAT11,0)) as float) 预算金额,cast(isnull(DAT12,0) as float) 已过账金额,cast((isnull(DAT02,0)+isnull(DAT11,0)-isnull(DAT12,0)) as float) 剩余预算,isnull(DAT07N,0) SYSBH",
                      IIf(BudgetObjectName.Text = "", "((KMBH like " & sysUtils.FormatLike(BudgetObjectCode.Text.Trim, 3) & ") or (KMMC like " & sysUtils.FormatLike(BudgetObjectCode.Text.Trim, 3) & "))", "(1=1)") & " and (SYSBH IN (select isnull(SYSBH,0) from tbyssysxm where (isnull(EXP3,0)=0" & ToIdLiteral(txt1KMID.Text) & ") ))", "order by KMBH") = "tbyssysxm"

        End If
        u1.Tag = Me.Tag
        sysUtils.pubTempHash2.Clear()
        u1.ShowDialog()
        ' Clearing the code fires BudgetObjectCode's TextChanged, which also blanks the name and
        ' id. Inside the loop the code is set first for the same reason.
        BudgetObjectCode.Text = ""
        BudgetObjectName.Text = ""
        txt1KHID.Text = 0
        For rowno As Integer = 1 To sysUtils.pubTempHash2.Count
            Dim dr As DataGridViewRow = sysUtils.pubTempHash2.Item(rowno)
            BudgetObjectCode.Text = dr.Cells("编号").Value.ToString
            ' Tag keeps the T/F department flag that btnIns_Click uses for the isqmth filter and
            ' the duplicate test.
            BudgetObjectCode.Tag = dr.Cells("部门对象").Value.ToString
            BudgetObjectName.Text = dr.Cells("预算对象").Value.ToString
            txt1JBR.Text = dr.Cells("报销验证").Value.ToString
            txt1SYYZ.Text = dr.Cells("使用原则").Value.ToString
            BudgetPeriod.Text = dr.Cells("预算期间").Value.ToString
            txt1YSJE.Text = dr.Cells("预算金额").Value.ToString
            txt1YGZE.Text = dr.Cells("已过账金额").Value.ToString
            txt1SYYS.Text = dr.Cells("剩余预算").Value.ToString
            txt1KHID.Text = dr.Cells("SYSBH").Value.ToString
            ' The period's length selects its kind: 4 characters is a yearly budget, 5 is a
            ' four-digit year plus one quarter digit, and 6 is a year plus a two-digit month, each
            ' joined with 年 and a suffix.
            If BudgetPeriod.Text.Length = 4 Then
                PeriodDisplay.Text = BudgetPeriod.Text & sysUtils.readValue("年度预算", sysUtils.ShowTyp)
            ElseIf BudgetPeriod.Text.Length = 5 Then
                PeriodDisplay.Text = BudgetPeriod.Text.Substring(0, 4) & sysUtils.readValue("年", sysUtils.ShowTyp) & BudgetPeriod.Text.Substring(4, 1) & "季度预算"
            ElseIf BudgetPeriod.Text.Length = 6 Then
                PeriodDisplay.Text = BudgetPeriod.Text.Substring(0, 4) & sysUtils.readValue("年", sysUtils.ShowTyp) & BudgetPeriod.Text.Substring(4, 2) & "月份预算"
            Else
                ' Any other length is an error only when a subject is chosen; the subject code is
                ' cleared and the handler returns with the already-copied fields left in place.
                If txt1KMMC.Text <> "" Then
                    MsgBox(sysUtils.readValue("不能确定当前科目的预算期间，请在预算科目档中重新保存更新！", sysUtils.ShowTyp))
                    txt1KMBH.Text = ""
                    Exit Sub
                End If
            End If


        Next


    End Sub
    ''' <summary>
    ''' Suppliers match on code or short name and must be linked to the subject with TYPBH 'GS'.
    ''' </summary>
    Private Sub txt1GSBH_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt1GSBH.DoubleClick
        Dim u1 As New ufrmShowtip()
        u1.thisCheck = False
        u1.thisImport = True '是否导入 
        u1.thisCondition = True  '对话框返回记录的条件 ，True 选中 False 反选
        u1.thisFilter = ""
        u1.thisSql("供商編號 供商编号,供商簡稱 供商简称,sysbh",
                   "((供商編號 like " & sysUtils.FormatLike(txt1GSBH.Text.Trim, 3) & ") or (供商簡稱 like " & sysUtils.FormatLike(txt1GSBH.Text.Trim, 3) & ")) and (SYSBH IN (select isnull(DAT07N,0) from tbyssysxm where (isnull(EXP3,0)=0" & ToIdLiteral(txt1KMID.Text) & ") and (TYPBH='GS') ))", "order by 供商編號") = "suppliers"

        u1.Tag = Me.Tag
        sysUtils.pubTempHash2.Clear()
        u1.ShowDialog()
        txt1GSBH.Text = ""
        txt1GSMC.Text = ""
        txt1GSID.Text = 0
        ' The code is set before name and id because txt1GSBH_TextChanged clears both.
        For rowno As Integer = 1 To sysUtils.pubTempHash2.Count
            Dim dr As DataGridViewRow = sysUtils.pubTempHash2.Item(rowno)

            txt1GSBH.Text = dr.Cells("供商编号").Value.ToString
            txt1GSMC.Text = dr.Cells("供商简称").Value.ToString
            txt1GSID.Text = dr.Cells("SYSBH").Value.ToString
        Next
    End Sub

    ''' <summary>
    ''' Any edit to the code invalidates the picked object, so name and id are reset; txt1KHID
    ''' becomes "0" through implicit conversion.
    ''' </summary>
    Private Sub txt1KHBH_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BudgetObjectCode.TextChanged
        BudgetObjectName.Text = ""
        txt1KHID.Text = 0
    End Sub
    ''' <summary>
    ''' Editing the supplier code drops the previously picked name and id.
    ''' </summary>
    Private Sub txt1GSBH_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt1GSBH.TextChanged
        txt1GSMC.Text = ""
        txt1GSID.Text = 0
    End Sub

    ''' <summary>
    ''' Editing the employee number drops the previously picked name and id.
    ''' </summary>
    Private Sub txt1EMPNO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt1EMPNO.TextChanged
        txt1EMPNAM.Text = ""

        txt1EMPID.Text = 0
    End Sub

    ''' <summary>
    ''' Turns a text id into a digits-only literal for the SQL strings: " 42 " gives "42", while
    ''' text that is not a whole number, or Nothing, gives "0". Callers append it after "=0", so id
    ''' 15 yields "=015", which SQL reads as 15, and a bad id yields "=00".
    ''' </summary>
    Private Function ToIdLiteral(ByVal value As String) As String
        Dim id As Long
        If Long.TryParse(If(value, "").Trim, id) Then
            Return id.ToString(System.Globalization.CultureInfo.InvariantCulture)
        End If
        Return "0"
    End Function

End Class

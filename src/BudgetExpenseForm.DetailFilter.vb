' Provides the lookup, filtering and totals behaviour for the detail part of the budget expense
' form. Double-clicking a code box opens a ufrmShowtip dialog modally, then reads the chosen rows
' back from the shared sysUtils.pubTempHash2, which is cleared before each dialog. The TextChanged
' handlers reset the linked name and id boxes, so each code box must be filled before its name and
' id. The small buttons reuse the double-click handlers, and the find, advanced and month-list
' clicks each add a totals row to the search table.
Imports MicoLibrary

Partial Public Class BudgetExpenseForm
    Inherits ufrmMore

#Region "自定义变量"

    ''' <summary>
    ''' 工号虚拟下拉(只在增加时和草稿时可用)
    ''' </summary>
    ''' <param name="intflag"></param>
    ''' <param name="strSour"></param>
    ''' <param name="strDest"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Overrides Function getImpcond(ByVal intflag As Integer, Optional ByVal strSour As String = "", Optional ByVal strDest As String = "") As String

        ' Flags 991 and 992 build the same condition. Any other flag adds no condition and returns
        ' an empty string.
        Dim strch As String = ""

        If intflag = 991 Then   '虚拟下拉
            ' The two tbcwparam values 'ysnownian' and 'ysnowyue' are joined and their spaces
            ' removed, so "X1" and " 2" become "X12". That string is then compared with the period
            ' box text.
            strch = sysUtils.readValue(sysUtils.getFieldValue("tbcwparam", "valstr", " where namstr='ysnownian'"), "")
            strch = strch & sysUtils.readValue(sysUtils.getFieldValue("tbcwparam", "valstr", " where namstr='ysnowyue'"), "")
            strch = strch.Replace(" ", "")
            ' The fragment starts with " and" so the caller can append it to an existing where
            ' clause.
            Return " and (" & sysUtils.AddYh(PeriodTextBox.Text.Trim, 3) & "=" & sysUtils.AddYh(strch.Trim, 3) & ") and 1=1"
        ElseIf intflag = 992 Then   '虚拟下拉
            strch = sysUtils.readValue(sysUtils.getFieldValue("tbcwparam", "valstr", " where namstr='ysnownian'"), "")
            strch = strch & sysUtils.readValue(sysUtils.getFieldValue("tbcwparam", "valstr", " where namstr='ysnowyue'"), "")
            strch = strch.Replace(" ", "")
            Return " and (" & sysUtils.AddYh(PeriodTextBox.Text.Trim, 3) & "=" & sysUtils.AddYh(strch.Trim, 3) & ") and 1=1"
        Else
            Return ""
        End If

    End Function

#End Region


    ''' <summary>
    ''' The key press only shows a prompt telling the user to double-click this field to choose a
    ''' value.
    ''' </summary>
    Private Sub txt1KMBH1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt1KMBH1.KeyPress
        MsgBox(sysUtils.readValue("请双击本栏位选择输入！", sysUtils.ShowTyp))
    End Sub

    Private Sub txt1KMBH1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt1KMBH1.DoubleClick
        Dim ufrmimp As New ufrmShowtip
        ufrmimp.thisCheck = False
        ufrmimp.thisImport = True
        ufrmimp.thisCondition = True
        ufrmimp.thisFilter = ""

        ' thisSql takes the select list, where clause and order as arguments, and the table name
        ' is the value assigned to it. The typed text is matched against code, name, full name and
        ' mnemonic code as N-prefixed literals. Subjects whose SYSBH appears in any exp3 of
        ' tbyssyskm are excluded. The column aliases are the keys read back below.
        ufrmimp.thisSql("kmbh 科目代号,kmmc 科目,memo 全称,hswb 账期符号,hswbmc 预算账期,easycode 助记码,SYSBH", "((kmbh like N" & _
        sysUtils.FormatLike(txt1KMBH1.Text.Trim, 3) & " or kmmc like N" & _
        sysUtils.FormatLike(txt1KMBH1.Text.Trim, 3) & " or memo like N" & _
        sysUtils.FormatLike(txt1KMBH1.Text.Trim, 3) & " or easycode like N" & _
        sysUtils.FormatLike(txt1KMBH1.Text.Trim, 3) & ") and (sysbh not in (select isnull(exp3,0) from tbyssyskm)) )", _
        " order by KMBH") = "tbyssyskm"

        ufrmimp.Tag = Me.Tag

        ' pubTempHash2 is shared, so it is cleared here so that only rows chosen in this dialog
        ' are read afterwards.
        sysUtils.pubTempHash2.Clear()

        ufrmimp.ShowDialog()
        ' The three boxes are reset so that cancelling the dialog or choosing nothing leaves an
        ' empty code, an empty name and id 0.
        txt1KMBH1.Text = "" : txt1KMMC1.Text = "" : txt1KMID1.Text = 0
        Dim dr As System.Windows.Forms.DataGridViewRow

        ' Items are read by index from 1 to Count. If several rows were chosen, each one
        ' overwrites the boxes and the last one stays.
        For i As Integer = 1 To sysUtils.pubTempHash2.Count
            dr = sysUtils.pubTempHash2.Item(i)

            ' The code is set first because its TextChanged handler clears the name and id.
            ' Setting it after them would wipe them out.
            txt1KMBH1.Text = dr.Cells.Item("科目代号").Value.ToString().Trim()
            txt1KMMC1.Text = dr.Cells.Item("科目").Value.ToString().Trim()
            txt1KMID1.Text = dr.Cells.Item("SYSBH").Value.ToString().Trim()

        Next


    End Sub

    ''' <summary>
    ''' Any edit to the code makes the old subject id and name invalid, so both are reset.
    ''' </summary>
    Private Sub txt1KMBH1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt1KMBH1.TextChanged
        txt1KMID1.Text = "0" : txt1KMMC1.Text = ""
    End Sub

    ''' <summary>
    ''' 当部门发生改变时，员工需要清空（部门-员工级联关系）
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txt1KHBH1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt1KHBH1.TextChanged
        ' The Tag holds the department flag from the lookup. It is cleared here along with the id
        ' and name.
        txt1KHID1.Text = "0"
        txt1KHMC1.Text = ""
        txt1KHBH1.Tag = ""
    End Sub


    Private Sub txt1KHBH1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt1KHBH1.DoubleClick

        Dim ufrmimp As New ufrmShowtip
        ufrmimp.thisCheck = False
        ufrmimp.thisImport = True
        ufrmimp.thisCondition = True
        ufrmimp.thisFilter = ""

        ' The constant columns only shape the dialog's grid. The department column is 'T' when xz
        ' equals '部门预算' and 'F' otherwise. No where condition is given, and rows are ordered by
        ' department and then by employee code.
        ufrmimp.thisSql("empbh 编号,empmc 预算对象,(case when isnull(xz,'')='部门预算' then 'T' else 'F' end) 部门对象,'' 预算期间,BMMC 所属部门,'' 报销验证,'' 使用原则,0 预算金额,0 已过账金额,0 剩余预算,empid SYSBH", "", " order by bmid,bmbh,empbh") = "vTbysdeptandemp"

        ufrmimp.Tag = Me.Tag
        sysUtils.pubTempHash2.Clear()
        ufrmimp.ShowDialog()
        txt1KHBH1.Text = "" : txt1KHMC1.Text = "" : txt1KHID1.Text = 0


        Dim dr As System.Windows.Forms.DataGridViewRow

        For i As Integer = 1 To sysUtils.pubTempHash2.Count
            dr = sysUtils.pubTempHash2.Item(i)

            ' The code goes first because its TextChanged handler clears the Tag, name and id. The
            ' Tag is then set to the 'T'/'F' flag.
            txt1KHBH1.Text = dr.Cells.Item("编号").Value.ToString()
            txt1KHBH1.Tag = dr.Cells.Item("部门对象").Value.ToString()
            txt1KHMC1.Text = dr.Cells.Item("预算对象").Value.ToString()
            txt1KHID1.Text = dr.Cells.Item("SYSBH").Value.ToString()
        Next

    End Sub

    Private Sub addCount()
        ' An empty result gets no totals row.
        If edtForm.Mainds.Tables.Item(myhashTab("SEARCHTABNAM").ToString).Rows.Count <= 0 Then
            Return
        End If

        ' From here on a failing column assignment is skipped and the rest still runs, so the row
        ' is added even if the table lacks some of these columns.
        On Error Resume Next

        Dim dr As DataRow = edtForm.Mainds.Tables.Item(myhashTab("SEARCHTABNAM").ToString.Trim).NewRow()

        ' The marker date "∑" and the -1 ids set the totals row apart from real voucher lines.
        dr.Item("PZRQ") = "∑"
        dr.Item("PZBH") = ""
        dr.Item("XC") = 0
        dr.Item("KHJC") = ""
        dr.Item("KHBH") = ""
        dr.Item("ZY") = "合计"
        dr.Item("ITEMID") = 0
        dr.Item("BH") = 0 ' Integer  --凭证明细序号
        dr.Item("KHID") = -1 ' Integer     --  科目DI
        dr.Item("BMID") = -1 '   Integer   --部门ID
        dr.Item("EMPID") = -1 '   Integer   --员工ID
        dr.Item("KMID") = -1 '   Integer   --会计科目
        dr.Item("YWBILLID") = -1 '   Integer   --业务单号
        dr.Item("GSID") = 0 ' Integer      --  外键  供需单位
        dr.Item("CKID") = 0 ' Integer      --  外键  存货信息
        dr.Item("LPID") = 0 ' Integer      --  外键  联票信息
        dr.Item("KMBH") = ""
        dr.Item("KMMC") = ""
        dr.Item("KMQC") = ""
        dr.Item("KMJB") = -1 ' smallint     --  科目级别
        dr.Item("HL") = 0 ' --  汇率
        dr.Item("SL") = 0 ' Double    --   数量
        dr.Item("DJ") = 0 ' Double    --   单价
        dr.Item("SHJG") = 0 ' Double    --   售货价格 所有金额都是含税的
        dr.Item("FHJG") = 0 ' Double    --   付货价格
        dr.Item("GZJG") = 0 ' Double  	 --    工资价格
        ' Compute sums JFE over the rows already in the table, before this row is added, so the
        ' total does not include itself. If readValue yields an empty string, "0" is stored
        ' instead.
        dr.Item("JFE") = IIf(sysUtils.readValue(edtForm.Mainds.Tables.Item(myhashTab("SEARCHTABNAM").ToString.Trim()).Compute("sum(JFE)", ""), "") = "", "0", sysUtils.readValue(edtForm.Mainds.Tables.Item(myhashTab("SEARCHTABNAM").ToString.Trim()).Compute("sum(JFE)", ""), "")) '	'借方金额
        dr.Item("DFE") = IIf(sysUtils.readValue(edtForm.Mainds.Tables.Item(myhashTab("SEARCHTABNAM").ToString.Trim()).Compute("sum(DFE)", ""), "") = "", "0", sysUtils.readValue(edtForm.Mainds.Tables.Item(myhashTab("SEARCHTABNAM").ToString.Trim()).Compute("sum(DFE)", ""), "")) '   '贷方金额

        ' The totals row is appended last, after every column is filled.
        edtForm.Mainds.Tables.Item(myhashTab("SEARCHTABNAM").ToString.Trim()).Rows.Add(dr)

    End Sub


    Private Sub btnFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDetFind.Click
        addCount()
    End Sub


    Private Sub btnAdvance_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDetAdv.Click
        addCount()
    End Sub


    Private Sub lvList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvMonth.Click
        addCount()
    End Sub


    Private Sub txtEMPNO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEMPNO.KeyPress
        MsgBox(sysUtils.readValue("请双击选择报销人！", sysUtils.ShowTyp))
    End Sub

    Private Sub txt1KHBH_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles BudgetObjectCode.KeyPress
        MsgBox(sysUtils.readValue("请双击本栏位选择输入！", sysUtils.ShowTyp))
    End Sub


    Private Sub txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt1DF.KeyPress
        ' A second "." or "-" is rejected when the box already has one, so with "12.5" another "."
        ' is blocked.
        If e.KeyChar.ToString().Trim() = "." And DirectCast(sender, System.Windows.Forms.TextBox).Text.IndexOf(".") >= 0 Then
            e.Handled = True
            Return
        End If
        If e.KeyChar.ToString().Trim() = "-" And DirectCast(sender, System.Windows.Forms.TextBox).Text.IndexOf("-") >= 0 Then
            e.Handled = True
            Return
        End If
        ' Only digits, ".", "-" and backspace get through. A typed space trims to an empty string
        ' and is rejected.
        If IsNumeric(e.KeyChar) Or e.KeyChar.ToString().Trim() = "." Or e.KeyChar = vbBack Or e.KeyChar.ToString().Trim() = "-" Then
            e.Handled = False
        Else
            e.Handled = True
        End If


    End Sub


    ''' <summary>
    ''' 选择和草稿的时候才可用 虚拟下拉
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnXkm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnXkm.Click
        ' The text is cleared first so the lookup's LIKE filters are built from an empty search
        ' text rather than from the current code.
        txt1KMBH1.Text = ""
        txt1KMBH1_DoubleClick(txt1KMBH1, e)
    End Sub

    ''' <summary>
    ''' 选择和草稿的时候才可用 虚拟下拉
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnXbxr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnXbxr.Click
        ' Reuses the employee double-click lookup without clearing the box first.
        txtEMPNO_DoubleClick(txtEMPNO, e)
    End Sub

    ''' <summary>
    ''' 删除当前行  -按钮
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnDelrow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelrow.Click
        ' Deleting works only while the main tab is selected.
        If tabEdit.SelectedTab Is tabMain Then
            '凭证头
            If grdEdit1.CurrentRow IsNot Nothing Then
                ' The bound DataRowView is deleted, and then grdDoubleClick runs with the same
                ' sender and arguments.
                CType(grdEdit1.CurrentRow.DataBoundItem, DataRowView).Delete()
                grdDoubleClick(sender, e)
            Else
                MsgBox(sysUtils.readValue("请点击要删除的行以后再删除", sysUtils.ShowTyp))
            End If
        End If
    End Sub

    ''' <summary>
    ''' InsertPanel 显示改动时 btnClsOne开始+-号改变  按钮
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub pnlINS_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles InsertPanel.VisibleChanged
        ' The toggle button shows only while the insert panel is hidden, so the two never appear
        ' together.
        btnClsone.Visible = Not InsertPanel.Visible
    End Sub

    ''' <summary>
    '''  +-改变时实现效果
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnCancellr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancellr.Click
        ' The insert panel is hidden and the toggle button shown directly. The VisibleChanged
        ' handler sets the same state.
        InsertPanel.Visible = False
        btnClsone.Visible = True

    End Sub

    Private Sub btnClsone_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClsone.Click
        ' Toggles the panel and always switches back to the main tab.
        InsertPanel.Visible = Not InsertPanel.Visible
        tabEdit.SelectedTab = tabMain
    End Sub


    ''' <summary>
    ''' 增加行时-借方部门双击实现效果
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnXdx_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnXdx.Click
        ' Passes BudgetObjectCode as the sender to the budget-object double-click handler.
        txt1KHBH_DoubleClick(BudgetObjectCode, e)
    End Sub

    ''' <summary>
    ''' 增加行时  借方预算科目双击事件实现效果
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnXyskm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnXyskm.Click
        ' Runs the budget subject lookup for txt1KMBH without clearing its text.
        txt1KMBH_DoubleClick(txt1KMBH, e)

    End Sub


    ''' <summary>
    ''' 只在<<增加>>showList 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn1Xdx_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn1Xdx.Click
        ' Clearing the code also resets the id, name and Tag through TextChanged before the lookup
        ' opens.
        txt1KHBH1.Text = ""
        txt1KHBH1_DoubleClick(txt1KHBH1, e)

    End Sub

End Class

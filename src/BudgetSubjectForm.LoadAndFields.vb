Imports MicoLibrary
Imports MicoLibrary.sysUtils

Partial Public Class BudgetSubjectForm
    Inherits ufrmTabOne

    ''' <summary>
    ''' Adapter for the detail rows. initGrid points its four commands at pubConn, and SysbhClick
    ''' swaps its select text each time it reloads DETTAB1 for the current subject. It is kept apart
    ''' from adtMain, which is used only once in the Shown handler to create the empty DETTAB1
    ''' schema.
    ''' </summary>
    Private WithEvents adpMain As System.Data.OleDb.OleDbDataAdapter

    ''' <summary>
    ''' Several of these lists are filled in parallel so that equal indexes match: balance direction
    ''' pairs with progress code, period name with period code, and type name with type code and
    ''' type id. The SelectedIndexChanged handlers below copy indexes between them, so both lists in
    ''' a pair must be built in the same order. oRefresh calls this method again, and the Clear
    ''' calls stop items from piling up.
    ''' </summary>
    Private Sub BudgetSubjectForm_Load(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs) Handles MyBase.Load
        BalanceDirectionCombo.Items.Clear()
        ProgressCodeCombo.Items.Clear()
        ' Debit sits at index 0 and credit at index 1, so cmbYEFX_SelectedIndexChanged maps debit
        ' to progress code "0" and credit to "1".
        BalanceDirectionCombo.Items.Add(sysUtils.readValue("借方", sysUtils.ShowTyp))
        BalanceDirectionCombo.Items.Add(sysUtils.readValue("贷方", sysUtils.ShowTyp))
        ProgressCodeCombo.Items.Add(sysUtils.readValue("0", sysUtils.ShowTyp))
        ProgressCodeCombo.Items.Add(sysUtils.readValue("1", sysUtils.ShowTyp))

        BudgetMethodCombo.Items.Clear()
        BudgetMethodCombo.Items.Add(sysUtils.readValue("零基预算法", sysUtils.ShowTyp))
        BudgetMethodCombo.Items.Add(sysUtils.readValue("增量预算法", sysUtils.ShowTyp))
        BudgetMethodCombo.Items.Add(sysUtils.readValue("固定预算法", sysUtils.ShowTyp))
        BudgetMethodCombo.Items.Add(sysUtils.readValue("弹性预算法", sysUtils.ShowTyp))
        BudgetMethodCombo.Items.Add(sysUtils.readValue("定期预算法", sysUtils.ShowTyp))
        BudgetMethodCombo.Items.Add(sysUtils.readValue("滚动预算法", sysUtils.ShowTyp))
        BudgetMethodCombo.Items.Add(sysUtils.readValue("概率预算法", sysUtils.ShowTyp))
        ' These control-method items are copied into the EASYCODE grid column in the Shown
        ' handler, so they must be loaded first.
        sysUtils.getFieldValues("tbsystyp", "val", "where kind=N'预算控制方式'", True, sysUtils.pubTempHash2, ControlMethodCombo)

        BudgetPeriodCombo.Items.Clear()
        BudgetPeriodNameCombo.Items.Clear()
        ' VAL fills the name list and MEMO fills the code list from the same reader row, which
        ' keeps the two lists aligned by index. btnDept_Click compares the code text with "J" and
        ' "Y".
        sysUtils.ExecSQL("select VAL,MEMO from tbsystyp where kind=N'预算账期'", True, sysUtils.pubRead1, True, sysUtils.pubComm1)
        While sysUtils.pubRead1.Read
            BudgetPeriodNameCombo.Items.Add(sysUtils.readValue(sysUtils.pubRead1.GetValue(0), sysUtils.ShowTyp))
            BudgetPeriodCombo.Items.Add(sysUtils.readValue(sysUtils.pubRead1.GetValue(1), sysUtils.ShowTyp))
        End While

        cmbTYPID.Items.Clear()
        TypeCodeCombo.Items.Clear()
        cmbTYPNAM.Items.Clear()
        ' Only leaf categories are listed, meaning rows whose sysid is no other row's preid, and
        ' only those that are active with TMPHAS='F'.
        sysUtils.ExecSQL("select strnam,strbh,sysid from tbyskind where (sysid not in (select preid from tbyskind)) and (AVAID='T') and (TMPHAS='F')", True, sysUtils.pubRead1, True, sysUtils.pubComm1)
        While sysUtils.pubRead1.Read
            cmbTYPNAM.Items.Add(sysUtils.readValue(sysUtils.pubRead1.GetValue(0), sysUtils.ShowTyp))
            TypeCodeCombo.Items.Add(sysUtils.readValue(sysUtils.pubRead1.GetValue(1), sysUtils.ShowTyp))
            cmbTYPID.Items.Add(sysUtils.readValue(sysUtils.pubRead1.GetValue(2), sysUtils.ShowTyp))
        End While

    End Sub

    ''' <summary>
    ''' Must run after initGridColumns has created the ISQMTH and SHJG check box columns, because
    ''' the casts throw if either column is missing. Clearing the three custom values leaves the
    ''' cells with their default check-state mapping.
    ''' </summary>
    Private Sub initGrid()
        CType(dgvMain.Columns("ISQMTH"), DataGridViewCheckBoxColumn).TrueValue = Nothing
        CType(dgvMain.Columns("ISQMTH"), DataGridViewCheckBoxColumn).FalseValue = Nothing
        CType(dgvMain.Columns("ISQMTH"), DataGridViewCheckBoxColumn).IndeterminateValue = Nothing
        CType(dgvMain.Columns("SHJG"), DataGridViewCheckBoxColumn).TrueValue = Nothing
        CType(dgvMain.Columns("SHJG"), DataGridViewCheckBoxColumn).FalseValue = Nothing
        CType(dgvMain.Columns("SHJG"), DataGridViewCheckBoxColumn).IndeterminateValue = Nothing

        ' The four commands share one connection. Each command must already exist on adpMain, or
        ' these assignments throw.
        adpMain.SelectCommand.Connection = pubConn
        adpMain.UpdateCommand.Connection = pubConn
        adpMain.InsertCommand.Connection = pubConn
        adpMain.DeleteCommand.Connection = pubConn

        dgvMain.Tag = myhashTab("DGRDDET1")

    End Sub

    Private Sub addCount()
    End Sub

    ''' <summary>
    ''' The order of steps matters here. Columns are built before initGrid reads them. strDefsel is
    ''' set before SysbhClick can use it. DETTAB1 is created, empty, before it is bound and before
    ''' btnDept_Click calls NewRow on it.
    ''' </summary>
    Private Sub BudgetSubjectForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        MyBase.oInitData()
        ' The child level is read only when the first read produced at least one node.
        sysUtils.ReadNode(tvData.Nodes, 0, "vtbyskind", "")
        If tvData.GetNodeCount(True) > 0 Then
            sysUtils.ReadChild(tvData.Nodes, 0, "vtbyskind")
            If Not tvData.TopNode Is Nothing Then tvData.TopNode.Expand()
        End If

        ' Form.Shown fires only the first time the form is displayed, so these handlers are
        ' attached only once.
        AddHandler dgvMain.DataError, AddressOf grdDataError
        AddHandler dgvMain.RowPostPaint, AddressOf RowPostPaint
        AddHandler dgvMain.CellFormatting, AddressOf CellFormatting
        AddHandler dgvMain.MouseUp, AddressOf GridMouseUp

        initGridColumns(myhashTab("BH"), _
                        myhashTab("DGRDDET1"), dgvMain, pubEmpNo, False, "(isshow=1)", _
                        myhashTab("T19") <> "1", _
                        myhashTab("T20") <> "1", True)

        initGrid()

        strDefsel = "select * from " & myhashTab("DGRDDET1")
        dgvMain.AlternatingRowsDefaultCellStyle.BackColor = Color.AliceBlue
        ' "where 1=2" returns no rows, so the Fill only builds the DETTAB1 columns that the grid
        ' binds to.
        adtMain.SelectCommand.CommandText = strDefsel & " where 1=2"
        adtMain.Fill(DsMain, myhashTab("DETTAB1"))
        dgvMain.DataMember = myhashTab("DETTAB1")
        dgvMain.ContextMenuStrip = cmsMenu

        ' A combo box cell whose value is not among its items raises DataError, which goes to
        ' grdDataError attached above. Mirroring ControlMethodCombo here keeps EASYCODE values
        ' valid.
        For i As Integer = 0 To ControlMethodCombo.Items.Count - 1
            CType(dgvMain.Columns("EASYCODE"), DataGridViewComboBoxColumn).Items.Add(ControlMethodCombo.Items(i))
        Next

        ExecSQL("select val from tbsystyp where kind=N'预算支出原则'", True, pubRead2, True, Nothing)
        While pubRead2.Read
            CType(dgvMain.Columns("QTHSXM"), DataGridViewComboBoxColumn).Items.Add(readValue(pubRead2.GetValue(0), ""))
        End While

        ' txtDAT02 only shows the computed sum(DAT02), which SysbhClick and the grid handlers
        ' rewrite.
        txtDAT02.ReadOnly = True
        addCount()
        chkView.Visible = False
        dgvView.BringToFront()
        tvData.SendToBack()
        pnlBottom.SendToBack()
        dgvMain.EditMode = DataGridViewEditMode.EditOnEnter
        sysUtils.closeAll(Me)
    End Sub

    ''' <summary>
    ''' Enter moves to the next tab stop and Up moves to the previous one. Because wrap is False,
    ''' pressing Enter on the last control leaves focus where it is.
    ''' </summary>
    Private Sub txtBH_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SubjectCodeText.KeyDown, _
                SubjectNameBox.KeyDown, _
                txtEASYCODE.KeyDown, BalanceDirectionCombo.KeyDown, BudgetMethodCombo.KeyDown, _
                BudgetPeriodNameCombo.KeyDown, cmbTYPNAM.KeyDown, XjllCheckBox.KeyDown, _
                chkISCKWL.KeyDown, WlwlCheckBox.KeyDown, GyswlCheckBox.KeyDown, RywlCheckBox.KeyDown, _
                BmwlCheckBox.KeyDown, KhwlCheckBox.KeyDown, ControlMethodCombo.KeyDown, _
                WlhsCheckBox.KeyDown, DjxjCheckBox.KeyDown, _
                RjzCheckBox.KeyDown, YhkmCheckBox.KeyDown, XjkmCheckBox.KeyDown, _
                SjhsCheckBox.KeyDown, txtMEMO.KeyDown, QualityMethodCheck.KeyDown
        If e.KeyValue = Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, False)
            Return
        ElseIf e.KeyValue = Keys.Up Then
            Me.SelectNextControl(sender, False, True, True, False)
            Return
        End If
    End Sub

    ''' <summary>
    ''' The filter is rebuilt from scratch by oInitData, and then a category clause is added. For a
    ''' node "[01]Travel", strBh is "01" and rows match TYPBH=N'01' or a TYPID under a TMPHAS='T'
    ''' category coded 01. For a leaf node, oInitData has already added TYPBH='01', so the OR part
    ''' has no effect there.
    ''' </summary>
    Private Sub tvData_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvData.AfterSelect
        Dim iPos As Integer
        Dim strBh As String = "0"

        If tvData.SelectedNode Is Nothing Then Return
        showCursor(Me)

        If oInitData() = False Then GoTo ErrorExit
        iPos = tvData.SelectedNode.Text.IndexOf("]")
        ' The node text must contain "]". Without it, IndexOf returns -1 and Substring throws.
        strBh = tvData.SelectedNode.Text.Substring(1, iPos - 1).Trim()

        edtForm.Buildwhe = edtForm.Buildwhe & " and ((TYPBH=N" & AddYh(strBh, 3) & ") OR ( (TYPID IN ( select SYSID from TBYSKIND where PREID in (select SYSID from TBYSKIND where TMPHAS='T' AND STRBH=N" & AddYh(strBh, 3) & "))) ))"

        ' pubStrTmp1 is shared scratch space that btnDept_Click also uses to pass values to and
        ' from its dialog. Here it only holds the query text.
        pubStrTmp1 = "select " & returnStr(edtForm.Mainsel.Trim = "", "*", edtForm.Mainsel.Trim) & " from " & myhashTab("MGRDTAB") & " where (1=1) "
        pubStrTmp1 += returnStr(edtForm.Limitwhe = "", "", " and " & edtForm.Limitwhe)
        pubStrTmp1 += returnStr(edtForm.Buildwhe.ToString.Trim = "", "", " and (" & edtForm.Buildwhe.ToString.Trim & ")")
        edtForm.MainAdpt.SelectCommand.CommandText = pubStrTmp1 & edtForm.Buildord
        ' The table is cleared first so that Fill does not add these rows to the rows from the
        ' previous selection.
        edtForm.Mainds.Tables(myhashTab("MASTTAB")).Clear()
        edtForm.MainAdpt.Fill(edtForm.Mainds, myhashTab("MASTTAB"))

' Both the success path and the failure path reach this label, so closeAll always follows
' showCursor.
ErrorExit:
        sysUtils.closeAll(Me)
    End Sub

    ''' <summary>
    ''' Selecting a type name moves the code and id lists to the same index. Their own handlers then
    ''' copy the text into txtTYPBH and txtTYPID. oAddData calls this handler directly to start that
    ''' chain.
    ''' </summary>
    Private Sub cmbTYPNAM_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTYPNAM.SelectedIndexChanged
        TypeCodeCombo.SelectedIndex = cmbTYPNAM.SelectedIndex
        cmbTYPID.SelectedIndex = cmbTYPNAM.SelectedIndex
    End Sub

    Private Sub cmbTYPBH_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TypeCodeCombo.SelectedIndexChanged
        txtTYPBH.Text = TypeCodeCombo.Text
    End Sub

    Private Sub cmbTYPID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTYPID.SelectedIndexChanged
        txtTYPID.Text = cmbTYPID.Text
    End Sub

    Private Sub cmbYEFX_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BalanceDirectionCombo.SelectedIndexChanged
        ProgressCodeCombo.SelectedIndex = BalanceDirectionCombo.SelectedIndex
    End Sub

    ''' <summary>
    ''' Keeps the period code in step with the period name. btnDept_Click reads the code to choose
    ''' between quarter and month periods.
    ''' </summary>
    Private Sub cmbHSWBMC_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BudgetPeriodNameCombo.SelectedIndexChanged
        BudgetPeriodCombo.SelectedIndex = BudgetPeriodNameCombo.SelectedIndex
    End Sub

    ''' <summary>
    ''' Opens a picker over tbyssyskm that lists subjects not yet used as exp3 in tbyssysxm,
    ''' excluding the current subject. The typed name-or-code filter applies only while txtEXP2 is
    ''' empty, meaning no subject is linked yet.
    ''' </summary>
    Private Sub txtEXP1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEXP1.DoubleClick
        Dim editForm As New ufrmShowtip, datRow As DataGridViewRow, intI As Integer
        editForm.thisCheck = False
        editForm.thisImport = True
        editForm.thisCondition = True
        editForm.thisFilter = ""
        ' With lbSysbh "15", the text becomes "sysbh<>015", which is still numeric 15. An empty
        ' lbSysbh gives "sysbh<>00".
        editForm.thisSql("KMBH 科目代号,KMMC 科目名称,DWZ 预算方法,DWZDW 附加,HSWBMC 预算期间,QTHSXM 报销验证,MEMO 科目全称,sysbh", _
                         "(sysbh not in (select isnull(exp3,0) from tbyssysxm)) " & _
                         IIf(txtEXP2.Text = "", "and ((KMMC like N" & FormatLike(txtEXP1.Text.Trim(), 3) & ") or (KMBH like " & FormatLike(txtEXP1.Text.Trim(), 3) & "))", "") & _
                         " and (sysbh<>0" & IIf(lbSysbh.Text = "", "0", lbSysbh.Text) & ")", _
                         "order by KMBH") = "tbyssyskm"
        editForm.Tag = Me.Tag
        ' The picker returns its chosen rows through pubTempHash2, so the table is cleared first
        ' to drop any earlier selection.
        sysUtils.pubTempHash2.Clear()
        editForm.ShowDialog()
        ' The link fields are reset before the results are read, so closing the picker with no
        ' choice leaves them empty and EXP3 set to "0".
        txtEXP1.Text = ""
        txtEXP2.Text = ""
        txtEXP3.Text = "0"
        ' The collection is read from index 1. When several rows come back, each one overwrites
        ' the fields and the last row wins.
        For intI = 1 To sysUtils.pubTempHash2.Count
            datRow = DirectCast(sysUtils.pubTempHash2(intI), DataGridViewRow)
            txtEXP1.Text = datRow.Cells("科目代号").Value.ToString()
            txtEXP2.Text = datRow.Cells("科目名称").Value.ToString()
            txtMEMO.Text = datRow.Cells("科目全称").Value.ToString()
            AdditionalTextBox.Text = datRow.Cells("附加").Value.ToString()
            ' If the text is not in the list, IndexOf gives -1 and the selection is cleared.
            BudgetMethodCombo.SelectedIndex = BudgetMethodCombo.Items.IndexOf(datRow.Cells("预算方法").Value.ToString())
            BudgetPeriodNameCombo.SelectedIndex = BudgetPeriodNameCombo.Items.IndexOf(datRow.Cells("预算期间").Value.ToString())
            ControlMethodCombo.SelectedIndex = ControlMethodCombo.Items.IndexOf(datRow.Cells("报销验证").Value.ToString())
            txtEXP3.Text = datRow.Cells("SYSBH").Value.ToString()
        Next
        ' Each flag is a separate query by KMBH. A null or zero column gives 'F'. A code that
        ' matches no subject returns an empty value, which leaves the box unchecked.
        XjkmCheckBox.Checked = readValue(getFieldValue("tbyssyskm", "(case when isnull(isxjkm,0)=0 then 'F' else 'T' end)", " where KMBH=" & AddYh(txtEXP1.Text.Trim, 3)), "") = "T"
        KhwlCheckBox.Checked = readValue(getFieldValue("tbyssyskm", "(case when isnull(iskhwl,0)=0 then 'F' else 'T' end)", " where KMBH=" & AddYh(txtEXP1.Text.Trim, 3)), "") = "T"
        GyswlCheckBox.Checked = readValue(getFieldValue("tbyssyskm", "(case when isnull(isgyswl,0)=0 then 'F' else 'T' end)", " where KMBH=" & AddYh(txtEXP1.Text.Trim, 3)), "") = "T"
        WlhsCheckBox.Checked = readValue(getFieldValue("tbyssyskm", "(case when isnull(iswlhs,0)=0 then 'F' else 'T' end)", " where KMBH=" & AddYh(txtEXP1.Text.Trim, 3)), "") = "T"
        BmwlCheckBox.Checked = readValue(getFieldValue("tbyssyskm", "(case when isnull(isbmwl,0)=0 then 'F' else 'T' end)", " where KMBH=" & AddYh(txtEXP1.Text.Trim, 3)), "") = "T"
        RywlCheckBox.Checked = readValue(getFieldValue("tbyssyskm", "(case when isnull(isrywl,0)=0 then 'F' else 'T' end)", " where KMBH=" & AddYh(txtEXP1.Text.Trim, 3)), "") = "T"
        YhkmCheckBox.Checked = readValue(getFieldValue("tbyssyskm", "(case when isnull(isyhkm,0)=0 then 'F' else 'T' end)", " where KMBH=" & AddYh(txtEXP1.Text.Trim, 3)), "") = "T"
        chkISCKWL.Checked = readValue(getFieldValue("tbyssyskm", "(case when isnull(isckwl,0)=0 then 'F' else 'T' end)", " where KMBH=" & AddYh(txtEXP1.Text.Trim, 3)), "") = "T"
        DjxjCheckBox.Checked = readValue(getFieldValue("tbyssyskm", "(case when isnull(isdjxj,0)=0 then 'F' else 'T' end)", " where KMBH=" & AddYh(txtEXP1.Text.Trim, 3)), "") = "T"
        RjzCheckBox.Checked = readValue(getFieldValue("tbyssyskm", "(case when isnull(isrjz,0)=0 then 'F' else 'T' end)", " where KMBH=" & AddYh(txtEXP1.Text.Trim, 3)), "") = "T"
        WlwlCheckBox.Checked = readValue(getFieldValue("tbyssyskm", "(case when isnull(iswlwl,0)=0 then 'F' else 'T' end)", " where KMBH=" & AddYh(txtEXP1.Text.Trim, 3)), "") = "T"
        QualityMethodCheck.Checked = readValue(getFieldValue("tbyssyskm", "(case when isnull(isqmth,0)=0 then 'F' else 'T' end)", " where KMBH=" & AddYh(txtEXP1.Text.Trim, 3)), "") = "T"
        XjllCheckBox.Checked = readValue(getFieldValue("tbyssyskm", "(case when isnull(isxjll,0)=0 then 'F' else 'T' end)", " where KMBH=" & AddYh(txtEXP1.Text.Trim, 3)), "") = "T"
    End Sub

    ''' <summary>
    ''' Enter opens the same picker as a double-click. Backspace or Delete removes the whole link at
    ''' once and resets EXP3 to "0".
    ''' </summary>
    Private Sub txtEXP1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEXP1.KeyDown
        If e.KeyCode = Keys.Return Then
            txtEXP1_DoubleClick(txtEXP1, e)
        ElseIf e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            txtEXP3.Text = "0"
            txtEXP2.Text = ""
            txtEXP1.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' The period can be chosen by hand only while no subject is linked, because the picker sets
    ''' the period from the linked subject.
    ''' </summary>
    Private Sub txtEXP2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEXP2.TextChanged
        BudgetPeriodNameCombo.Enabled = txtEXP2.Text = ""
    End Sub

    ''' <summary>
    ''' Reloads the detail rows whose EXP3 equals lbSysbh, then recomputes the total. For lbSysbh
    ''' "15", the filter reads "EXP3=015". With an empty id, the table is only cleared. oDelData and
    ''' grdDoubleClick call this method.
    ''' </summary>
    Private Sub SysbhClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not edtForm.Mainds.Tables(myhashTab("DETTAB1")) Is Nothing Then
            edtForm.Mainds.Tables(myhashTab("DETTAB1")).Clear()
        End If
        If lbSysbh.Text.Trim() <> "" Then
            adpMain.SelectCommand.CommandText = strDefsel & " where EXP3=0" & lbSysbh.Text.Trim()
            adpMain.Fill(edtForm.Mainds, myhashTab("DETTAB1"))
        End If
        txtDAT02.Text = readValue(edtForm.Mainds.Tables(myhashTab("DETTAB1")).Compute("sum(DAT02)", ""), "")
    End Sub

End Class

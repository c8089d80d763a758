Imports RALBETRA

''' <summary>The budget subject form as the home button 科目 opens it.</summary>
Public Class SubjectTests
    Private Function OpenSubjects(Optional ByVal user As String = "SYS01", Optional ByVal password As String = "admin") As BudgetSubjectForm
        SignIn(user, password)
        Dim home = OpenHome()
        ' Signs in, opens the home page, then opens the subject form through its button.
        Return OpenFromHome(Of BudgetSubjectForm)(home, home.btn31_KM)
    End Function

    ' Adds a subject through the toolbar: name, category (a leaf of the tree), parent code.
    Private Function AddSubject(ByVal frm As BudgetSubjectForm, ByVal name As String, ByVal category As String, Optional ByVal parentCode As String = "") As String
        frm.btnAdd.PerformClick()
        frm.SubjectNameBox.Text = name
        ' IndexOf gives -1 for a category that is not in the list, and that clears the selection.
        frm.cmbTYPNAM.SelectedIndex = frm.cmbTYPNAM.Items.IndexOf(category)
        If parentCode <> "" Then
            ' The parent code is typed in, then confirmed in the picker by selecting the row whose
            ' code matches it.
            frm.txtEXP1.Text = parentCode
            Answering(Sub() frm.btnXsj.PerformClick(), Sub(f, text)
                                                           Dim tip = CType(f, ufrmShowtip)
                                                           tip.dgvView.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("科目代号").Value = parentCode).Selected = True
                                                           tip.btnOK.PerformClick()
                                                       End Sub)
        End If
        frm.btnSave.PerformClick()
        ' The code that the form generated on save.
        Return frm.SubjectCodeText.Text
    End Function

    <Fact>
    Public Sub ATopSubjectAndAChildAreSavedWithLevelMemoAndPeriod()
        Ui.Run(Sub()
                   Dim frm = OpenSubjects()
                   Dim parent = AddSubject(frm, "办公费用", "办公费")
                   Dim child = AddSubject(frm, "文具", "办公费", parent)
                   ' A child's code is its parent's code plus one, in four digits. For example,
                   ' parent 0007 gives child 0008.
                   Assert.Equal((CInt(parent) + 1).ToString("0000"), child)
                   ' Reads the level, the memo, the two code slots and two id slots, the period
                   ' code and the parent code as one string.
                   Dim read = Function(code As String) getFieldValue("tbyssyskm", "concat_ws('|',convert(int,TMP5),MEMO,PX1,PX2,PXID1,PXID2,convert(int,DWRATE),EXP1)", "where KMBH='" & code & "'")
                   Dim parentId = getFieldValue("tbyssyskm", "SYSBH", "where KMBH='" & parent & "'")
                   Dim childId = getFieldValue("tbyssyskm", "SYSBH", "where KMBH='" & child & "'")
                   ' A top subject has level 0, its own name as memo, its own code and id in the
                   ' first slots, 0 as the second id, and no parent code.
                   Assert.Equal("0|办公费用|" & parent & "||" & parentId & "|0|2026|", read(parent))
                   ' A child has level 1, parent_child as memo, the parent's code and id first,
                   ' its own code and id second, and the parent as EXP1.
                   Assert.Equal("1|办公费用_文具|" & parent & "|" & child & "|" & parentId & "|" & childId & "|2026|" & parent, read(child))
               End Sub)
    End Sub

    ' The rows of the detail grid's table.
    Private Function Objects(ByVal frm As BudgetSubjectForm) As DataRow()
        ' Deleted rows stay in the table until a save, so they are left out here.
        Return frm.edtForm.Mainds.Tables("tbyssysxm").Rows.Cast(Of DataRow).Where(Function(r) r.RowState <> DataRowState.Deleted).ToArray()
    End Function

    ' Runs a batch set-up button, answering the set-up dialog with the amount and the picker with pick.
    Private Function Batch(ByVal button As Button, ByVal amount As String, Optional ByVal pick As Action(Of ufrmShowtip) = Nothing) As List(Of String)
        Return Answering(Sub() button.PerformClick(), Sub(f, text)
                                                          ' Each window is answered by its type. The set-up
                                                          ' gets the amount, the picker goes to pick, and any
                                                          ' other window, a message, gets OK.
                                                          If TypeOf f Is BudgetBatchInitForm Then
                                                              Dim init = CType(f, BudgetBatchInitForm)
                                                              init.txtYSJE.Text = amount
                                                              ' Control method entry 1. The saved objects are
                                                              ' later expected to carry 超预算拒绝.
                                                              init.ControlMethodCombo.SelectedIndex = 1
                                                              init.btnSav.PerformClick()
                                                          ElseIf TypeOf f Is ufrmShowtip Then
                                                              pick(CType(f, ufrmShowtip))
                                                          Else
                                                              f.DialogResult = DialogResult.OK
                                                          End If
                                                      End Sub)
    End Function

    <Fact>
    Public Sub BatchSetUpsAddOneObjectEachWithoutDuplicatesAndKeepTheTotal()
        Ui.Run(Sub()
                   Dim frm = OpenSubjects()
                   Dim before = Format(Now, "yyyy-MM-dd HH:mm")
                   AddSubject(frm, "差旅", "差旅费")
                   ' Running the department set-up twice gives no messages and still three
                   ' objects, one per department, so the second run adds no duplicates.
                   Assert.Empty(Batch(frm.btnDept, "1000"))
                   Assert.Empty(Batch(frm.btnDept, "1000"))
                   Assert.Equal(3, Objects(frm).Length)
                   Batch(frm.btnPerson, "200")
                   Batch(frm.btnTwo, "50", Sub(tip)
                                              tip.dgvView.Rows(0).Cells("选择").Value = True
                                              tip.btnOK.PerformClick()
                                          End Sub)
                   ' Worked: 3 departments at 1000, 3 persons at 200 and the one checked pair at
                   ' 50 make 7 objects. The total is 3000 + 600 + 50 = 3650.
                   Assert.Equal(7, Objects(frm).Length)
                   Assert.Equal("3650", frm.txtDAT02.Text)
                   frm.btnSave.PerformClick()
                   Dim id = frm.lbSysbh.Text
                   Assert.Equal("7|3650.0000|超预算拒绝", getFieldValue("tbyssysxm", "concat_ws('|',count(*),sum(DAT02),min(EASYCODE))", "where EXP3=" & id))
                   Assert.Equal("3650.0000", getFieldValue("tbyssyskm", "DAT02", "where SYSBH=" & id))
                   ' The review dates, formatted to the minute, must fall between the times taken
                   ' before and after. The fixed format makes text comparison follow time order.
                   For Each stamp In getFieldValue("tbyssysxm", "concat_ws('|',min(SHDAT),max(SHDAT))", "where EXP3=" & id).Split("|"c)
                       Assert.InRange(stamp, before, Format(Now, "yyyy-MM-dd HH:mm"))
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub BatchSetUpIsRefusedForAnUnsavedSubjectOrOneWithChildren()
        Ui.Run(Sub()
                   Dim frm = OpenSubjects()
                   Dim parent = AddSubject(frm, "会议费", "办公费")
                   AddSubject(frm, "会场", "办公费", parent)
                   ' Double-clicking the parent opens it; the parent already has the child added
                   ' above.
                   frm.dgvView.CurrentCell = frm.dgvView.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("KMBH").Value = parent).Cells(0)
                   Raise(frm.dgvView, "OnDoubleClick", EventArgs.Empty)
                   Assert.Equal({"当前预算科目已经有下级科目,所以不能执行初始化预算对象的操作!"}, Batch(frm.btnDept, "1"))
                   frm.btnAdd.PerformClick()
                   ' The id label is cleared, so the form treats the new subject as unsaved.
                   frm.lbSysbh.Text = ""
                   Assert.Equal({"执行初始化预算以前先点击[存储]按钮保存当前科目!"}, Batch(frm.btnPerson, "1"))
               End Sub)
    End Sub

    <Fact>
    Public Sub ApprovalStampsTheObjectAndARemovedRowIsDeletedOnSave()
        Ui.Run(Sub()
                   Dim frm = OpenSubjects()
                   AddSubject(frm, "招待", "办公费")
                   Batch(frm.btnDept, "100")
                   frm.btnSave.PerformClick()
                   Dim id = frm.lbSysbh.Text
                   ' Unticking approval at once stamps the row as not enabled, by the signed-in
                   ' admin.
                   frm.dgvMain.Rows(0).Cells("SHJG").Value = False
                   Assert.Equal("不启用|管理员", frm.dgvMain.Rows(0).Cells("SHZT").Value & "|" & frm.dgvMain.Rows(0).Cells("SHNAM").Value)
                   ' Of the three department objects, row 1 is removed. The save deletes it,
                   ' leaving 2 objects, with approval 0 as the lowest value.
                   frm.dgvMain.CurrentCell = frm.dgvMain.Rows(1).Cells("KMBH")
                   frm.btnDelrow.PerformClick()
                   frm.btnSave.PerformClick()
                   Assert.Equal("2|0", getFieldValue("tbyssysxm", "concat_ws('|',count(*),min(convert(int,SHJG)))", "where EXP3=" & id))
               End Sub)
    End Sub

    <Fact>
    Public Sub AnotherUserTogglingApprovalIsStampedAsItsReviewer()
        Ui.Run(Sub()
                   Dim frm = OpenSubjects()
                   Dim code = AddSubject(frm, "邮寄", "办公费")
                   Batch(frm.btnDept, "100")
                   frm.btnSave.PerformClick()
                   Dim id = frm.lbSysbh.Text
                   frm.MdiParent.Close()
                   ' The password test may have changed E001's password.
                   ExecSQL("update tbsysuser set PWD='123' where USERNO='E001'", False, Nothing, True, pubComm2)
                   frm = OpenSubjects("E001", "123")
                   frm.dgvView.CurrentCell = frm.dgvView.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("KMBH").Value = code).Cells(0)
                   Raise(frm.dgvView, "OnDoubleClick", EventArgs.Empty)
                   Dim before = Format(Now, "yyyy-MM-dd HH:mm")
                   ' Clicking the approval checkbox toggles it. Clicking another cell ends the
                   ' edit, so the grid commits the new value before the save.
                   ClickCell(frm.dgvMain.Rows(0).Cells("SHJG"))
                   ClickCell(frm.dgvMain.Rows(0).Cells("KMMC"))
                   frm.btnSave.PerformClick()
                   Dim stamp = getFieldValue("tbyssysxm", "concat_ws('|',convert(int,SHJG),SHGH,SHNAM,SHDAT)", "where EXP3=" & id & " and KMBH=" & AddYh(frm.dgvMain.Rows(0).Cells("KMBH").Value)).Split("|"c)
                   ' The stamp shows approval 0, the reviewer number E001 and that user's name.
                   Assert.Equal("0|E001|张三", String.Join("|", stamp.Take(3)))
                   Assert.InRange(stamp(3), before, Format(Now, "yyyy-MM-dd HH:mm"))
               End Sub)
    End Sub

    ' Selects the subject's row in the list.
    Private Sub SelectInList(ByVal frm As BudgetSubjectForm, ByVal code As String)
        ' The list tab is shown first, so its grid can take the current cell.
        frm.tcMain.SelectedTab = frm.tabPage1
        frm.dgvView.CurrentCell = frm.dgvView.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("KMBH").Value = code).Cells(0)
    End Sub

    <Fact>
    Public Sub EditOpensTheSelectedSubjectWithItsObjectsAndTotal()
        Ui.Run(Sub()
                   Dim frm = OpenSubjects()
                   Dim code = AddSubject(frm, "快递", "办公费")
                   Batch(frm.btnDept, "1000")
                   frm.btnSave.PerformClick()
                   ' Add moves away from the saved subject, so the edit must reload it from the
                   ' list.
                   frm.btnAdd.PerformClick()
                   SelectInList(frm, code)
                   frm.btnEdit.PerformClick()
                   frm.btnSave.PerformClick()
                   ' The total 3000 = 3 departments × 1000, and all three objects were kept
                   ' through the reload.
                   Assert.Equal("3000.0000|3", getFieldValue("tbyssyskm", "DAT02", "where KMBH=" & AddYh(code)) & "|" & getFieldValue("tbyssysxm x join tbyssyskm k on k.SYSBH=x.EXP3", "count(*)", "where k.KMBH=" & AddYh(code)))
               End Sub)
    End Sub

    <Fact>
    Public Sub DeleteOnTheListDeletesTheSelectedSubjectAndItsChildIsSavedAtTheTop()
        Ui.Run(Sub()
                   Dim frm = OpenSubjects()
                   Dim first = AddSubject(frm, "水费", "办公费")
                   Dim second = AddSubject(frm, "电费", "办公费", first)
                   SelectInList(frm, first)
                   ' Yes answers the delete confirmation.
                   Messages(Sub() frm.btnDel.PerformClick(), DialogResult.Yes)
                   ' Only the selected subject is deleted; its child stays in the table.
                   Assert.Equal("0|1", getFieldValue("tbyssyskm", "count(*)", "where KMBH=" & AddYh(first)) & "|" & getFieldValue("tbyssyskm", "count(*)", "where KMBH=" & AddYh(second)))
                   ' Its child, whose parent is gone, is saved again as a top subject.
                   SelectInList(frm, second)
                   frm.btnEdit.PerformClick()
                   frm.btnSave.PerformClick()
                   ' Saved without its parent, the child gets level 0.
                   Assert.Equal("0", getFieldValue("tbyssyskm", "convert(int,TMP5)", "where KMBH=" & AddYh(second)))
               End Sub)
    End Sub

    <Fact>
    Public Sub SaveTakesTheAmountStillBeingTypedInAnObjectRow()
        Ui.Run(Sub()
                   Dim frm = OpenSubjects()
                   AddSubject(frm, "租金", "办公费")
                   Batch(frm.btnDept, "1000")
                   frm.btnSave.PerformClick()
                   ' The amount is left in the cell editor, not committed, when save is clicked.
                   TypeIntoCell(frm.dgvMain.Rows(0).Cells("DAT02"), "2500")
                   frm.btnSave.PerformClick()
                   Dim id = frm.lbSysbh.Text
                   ' Worked: one object becomes 2500 and the other two stay at 1000, so the
                   ' subject total is 4500.
                   Assert.Equal("4500.0000|2500.0000", getFieldValue("tbyssyskm", "DAT02", "where SYSBH=" & id) & "|" & getFieldValue("tbyssysxm", "max(DAT02)", "where EXP3=" & id))
               End Sub)
    End Sub

    <Fact>
    Public Sub TheTreeAndTheSearchBoxNarrowTheList()
        Ui.Run(Sub()
                   Dim frm = OpenSubjects()
                   AddSubject(frm, "打印", "办公费")
                   AddSubject(frm, "机票", "差旅费")
                   Dim listed = Function() frm.dgvView.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("KMMC").Value)).ToList()
                   ' The categories are the root node's children. Picking one lists only the
                   ' subjects under it.
                   frm.tvData.SelectedNode = frm.tvData.Nodes(0).Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "[0102]差旅费")
                   Assert.Contains("机票", listed())
                   Assert.DoesNotContain("打印", listed())
                   ' The tree selection is cleared, so the search alone narrows the list.
                   frm.tvData.SelectedNode = Nothing
                   frm.TextBox1.Text = "打印"
                   frm.tcMain.SelectedTab = frm.tabPage1
                   frm.btnFind.PerformClick()
                   Assert.Equal({"打印"}, listed())
               End Sub)
    End Sub

    <Fact>
    Public Sub ASubjectIsEditedReviewedAndDeletedWithItsObjects()
        Ui.Run(Sub()
                   Dim frm = OpenSubjects()
                   Dim code = AddSubject(frm, "通讯", "办公费")
                   Batch(frm.btnDept, "10")
                   frm.btnSave.PerformClick()
                   Dim id = frm.lbSysbh.Text
                   frm.dgvView.CurrentCell = frm.dgvView.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("KMBH").Value = code).Cells(0)
                   ' Edit loads the selected subject so it can be renamed.
                   frm.btnEdit.PerformClick()
                   frm.SubjectNameBox.Text = "通讯费"
                   frm.btnSave.PerformClick()
                   Assert.Equal("通讯费", getFieldValue("tbyssyskm", "KMMC", "where SYSBH=" & id))
                   ' The review button marks the subject as reviewed and records the admin as
                   ' reviewer.
                   frm.btnHJ1.PerformClick()
                   Assert.Equal("已审核|管理员", frm.ReviewStatusText.Text & "|" & getFieldValue("tbyssyskm", "SHGH", "where SYSBH=" & id))
                   Messages(Sub() frm.btnDel.PerformClick(), DialogResult.Yes)
                   ' Deleting removes the subject and every object whose EXP3 is its id.
                   Assert.Equal("0|0", getFieldValue("tbyssyskm", "count(*)", "where SYSBH=" & id) & "|" & getFieldValue("tbyssysxm", "count(*)", "where EXP3=" & id))
               End Sub)
    End Sub

    <Fact>
    Public Sub ANewSubjectNeedsAName()
        Ui.Run(Sub()
                   Dim frm = OpenSubjects()
                   frm.btnAdd.PerformClick()
                   ' Saving with no name gives only the message that the name is required.
                   Assert.Equal({"费用科目名称是必填项目!"}, Messages(Sub() frm.btnSave.PerformClick()))
               End Sub)
    End Sub

    <Fact>
    Public Sub ThePeriodCodeFollowsTheBudgetPeriodKind()
        Ui.Run(Sub()
                   Dim frm = OpenSubjects()
                   Dim period = Function(kind As String)
                                    frm.btnAdd.PerformClick()
                                    frm.SubjectNameBox.Text = kind
                                    frm.BudgetPeriodNameCombo.SelectedIndex = frm.BudgetPeriodNameCombo.Items.IndexOf(kind)
                                    frm.btnSave.PerformClick()
                                    Return getFieldValue("tbyssyskm", "convert(int,DWRATE)", "where SYSBH=" & frm.lbSysbh.Text)
                                End Function
                   ' The period code is the year code alone for a yearly budget. Quarterly adds
                   ' one more digit and monthly two more, as the expected codes show.
                   Assert.Equal({"2026", "20264", "202612"}, {period("年度预算"), period("季度预算"), period("月度预算")})
               End Sub)
    End Sub
End Class

Imports RALBETRA

''' <summary>The pickers and small dialogs as their callers use them.</summary>
Public Class PickerTests
    ' Shows the batch set-up as the subject form does, answering its windows with answer.
    Private Function BatchInit(ByVal kind As String, ByVal fill As Action(Of BudgetBatchInitForm), Optional ByVal answer As Action(Of Form, String) = Nothing) As BudgetBatchInitForm
        ' Tag carries the kind the caller passes. With "dept" the department box shows all
        ' departments; after a pick in the tree, Tag holds the picked department's number.
        Dim frm As New BudgetBatchInitForm With {.Tag = kind}
        ' pubStrTmp1 and pubStrTmp2 go in as the subject and the control method that the form
        ' shows. The same globals, with pubStrTmp3, come back as its results.
        pubStrTmp1 = "0101 办公费"
        pubStrTmp2 = "超预算拒绝"
        ' The set-up form itself is handed to fill. Any other window it opens, such as the
        ' department tree, goes to answer, which a caller needs only when that happens.
        Answering(Sub() frm.ShowDialog(), Sub(f, text)
                                               If f Is frm Then fill(frm) Else answer(f, text)
                                           End Sub)
        Return frm
    End Function

    <Fact>
    Public Sub BatchInitHandsBackAmountPrincipleAndMethod()
        Ui.Run(Sub()
                   Dim shown As String = ""
                   BatchInit("dept", Sub(frm)
                                         ' Collected inside the dialog, since the asserts run
                                         ' after it has closed. The principle combo is expected to
                                         ' offer two entries.
                                         shown = frm.txtYSKM.Text & "|" & frm.txtYSBM.Text & "|" & frm.ControlMethodCombo.Text & "|" & frm.SpendingPrincipleCombo.Items.Count
                                         frm.txtYSJE.Text = "1000"
                                         frm.btnSav.PerformClick()
                                     End Sub)
                   Assert.Equal("0101 办公费|全体部门|超预算拒绝|2", shown)
                   ' The results come back in the order amount, spending principle, control
                   ' method. The principle left untouched is its default, earmarked use.
                   Assert.Equal({"1000", "专款专用", "超预算拒绝"}, {pubStrTmp1, pubStrTmp2, pubStrTmp3})
               End Sub)
    End Sub

    <Fact>
    Public Sub BatchInitTakesTheDepartmentPickedInTheTree()
        Ui.Run(Sub()
                   Dim frm = BatchInit("", Sub(f)
                                               ' Raising the box's click opens the department tree,
                                               ' which the handler below answers.
                                               Raise(f.DepartmentEmployeeBox, "OnClick", EventArgs.Empty)
                                               f.txtYSJE.Text = "500"
                                               f.btnSav.PerformClick()
                                           End Sub,
                                       Sub(f, text)
                                           Dim tree = CType(f, ufrmTreedlg)
                                           ' Node texts carry the code in brackets. After [02] is
                                           ' picked, the box shows the bare name and Tag becomes
                                           ' "2", as asserted below.
                                           tree.tvData.SelectedNode = tree.tvData.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "[02]销售部")
                                           tree.btnOK.PerformClick()
                                       End Sub)
                   Assert.Equal("销售部", frm.DepartmentEmployeeBox.Text)
                   Assert.Equal("2", frm.Tag)
                   Assert.Equal("500", pubStrTmp1)
                   ' Cancelled after a pick, it hands back nothing.
                   BatchInit("", Sub(f)
                                     Raise(f.DepartmentEmployeeBox, "OnClick", EventArgs.Empty)
                                     f.btnCancel.PerformClick()
                                 End Sub,
                             Sub(f, text)
                                 Dim tree = CType(f, ufrmTreedlg)
                                 tree.tvData.SelectedNode = tree.tvData.Nodes(0)
                                 tree.btnOK.PerformClick()
                             End Sub)
                   Assert.Equal({"", "", ""}, {pubStrTmp1, pubStrTmp2, pubStrTmp3})
               End Sub)
    End Sub

    ' Opens the picker over the employees as the trip form does; choose picks rows.
    Private Function PickEmployees(ByVal check As Boolean, ByVal condition As Boolean, ByVal choose As Action(Of ufrmShowtip)) As String()
        ' The flags choose checkboxes, importing and which rows are returned when checked. The
        ' chosen rows come back in pubTempHash2.
        Dim tip As New ufrmShowtip
        tip.thisCheck = check
        tip.thisImport = True
        tip.thisCondition = condition
        tip.thisFilter = ""
        ' The query lists the employees outside the 'away' department, in number order.
        tip.thisSql("員工編號,DEPT 部門,員工姓名,籍貫,職務,sysbh", "(部門<>'away')", "order by 員工編號") = "employees"
        ' Cleared first so that only this pick's rows are read back. They are keyed 1 to Count and
        ' read from the name column.
        pubTempHash2.Clear()
        Answering(Sub() tip.ShowDialog(), Sub(f, text) choose(tip))
        Return Enumerable.Range(1, pubTempHash2.Count).Select(Function(i) CStr(CType(pubTempHash2(i), DataGridViewRow).Cells("員工姓名").Value)).ToArray()
    End Function

    <Fact>
    Public Sub ShowtipNarrowsByTypedTextAndHandsBackTheChosenRow()
        Ui.Run(Sub()
                   Dim visible As Integer
                   Dim picked = PickEmployees(False, True, Sub(tip)
                                                               tip.txtFilter.Text = "销售"
                                                               ' Counted right after typing, so the filter applies
                                                               ' as the text changes, with no search button. One
                                                               ' row matches.
                                                               visible = tip.dgvView.Rows.Count
                                                               tip.dgvView.Rows(0).Selected = True
                                                               tip.btnOK.PerformClick()
                                                           End Sub)
                   Assert.Equal(1, visible)
                   Assert.Equal({"张三"}, picked)
               End Sub)
    End Sub

    <Fact>
    Public Sub ShowtipWithChecksHandsBackTheCheckedRowsOrTheOthers()
        Ui.Run(Sub()
                   Dim checkFirstTwo = Sub(tip As ufrmShowtip)
                                           tip.dgvView.Rows(0).Cells("选择").Value = True
                                           tip.dgvView.Rows(1).Cells("选择").Value = True
                                           tip.btnOK.PerformClick()
                                       End Sub
                   ' With condition True the checked rows come back, the first two in grid order.
                   Assert.Equal({"张三", "李四"}, PickEmployees(True, True, checkFirstTwo))
                   ' With condition False the rows left unchecked come back instead. Of the three
                   ' employees listed, only the administrator remains.
                   Assert.Equal({"管理员"}, PickEmployees(True, False, checkFirstTwo))
               End Sub)
    End Sub

    <Fact>
    Public Sub TypeEditorAddsChangesAndDeletesTheKindsRows()
        Ui.Run(Sub()
                   Dim edit = Sub(change As Action(Of ufrmType))
                                  ' A fresh editor each time, for the kind 财务结算, with the three
                                  ' column headers it shows.
                                  Dim frm As New ufrmType With {.SQLF = "财务结算", .COL1 = "备注", .COL2 = "说明1", .COL3 = "说明2"}
                                  Answering(Sub() frm.ShowDialog(), Sub(f, text)
                                                                        ' The edits are saved and the editor closed inside
                                                                        ' the handler, so ShowDialog returns.
                                                                        change(frm)
                                                                        frm.btnSave.PerformClick()
                                                                        frm.Close()
                                                                    End Sub)
                              End Sub
                   edit(Sub(frm)
                            Assert.Equal("备注", frm.dgvView.Columns("VAL").HeaderText)
                            ' The first row's value is replaced. The added row is typed through
                            ' the editing control, which the add leaves open.
                            TypeIntoCell(frm.dgvView.Rows(0).Cells("VAL"), "现金支付")
                            frm.btnAdd.PerformClick()
                            frm.dgvView.EditingControl.Text = "支票"
                        End Sub)
                   ' The kind's values in BH order, joined by commas and split back apart.
                   Dim kinds = Function() getFieldValue("tbsystyp", "group_concat(VAL order by BH)", "where KIND=N'财务结算'").Split(","c)
                   ' The replaced first row and the untouched second row, 转账, lead the list. The
                   ' added 支票 follows them.
                   Assert.Equal({"现金支付", "转账"}, kinds().Take(2))
                   Assert.Contains("支票", kinds())
                   edit(Sub(frm)
                            ' A blank row is added and left empty. Then row 1, 转账, is selected and
                            ' deleted.
                            frm.btnAdd.PerformClick()
                            ClickCell(frm.dgvView.Rows(1).Cells("VAL"))
                            frm.btnDelete.PerformClick()
                        End Sub)
                   ' The blank row that was added must not have been saved.
                   Assert.Equal("0", getFieldValue("tbsystyp", "count(*)", "where KIND=N'财务结算' and isnull(VAL,'')=''"))
                   Assert.DoesNotContain("转账", kinds())
                   Assert.Contains("支票", kinds())
               End Sub)
    End Sub
End Class

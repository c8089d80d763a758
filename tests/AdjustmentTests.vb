Imports RALBETRA

''' <summary>The budget adjustment (the voucher in adjustment mode) as the home button 预算调整 opens it.</summary>
Public Class AdjustmentTests
    ''' <summary>
    ''' Opens the adjustment through the expense tests' helper with the home button btn43_YSTZ, then
    ''' presses btnAdd, so callers get a blank voucher ready for lines.
    ''' </summary>
    Private Function NewAdjustment() As ufrmYssystz
        Dim frm = CType(ExpenseTests.OpenVouchers(Function(h) h.btn43_YSTZ), ufrmYssystz)
        frm.btnAdd.PerformClick()
        Return frm
    End Function

    Private Function AddLine(ByVal frm As ufrmYssystz, ByVal subject As String, ByVal obj As String, ByVal amount As String) As List(Of String)
        frm.txt1KMBH.Text = subject
        ' As in ExpenseTests.AddLine, the typed code either hits one subject directly or opens a
        ' picker, where PickRow takes the row whose 科目代号 equals the code; a message box in place
        ' of a picker makes PickRow throw with its text.
        Answering(Sub() Raise(frm.txt1KMBH, "OnDoubleClick", EventArgs.Empty), ExpenseTests.PickRow("科目代号", subject))
        Answering(Sub() Raise(frm.BudgetObjectCode, "OnDoubleClick", EventArgs.Empty), ExpenseTests.PickRow("编号", obj))
        frm.SummaryCombo.SelectedIndex = 0
        frm.txt1DF.Text = amount
        ' Returns the texts of the message boxes that 插入 raises, so an empty list means the line
        ' was accepted and a refusal arrives as its wording.
        Return Messages(Sub() frm.btnIns.PerformClick())
    End Function

    <Fact>
    Public Sub AnAdjustmentIsEnteredWithItsRefusalsAndTotals()
        Ui.Run(Sub()
                   ExpenseTests.MakeBudget(701, "A701")
                   Dim frm = NewAdjustment()
                   ' The voucher letter is S, and the first summary offered belongs to the kind
                   ' 调整摘要 in tbsystyp, looked up by its quoted value.
                   Assert.Equal("S|调整摘要", frm.cmbPZZ.Text & "|" & getFieldValue("tbsystyp", "KIND", "where VAL=" & AddYh(frm.SummaryCombo.Items(0).ToString(), 3)))
                   ' btnClsone opens the line entry panel and hides itself; btnCancellr later
                   ' reverses both, as the asserts after it check.
                   frm.btnClsone.PerformClick()
                   Assert.True(frm.InsertPanel.Visible)
                   Assert.False(frm.btnClsone.Visible)
                   Assert.Equal({"报销对象、费用科目、摘要用途、报销金额等项目必填！"}, Messages(Sub() frm.btnIns.PerformClick()))
                   frm.txt1KMBH.Text = "A701"
                   ' A code that matches one subject fills its name without a picker, so any
                   ' dialog here fails the test.
                   Answering(Sub() Raise(frm.txt1KMBH, "OnDoubleClick", EventArgs.Empty), Sub(f, text) Throw New InvalidOperationException("the picker opened for one subject"))
                   Assert.Equal("测试A701", frm.txt1KMMC.Text)
                   Assert.Empty(AddLine(frm, "A701", "01", "300"))
                   Assert.Empty(AddLine(frm, "A701", "02", "200"))
                   ' A second line for object 02 under A701 is refused whatever its amount, so the
                   ' totals below still count only 300 + 200.
                   Assert.Equal({"同一个预算对象的预算科目在同一张单据中不允许重复！"}, AddLine(frm, "A701", "02", "5"))
                   ' txtJFE carries the adjustment total 300 + 200 = 500, txtXX stays 0, and txtDX
                   ' spells 500 in words.
                   Assert.Equal("500|0|伍佰元整", String.Join("|", frm.txtJFE.Text, frm.txtXX.Text, frm.txtDX.Text))
                   ' Making row 1 current selects the 200 line for btnDelrow, which leaves 300 in
                   ' figures and in words.
                   frm.dgvMain.CurrentCell = frm.dgvMain.Rows(1).Cells("ZY")
                   frm.btnDelrow.PerformClick()
                   Assert.Equal("300|叁佰元整", frm.txtJFE.Text & "|" & frm.txtDX.Text)
                   frm.btnCancellr.PerformClick()
                   Assert.False(frm.InsertPanel.Visible)
                   Assert.True(frm.btnClsone.Visible)
                   ' Only the remaining 300 line is saved, under letter S; the query joins lines
                   ' to their header by BH = SYSBH.
                   frm.btnSave.PerformClick()
                   Assert.Equal("1|300.0000|S", getFieldValue("tbyssyspzd d join tbyssyspz p on p.SYSBH=d.BH", "concat_ws('|',count(*),sum(d.JFE),min(p.PZZ))", "where p.SYSBH=" & frm.lbSysbh.Text))
               End Sub)
    End Sub

    <Fact>
    Public Sub APostedAdjustmentRaisesTheBudgetInTheSubjectFormAndANewReimbursement()
        Ui.Run(Sub()
                   ExpenseTests.MakeBudget(702, "A702")
                   Dim frm = NewAdjustment()
                   frm.btnClsone.PerformClick()
                   ' Object 01 has a budget of 1000 from MakeBudget, so the 250 fits and its
                   ' messages are not checked.
                   AddLine(frm, "A702", "01", "250")
                   frm.btnSave.PerformClick()
                   ' After the third review button the 250 lands in the object's DAT11, where a
                   ' posted expense goes to DAT12 instead.
                   frm.btnHJ1.PerformClick()
                   frm.btnHJ2.PerformClick()
                   frm.btnHJ3.PerformClick()
                   Assert.Equal("250.0000", getFieldValue("tbyssysxm", "DAT11", "where EXP3=702 and DAT07N=1"))
                   Dim page As String = ""
                   ' Printing shows two dialogs in turn: the one with radio buttons is accepted as
                   ' it stands, and the next holds the viewer, whose page text is kept before the
                   ' dialog closes.
                   Answering(Sub() frm.btnPrint.PerformClick(), Sub(f, text)
                                                                    If f.Controls.OfType(Of RadioButton).Any() Then
                                                                        f.AcceptButton.PerformClick()
                                                                    Else
                                                                        page = f.Controls.OfType(Of Microsoft.Reporting.WinForms.ReportViewer).Single().PageText
                                                                        f.Close()
                                                                    End If
                                                                End Sub)
                   ' The stub viewer writes the embedded report name as the first line of the
                   ' page, so this prefix shows which layout was chosen.
                   Assert.StartsWith("RALBETRA.repYstzd.rdlc", page)
                   ' The home form is found among the MDI parent's children, so other modules open
                   ' in the same session.
                   Dim home = frm.MdiParent.MdiChildren.OfType(Of ufrmsysFace_YS).First()
                   Dim expense = OpenFromHome(Of BudgetExpenseForm)(home, home.btn41_BXD)
                   expense.btnAdd.PerformClick()
                   ExpenseTests.PickSubjectAndObject(expense, "A702", "01")
                   ' The expense line now shows 1250: the 1000 from MakeBudget plus the posted
                   ' 250.
                   Assert.Equal("1250", expense.txt1YSJE.Text)
                   ' The budget subject form is searched by code on its list tab, and the result
                   ' is opened by a double-click; object 01 must then show 250 in DAT11.
                   Dim subjects = OpenFromHome(Of BudgetSubjectForm)(home, home.btn32_YSBZ)
                   subjects.TextBox1.Text = "A702"
                   subjects.tcMain.SelectedTab = subjects.tabPage1
                   subjects.btnFind.PerformClick()
                   Raise(subjects.dgvView, "OnDoubleClick", EventArgs.Empty)
                   Assert.Equal(250D, CDec(subjects.dgvMain.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("KMBH").Value) = "01").Cells("DAT11").Value))
               End Sub)
    End Sub

    ' Saves an adjustment of the amount on the object, and opens the expense form beside it.
    Private Function AdjustAndOpenExpense(ByVal subject As String, ByVal amount As String, ByRef adjustment As ufrmYssystz) As BudgetExpenseForm
        ' The adjustment form goes back through the ByRef argument so a caller can also use its
        ' list.
        adjustment = NewAdjustment()
        adjustment.btnClsone.PerformClick()
        AddLine(adjustment, subject, "01", amount)
        ' Only saved: no btnHJ button is pressed, so the adjustment stays unposted, which
        ' AnUnpostedAdjustmentIsNotBookedAgainstTheBudget relies on.
        adjustment.btnSave.PerformClick()
        Dim home = adjustment.MdiParent.MdiChildren.OfType(Of ufrmsysFace_YS).First()
        Dim expense = OpenFromHome(Of BudgetExpenseForm)(home, home.btn41_BXD)
        expense.btnAdd.PerformClick()
        Return expense
    End Function

    <Fact>
    Public Sub EachVoucherFormListsAndDetailsOnlyItsOwnVouchers()
        Ui.Run(Sub()
                   ExpenseTests.MakeBudget(703, "A703")
                   Dim adjustment As ufrmYssystz = Nothing
                   ' A saved S voucher (40 on A703, object 01) and a saved Z voucher (15 on A703,
                   ' object 02) now exist side by side.
                   Dim expense = AdjustAndOpenExpense("A703", "40", adjustment)
                   ExpenseTests.AddLine(expense, "A703", "02", "15")
                   expense.btnSave.PerformClick()
                   ' For a form, selects the list tab, runs the advanced and the detail searches,
                   ' and returns the distinct letters of its vouchers, a slash, then the distinct
                   ' letters of its detail lines without the 合计 total line.
                   Dim letters = Function(f As ufrmMore)
                                     f.tcMain.SelectedTab = f.tabPage1
                                     f.btnAdvance.PerformClick()
                                     f.btnDetAdv.PerformClick()
                                     Dim lines = f.DsMain.Tables("vtbyssyspzmx").Rows.Cast(Of DataRow)
                                     Return String.Join(",", f.DsMain.Tables("tbyssyspz").Rows.Cast(Of DataRow).Select(Function(r) r("PZZ")).Distinct()) & "/" &
                                         String.Join(",", lines.Where(Function(r) CStr(r("ZY")) <> "合计").Select(Function(r) r("PZZ")).Distinct())
                                 End Function
                   ' Each form shows only its own letter in both tables, Z for the expense form
                   ' and S for the adjustment, though both kinds are in the database.
                   Assert.Equal("Z/Z|S/S", letters(expense) & "|" & letters(adjustment))
               End Sub)
    End Sub

    <Fact>
    Public Sub AnUnpostedAdjustmentIsNotBookedAgainstTheBudget()
        Ui.Run(Sub()
                   ExpenseTests.MakeBudget(704, "A704")
                   ' Passing Nothing to the ByRef argument discards the adjustment form, and only
                   ' the expense form is used.
                   Dim expense = AdjustAndOpenExpense("A704", "120", Nothing)
                   ' The unposted 120 adjustment leaves object 01's remaining budget at 1000, so a
                   ' line of 1100 is still refused.
                   Assert.StartsWith("剩余预算不足，操作被拒绝！剩余预算:1000", ExpenseTests.AddLine(expense, "A704", "01", "1100").Single())
               End Sub)
    End Sub

    ' Whether a click at the control's point reaches it: it holds the point, and no control in
    ' front of it, inside the area, does.
    Private Function Reaches(ByVal c As Control, ByVal x As Integer, ByVal y As Integer, ByVal area As Control) As Boolean
        ' The point is fixed in screen coordinates once and then re-expressed in each parent's
        ' client coordinates on the way up; area must be an ancestor of c, or the walk reaches a
        ' control with no parent and fails.
        Dim screenPoint = c.PointToScreen(New Point(x, y))
        Do Until c Is area
            Dim p = c.Parent.PointToClient(screenPoint)
            ' A point outside c's bounds at any level is clipped there, so the click cannot reach
            ' it.
            If Not c.Bounds.Contains(p) Then Return False
            ' A parent's Controls run from front to back, so only siblings listed before c can
            ' cover it; a visible one whose bounds hold the point takes the click.
            For Each other As Control In c.Parent.Controls
                If other Is c Then Exit For
                If other.Visible AndAlso other.Bounds.Contains(p) Then Return False
            Next
            c = c.Parent
        Loop
        Return True
    End Function

    <Fact>
    Public Sub TheDetailSearchsDatesAmountFilterAndMonthsCanBeClicked()
        Ui.Run(Sub()
                   Dim adjustment = NewAdjustment()
                   Dim home = adjustment.MdiParent.MdiChildren.OfType(Of ufrmsysFace_YS).First()
                   Dim expense = OpenFromHome(Of BudgetExpenseForm)(home, home.btn41_BXD)
                   For Each frm As ufrmMore In {adjustment, expense}
                       frm.tcMain.SelectedTab = frm.tabPage1
                       ' DoEvents lets the newly shown tab finish its layout before any bounds are
                       ' measured.
                       Application.DoEvents()
                       ' The centres of both date boxes and of the amount filter txtFHE must be
                       ' clickable within pnlDetlook; txtFHE is read through each form's own type.
                       For Each c As Control In {frm.DatDetCx1, frm.DatDetCx2, If(frm Is expense, expense.txtFHE, adjustment.txtFHE)}
                           Assert.True(Reaches(c, c.Width \ 2, c.Height \ 2, frm.pnlDetlook), c.Name)
                       Next
                       For Each item As ListViewItem In frm.lvMonth.Items
                           ' Each month item is hit 5 pixels inside its left edge, halfway down.
                           Assert.True(Reaches(frm.lvMonth, item.Bounds.X + 5, item.Bounds.Y + item.Bounds.Height \ 2, frm.pnlDetlook), item.Text)
                       Next
                   Next
               End Sub)
    End Sub
End Class

Imports RALBETRA

''' <summary>The expense voucher as the home button 报销单 opens it.</summary>
Public Class ExpenseTests
    ' A leaf subject with two budget objects: department 财务部 (budget 1000, refused over budget)
    ' and department 销售部 (budget 500, asked about).
    Friend Shared Sub MakeBudget(ByVal sysbh As Integer, ByVal code As String)
        ' Each test passes its own SYSBH and code (601 to 609, 701 to 704), so no two tests share
        ' a subject or its objects.
        ExecSQL("insert into tbyssyskm (SYSBH,KMBH,KMMC,MEMO,TYPNAM,HSWB,HSWBMC,SHJG,EXP3,TMP5,DWRATE) values (" & sysbh & "," & AddYh(code, 3) & ",N'测试" & code & "',N'测试" & code & "',N'办公费','N',N'年度预算',1,0,0,2026)", False, Nothing, True, pubComm2)
        ' Object 01 has DAT02 1000 and rule 超预算拒绝 (refuse), object 02 has 500 and 超预算提醒 (ask);
        ' DAT11 and DAT12 start at 0, and the tests read a posted adjustment back from DAT11 and a
        ' posted expense from DAT12, both linked through EXP3.
        ExecSQL("insert into tbyssysxm (EXP3,DAT07N,ISQMTH,KMBH,KMMC,DWRATE,DAT02,DAT11,DAT12,EASYCODE,QTHSXM,SHJG) values " &
                "(" & sysbh & ",1,1,'01',N'财务部',2026,1000,0,0,N'超预算拒绝',N'专款专用',1)," &
                "(" & sysbh & ",2,1,'02',N'销售部',2026,500,0,0,N'超预算提醒',N'专款专用',1)", False, Nothing, True, pubComm2)
    End Sub

    Friend Shared Function OpenVouchers(ByVal button As Func(Of ufrmsysFace_YS, Button)) As ufrmMore
        ' Every voucher test signs in as admin on SYS01 and opens the home form afresh, and the
        ' caller chooses the button, so one path serves both voucher kinds.
        SignIn("SYS01", "admin")
        Dim home = OpenHome()
        Return OpenFromHome(Of ufrmMore)(home, button(home))
    End Function

    ''' <summary>
    ''' Returns a handler for Answering: it expects a ufrmShowtip picker, selects the first row
    ''' whose column equals value and confirms; a non-null text means a message box came instead,
    ''' and its wording is thrown as the failure.
    ''' </summary>
    Friend Shared Function PickRow(ByVal column As String, ByVal value As String) As Action(Of Form, String)
        Return Sub(f, text)
                   If text IsNot Nothing Then Throw New InvalidOperationException(text)
                   Dim tip = CType(f, ufrmShowtip)
                   tip.dgvView.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(column).Value) = value).Selected = True
                   tip.btnOK.PerformClick()
               End Sub
    End Function

    ' Picks the line's subject by its code (picker or direct hit) and its budget object through the picker.
    Friend Shared Sub PickSubjectAndObject(ByVal frm As BudgetExpenseForm, ByVal subject As String, ByVal obj As String)
        frm.txt1KMBH.Text = subject
        Answering(Sub() Raise(frm.txt1KMBH, "OnDoubleClick", EventArgs.Empty), PickRow("科目代号", subject))
        Answering(Sub() Raise(frm.BudgetObjectCode, "OnDoubleClick", EventArgs.Empty), PickRow("编号", obj))
    End Sub

    ' Enters a line: subject by its code (picker or direct hit), object through its picker, summary and
    ' amount, then 插入; message boxes get reply. Returns their texts.
    Friend Shared Function AddLine(ByVal frm As BudgetExpenseForm, ByVal subject As String, ByVal obj As String, ByVal amount As String, Optional ByVal reply As DialogResult = DialogResult.OK) As List(Of String)
        ' The entry panel is opened only when hidden, so AddLine can be called again and again on
        ' one voucher.
        If Not frm.InsertPanel.Visible Then frm.btnClsone.PerformClick()
        PickSubjectAndObject(frm, subject, obj)
        frm.SummaryCombo.SelectedIndex = 0
        frm.txt1DF.Text = amount
        ' reply goes to Messages as the answer to the boxes raised; OK is enough for refusals,
        ' while the box that asks about going over budget is answered Yes or No.
        Return Messages(Sub() frm.btnIns.PerformClick(), reply)
    End Function

    Private Function NewVoucher() As BudgetExpenseForm
        ' btnAdd is pressed once, so the form starts on a blank voucher with its number, letter
        ' and period filled.
        Dim frm = CType(OpenVouchers(Function(h) h.btn41_BXD), BudgetExpenseForm)
        frm.btnAdd.PerformClick()
        Return frm
    End Function

    <Fact>
    Public Sub AVoucherWithTwoLinesIsSavedWithTotalsAndWordsAndARepeatIsRefused()
        Ui.Run(Sub()
                   MakeBudget(601, "E601")
                   Dim frm = NewVoucher()
                   ' A new voucher takes letter Z and period 2026/12, the same year and month
                   ' DataTests reads from ysnownian and ysnowyue in tbcwparam.
                   Assert.Equal("Z|2026|12|202612", String.Join("|", frm.cmbPZZ.Text, frm.txtYER.Text, frm.txtYUE.Text, frm.PeriodTextBox.Text))
                   frm.txt1KMBH.Text = "E601"
                   ' E601 names a single subject, so the double-click fills 测试E601 directly and
                   ' any dialog fails the test.
                   Answering(Sub() Raise(frm.txt1KMBH, "OnDoubleClick", EventArgs.Empty), Sub(f, text) Throw New InvalidOperationException("the picker opened for one subject"))
                   Assert.Equal("测试E601", frm.txt1KMMC.Text)
                   Assert.Empty(AddLine(frm, "E601", "01", "300"))
                   Assert.Empty(AddLine(frm, "E601", "02", "120.5"))
                   ' Object 01 already has a line, so a second one is refused before its amount is
                   ' weighed.
                   Assert.Equal({"同一个预算对象的预算科目在同一张单据中不允许重复！"}, AddLine(frm, "E601", "01", "10"))
                   ' 300 + 120.5 = 420.5, spelled 肆佰贰拾元伍角 in words.
                   Assert.Equal("420.5|肆佰贰拾元伍角", frm.txtXX.Text & "|" & frm.txtDX.Text)
                   frm.btnSave.PerformClick()
                   ' The header is found by its number PZBH; the two lines sum to 420.5 in DFE,
                   ' stored with four decimals.
                   Assert.Equal("2|420.5000|Z", getFieldValue("tbyssyspzd d join tbyssyspz p on p.SYSBH=d.BH", "concat_ws('|',count(*),sum(d.DFE),min(p.PZZ))", "where p.PZBH=" & AddYh(frm.txtBH.Text, 3)))
               End Sub)
    End Sub

    <Fact>
    Public Sub ALineOverTheRemainingBudgetIsRefusedOrAskedByTheObjectsRule()
        Ui.Run(Sub()
                   MakeBudget(602, "E602")
                   Dim frm = NewVoucher()
                   ' 1200 is over object 01's 1000 under the refuse rule, so there is one message
                   ' and no line.
                   Dim refused = AddLine(frm, "E602", "01", "1200")
                   Assert.Single(refused)
                   Assert.StartsWith("剩余预算不足，操作被拒绝！剩余预算:1000", refused(0))
                   ' 600 is over object 02's 500 under the ask rule; answering No leaves the grid
                   ' empty, and answering Yes below adds the line.
                   Dim asked = AddLine(frm, "E602", "02", "600", DialogResult.No)
                   Assert.StartsWith("剩余预算不足，是否继续？剩余预算:500", asked.Single())
                   Assert.Equal(0, frm.dgvMain.Rows.Count)
                   AddLine(frm, "E602", "02", "600", DialogResult.Yes)
                   Assert.Equal(1, frm.dgvMain.Rows.Count)
                   ' 800 fits within 1000 and is saved together with the 600 line.
                   AddLine(frm, "E602", "01", "800")
                   frm.btnSave.PerformClick()
                   ' The next voucher counts what is booked but not posted: 1000 < 300 + 800.
                   frm.btnAdd.PerformClick()
                   Assert.StartsWith("剩余预算不足，操作被拒绝！剩余预算:1000 未过账报销:800", AddLine(frm, "E602", "01", "300").Single())
               End Sub)
    End Sub

    <Fact>
    Public Sub ALineNeedsItsFields()
        Ui.Run(Sub()
                   Dim frm = NewVoucher()
                   frm.btnClsone.PerformClick()
                   ' With nothing entered, 插入 gives only the required-fields message.
                   Assert.Equal({"报销对象、费用科目、摘要用途、报销金额等项目必填！"}, Messages(Sub() frm.btnIns.PerformClick()))
               End Sub)
    End Sub

    <Fact>
    Public Sub PostingCountsTheLinesAsPostedAndLowersTheRemainingBudget()
        Ui.Run(Sub()
                   MakeBudget(603, "E603")
                   Dim frm = NewVoucher()
                   AddLine(frm, "E603", "01", "200")
                   frm.btnSave.PerformClick()
                   ' btnHJ1, btnHJ2 and btnHJ3, pressed in this order, set 已审核, 已复核 and 已过账, and
                   ' picSHT becomes visible.
                   frm.btnHJ1.PerformClick()
                   frm.btnHJ2.PerformClick()
                   frm.btnHJ3.PerformClick()
                   Assert.Equal("已审核|已复核|已过账|True", String.Join("|", frm.txtSHZT.Text, frm.txtFHZT.Text, frm.txtGZZT.Text, frm.picSHT.Visible))
                   ' Posting books the 200 into object 01's DAT12.
                   Assert.Equal("200.0000", getFieldValue("tbyssysxm", "DAT12", "where EXP3=603 and DAT07N=1"))
                   frm.btnAdd.PerformClick()
                   PickSubjectAndObject(frm, "E603", "01")
                   ' The next line's remaining budget is 1000 − 200 = 800.
                   Assert.Equal("800", frm.txt1SYYS.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub UndoingThePostingTakesTheAmountsBack()
        Ui.Run(Sub()
                   MakeBudget(604, "E604")
                   Dim frm = NewVoucher()
                   AddLine(frm, "E604", "02", "50")
                   frm.btnSave.PerformClick()
                   ' btnHJ3 works as a toggle even without the two review steps: the first press
                   ' books 50 into object 02's DAT12, and the second press takes it back to 0.
                   frm.btnHJ3.PerformClick()
                   Assert.Equal("50.0000", getFieldValue("tbyssysxm", "DAT12", "where EXP3=604 and DAT07N=2"))
                   frm.btnHJ3.PerformClick()
                   Assert.Equal("0.0000", getFieldValue("tbyssysxm", "DAT12", "where EXP3=604 and DAT07N=2"))
               End Sub)
    End Sub

    <Fact>
    Public Sub VouchersAreFoundByNumberAndTheirLinesByMonthWithATotalLine()
        Ui.Run(Sub()
                   MakeBudget(605, "E605")
                   Dim frm = NewVoucher()
                   AddLine(frm, "E605", "01", "30")
                   AddLine(frm, "E605", "02", "20")
                   frm.btnSave.PerformClick()
                   Dim number = frm.txtBH.Text
                   frm.tcMain.SelectedTab = frm.tabPage1
                   ' Searching the list tab by the saved number returns exactly that voucher.
                   frm.TextBox1.Text = number
                   frm.btnFind.PerformClick()
                   Assert.Equal({number}, frm.dgvView.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("PZBH").Value)).ToArray())
                   ' The twelfth month item, matching period month 12, lists both lines and ends
                   ' with a total row whose PZRQ is ∑; lines of other vouchers from that month may
                   ' also appear, so the rows are filtered by number or by 合计.
                   frm.lvMonth.Items(11).Selected = True
                   Raise(frm.lvMonth, "OnClick", EventArgs.Empty)
                   Dim lines = frm.DsMain.Tables("vtbyssyspzmx").Rows.Cast(Of DataRow).Where(Function(r) CStr(r("PZBH")) = number OrElse CStr(r("ZY")) = "合计").ToList()
                   Assert.Equal("30.0000|20.0000", String.Join("|", lines.Where(Function(r) CStr(r("PZBH")) = number).Select(Function(r) r("DFE").ToString())))
                   Assert.Equal("∑", CStr(lines.Last()("PZRQ")))
                   ' The first month item gives no rows at all, not even a total line.
                   frm.lvMonth.Items(0).Selected = True
                   Raise(frm.lvMonth, "OnClick", EventArgs.Empty)
                   Assert.Equal(0, frm.DsMain.Tables("vtbyssyspzmx").Rows.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub PrintingShowsTheChosenFormatWithCompanyWordsAndLines()
        Ui.Run(Sub()
                   MakeBudget(606, "E606")
                   Dim frm = NewVoucher()
                   AddLine(frm, "E606", "01", "66")
                   frm.btnSave.PerformClick()
                   Dim page As String = ""
                   ' The first dialog offers the print formats as radio buttons; the last one is
                   ' checked and accepted, and the next dialog holds the viewer, whose page is
                   ' copied before it closes.
                   Answering(Sub() frm.btnPrint.PerformClick(), Sub(f, text)
                                                                    Dim second = f.Controls.OfType(Of RadioButton).LastOrDefault()
                                                                    If second IsNot Nothing Then
                                                                        second.Checked = True
                                                                        f.AcceptButton.PerformClick()
                                                                    Else
                                                                        page = f.Controls.OfType(Of Microsoft.Reporting.WinForms.ReportViewer).Single().PageText
                                                                        f.Close()
                                                                    End If
                                                                End Sub)
                   ' The last format is repYsbxd1; the stub page lists prtp1 to prtp3 as name:
                   ' value, and [D1] heads the rows of the data source named D1.
                   Assert.StartsWith("RALBETRA.repYsbxd1.rdlc", page)
                   Assert.Contains("prtp1: 示例科技有限公司", page)
                   ' prtp2 spells the 66 total in words.
                   Assert.Contains("prtp2: 陆拾陆元整", page)
                   Assert.Contains("prtp3: 示例市示例路1号", page)
                   Assert.Contains(frm.txtBH.Text, page)
                   Assert.Contains("[D1]", page)
               End Sub)
    End Sub

    <Fact>
    Public Sub AVoucherIsDeletedWithItsLinesAndATakenNumberIsRenewed()
        Ui.Run(Sub()
                   MakeBudget(607, "E607")
                   Dim frm = NewVoucher()
                   Dim taken = frm.txtBH.Text
                   ' A header is inserted with the number the new voucher shows, so saving finds
                   ' that number taken and must issue another.
                   ExecSQL("insert into tbyssyspz (SYSBH,PZBH) values (9607," & AddYh(taken, 3) & ")", False, Nothing, True, pubComm2)
                   AddLine(frm, "E607", "01", "5")
                   frm.btnSave.PerformClick()
                   Assert.NotEqual(taken, frm.txtBH.Text)
                   Dim id = frm.lbSysbh.Text
                   Assert.Equal("1", getFieldValue("tbyssyspzd", "count(*)", "where BH=" & id))
                   ' The delete confirmation is answered Yes, and the header and its one line must
                   ' both be gone.
                   Messages(Sub() frm.btnDel.PerformClick(), DialogResult.Yes)
                   Assert.Equal("0|0", getFieldValue("tbyssyspz", "count(*)", "where SYSBH=" & id) & "|" & getFieldValue("tbyssyspzd", "count(*)", "where BH=" & id))
               End Sub)
    End Sub

    <Fact>
    Public Sub QuantityTimesPriceFillsTheAmountAndARemovedLineGoesWithItsTotal()
        Ui.Run(Sub()
                   MakeBudget(608, "E608")
                   Dim frm = NewVoucher()
                   AddLine(frm, "E608", "01", "10")
                   AddLine(frm, "E608", "02", "20")
                   ' Quantity 3 and price 12.5 go into row 0; clicking row 1 ends the edit, and
                   ' BBJE becomes 3 × 12.5 = 37.5.
                   TypeIntoCell(frm.dgvMain.Rows(0).Cells("SL"), "3")
                   TypeIntoCell(frm.dgvMain.Rows(0).Cells("DJ"), "12.5")
                   ClickCell(frm.dgvMain.Rows(1).Cells("ZY"))
                   Assert.Equal(37.5D, CDec(frm.dgvMain.Rows(0).Cells("BBJE").Value))
                   ' Row 1 is current after the click, so the 20 line is deleted; the total falls
                   ' back to 10, row 0's entered amount, not its 37.5 BBJE.
                   frm.btnDelrow.PerformClick()
                   Assert.Equal("10|壹拾元整", frm.txtXX.Text & "|" & frm.txtDX.Text)
                   frm.btnSave.PerformClick()
                   ' One line is saved, and it keeps 37.5 in BBJE.
                   Assert.Equal("1|37.5000", getFieldValue("tbyssyspzd", "concat_ws('|',count(*),max(BBJE))", "where BH=" & frm.lbSysbh.Text))
               End Sub)
    End Sub

    <Fact>
    Public Sub TheSettlementListIsEditedAndReloaded()
        Ui.Run(Sub()
                   Dim frm = NewVoucher()
                   ' btnJS opens the type editor: a row is added, 会议费 is typed into the editing
                   ' cell, saved, and the editor closed, after which the settlement combo must
                   ' list it.
                   Answering(Sub() frm.btnJS.PerformClick(), Sub(f, text)
                                                                 Dim types = CType(f, ufrmType)
                                                                 types.btnAdd.PerformClick()
                                                                 types.dgvView.EditingControl.Text = "会议费"
                                                                 types.btnSave.PerformClick()
                                                                 types.Close()
                                                             End Sub)
                   Assert.Contains("会议费", frm.SettlementMethodCombo.Items.Cast(Of String))
               End Sub)
    End Sub

    ' Selects the voucher's row in the list.
    Private Sub SelectInList(ByVal frm As BudgetExpenseForm, ByVal sysbh As String)
        frm.tcMain.SelectedTab = frm.tabPage1
        ' Setting CurrentCell to the first cell of the row with that SYSBH selects the voucher for
        ' btnEdit.
        frm.dgvView.CurrentCell = frm.dgvView.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("SYSBH").Value) = sysbh).Cells(0)
    End Sub

    <Fact>
    Public Sub EditOpensTheSelectedVoucherWithItsLinesAndReviewStatuses()
        Ui.Run(Sub()
                   MakeBudget(609, "E609")
                   Dim frm = NewVoucher()
                   AddLine(frm, "E609", "01", "10")
                   frm.btnSave.PerformClick()
                   ' lbSysbh holds the saved header's SYSBH, the key that the lines' BH refers to.
                   Dim first = frm.lbSysbh.Text
                   frm.btnAdd.PerformClick()
                   AddLine(frm, "E609", "02", "20")
                   frm.btnSave.PerformClick()
                   frm.btnHJ1.PerformClick()
                   frm.btnHJ3.PerformClick()
                   ' The second voucher is audited and posted while the first stays untouched,
                   ' then the first is reopened.
                   SelectInList(frm, first)
                   frm.btnEdit.PerformClick()
                   ' Edit loads the first voucher's own 10 and its unreviewed states, none carried
                   ' over from the second voucher.
                   Assert.Equal("10.0000|未审核|未复核|未过账", String.Join("|", frm.txtXX.Text, frm.txtSHZT.Text, frm.txtFHZT.Text, frm.txtGZZT.Text))
                   ' Saving the reopened voucher keeps its single line, and auditing it stores 管理员
                   ' in SHNAM for the admin who signed in.
                   frm.btnSave.PerformClick()
                   frm.btnHJ1.PerformClick()
                   Assert.Equal("1|管理员", getFieldValue("tbyssyspzd", "count(*)", "where BH=" & first) & "|" & getFieldValue("tbyssyspz", "SHNAM", "where SYSBH=" & first))
               End Sub)
    End Sub
End Class

Imports RALBETRA

''' <summary>
''' The business trip request form, opened by ShowForm with its event as its home button would; the
''' button itself stays hidden in this edition (the home page offers the function in another one).
''' </summary>
Public Class TripTests
    Private Function OpenTrips() As BusinessTripForm
        SignIn("SYS01", "admin")
        Dim main = CType(OpenHome().MdiParent, ufrmMain)
        ' ShowForm is given the main window, the form's full type name and "170130". The CType
        ' throws if what it returns is not a BusinessTripForm.
        Dim frm = CType(main.ShowForm(main, "RALBETRA.BusinessTripForm", "170130"), BusinessTripForm)
        ' Lets the window messages that opening the form queued run before the test reads its
        ' controls.
        Application.DoEvents()
        Return frm
    End Function

    ' Clicks the day on the calendar that showDat shows from the button, once its day numbers show.
    Private Sub PickDate(ByVal button As Button, ByVal day As Date)
        ' Assumes the calendar window opened by the click is the last open form and holds exactly
        ' one MonthCalendar. Single throws otherwise.
        button.PerformClick()
        Dim cal = Application.OpenForms.Cast(Of Form).Last().Controls.OfType(Of MonthCalendar).Single()
        ' Renders the calendar and counts pixels darker than 0.3 brightness in a band that starts
        ' at a third of its height and is half its height tall; for a height of 162 that is rows
        ' 54 to 134. A blank calendar fails here, not later as a missed hit test.
        Dim shown As New Bitmap(cal.Width, cal.Height)
        cal.DrawToBitmap(shown, New Rectangle(Point.Empty, cal.Size))
        Dim dark = Aggregate x In Enumerable.Range(0, cal.Width), y In Enumerable.Range(cal.Height \ 3, cal.Height \ 2) Where shown.GetPixel(x, y).GetBrightness() < 0.3 Into Count()
        Assert.True(dark > 100, "day numbers drawn: " & dark)
        ' Scans every third pixel until HitTest maps one to the wanted day. Next-month dates count
        ' too, since the day two ahead may show in the trailing days. The first match gets a mouse
        ' down and up, and the scan stops.
        For y = 0 To cal.Height - 1 Step 3
            For x = 0 To cal.Width - 1 Step 3
                Dim hit = cal.HitTest(x, y)
                If (hit.HitArea = MonthCalendar.HitArea.Date OrElse hit.HitArea = MonthCalendar.HitArea.NextMonthDate) AndAlso hit.Time.Date = day Then
                    Dim e As New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)
                    Raise(cal, "OnMouseDown", e)
                    Raise(cal, "OnMouseUp", e)
                    Exit Sub
                End If
            Next
        Next
        ' Reached only when no scanned point shows the day; the day goes into the failure text.
        Assert.True(False, "no day " & day)
    End Sub

    <Fact>
    Public Sub ARequestIsAddedForTheSignedInUserWithDaysAndAmountInWords()
        Ui.Run(Sub()
                   Dim frm = OpenTrips()
                   frm.btnAdd.PerformClick()
                   Assert.Matches("^NO" & Format(Today, "yyyyMM") & "\d{4}$", frm.txtBH.Text)
                   Assert.Equal("SYS01|管理员|财务部|" & Format(Today, "yyyy-MM-dd"), String.Join("|", frm.txtGH.Text, frm.txtNAM.Text, frm.txtBM.Text, frm.txtKSRQ.Text))
                   ' The end date is two days after the start date, which is today, and the count
                   ' of 3 includes both ends: today, +1, +2.
                   PickDate(frm.Button7, Today.AddDays(2))
                   Assert.Equal("3", frm.txtNJTS.Text)
                   ' Setting the amount fills txtQT with its amount in words, digit by digit: 1
                   ' thousand, 2 hundred, 3 ten, 4 yuan, then 5 jiao and 6 fen for the decimals.
                   frm.txtISJ.Text = "1234.56"
                   Assert.Equal("壹仟贰佰叁拾肆元伍角陆分", frm.txtQT.Text)
                   frm.txtNR.Text = "客户拜访"
                   frm.btnSave.PerformClick()
                   ' Reads the saved row back by its number. The expected text puts the start date
                   ' in JG and the end date in GG.
                   Assert.Equal("SYS01|" & Format(Today, "yyyy-MM-dd") & "|" & Format(Today.AddDays(2), "yyyy-MM-dd") & "|3|1234.56|壹仟贰佰叁拾肆元伍角陆分", getFieldValue("tbrsqjd", "concat_ws('|',GH,JG,GG,convert(int,DG),round(ISJ,2),QT)", "where DJNO='" & frm.txtBH.Text & "'"))
               End Sub)
    End Sub

    <Fact>
    Public Sub TheApplicantComesFromThePickerOrHisNumberAndTheDepartmentFromTheTree()
        Ui.Run(Sub()
                   Dim frm = OpenTrips()
                   frm.btnAdd.PerformClick()
                   ' The double-click opens a ufrmShowtip picker as a modal window. Answering
                   ' catches it on its timer, selects the E001 row and presses OK. A failed cast
                   ' from another window is rethrown after the action returns.
                   Answering(Sub() Raise(frm.txtGH, "OnDoubleClick", EventArgs.Empty), Sub(f, text)
                                                                                          Dim tip = CType(f, ufrmShowtip)
                                                                                          tip.dgvView.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("員工編號").Value = "E001").Selected = True
                                                                                          tip.btnOK.PerformClick()
                                                                                      End Sub)
                   Assert.Equal("E001|张三|销售员|销售部|2", String.Join("|", frm.txtGH.Text, frm.txtNAM.Text, frm.txtZW.Text, frm.txtBM.Text, frm.txtBMH.Text))
                   frm.txtGH.Text = "E002"
                   ' Enter on a typed number looks the employee up. Messages presses OK on any
                   ' message box so the key press cannot block.
                   Messages(Sub() Raise(frm.txtGH, "OnKeyPress", New KeyPressEventArgs(ChrW(13))))
                   Assert.Equal("李四|文员|行政部|3", String.Join("|", frm.txtNAM.Text, frm.txtZW.Text, frm.txtBM.Text, frm.txtBMH.Text))
                   Answering(Sub() Raise(frm.txtBM, "OnDoubleClick", EventArgs.Empty), Sub(f, text)
                                                                                          Dim tree = CType(f, ufrmTreedlg)
                                                                                          ' Choosing the third top-level node is expected to
                                                                                          ' give 行政部 with department number 3.
                                                                                          tree.tvData.SelectedNode = tree.tvData.Nodes(2)
                                                                                          tree.btnOK.PerformClick()
                                                                                      End Sub)
                   Assert.Equal("行政部|3", frm.txtBM.Text & "|" & frm.txtBMH.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub ARequestNeedsAnEndDateAndAnApplicantAndATakenNumberIsRenewed()
        Ui.Run(Sub()
                   Dim frm = OpenTrips()
                   frm.btnAdd.PerformClick()
                   ' Assert.Equal compares the whole list, so a second message box, or none, fails
                   ' the test.
                   Assert.Equal({"出差日期截止日期必填！"}, Messages(Sub() frm.btnSave.PerformClick()))
                   frm.txtJSRQ.Text = "2026-12-05"
                   frm.txtNAM.Text = ""
                   Assert.Equal({"申请人名称必填！"}, Messages(Sub() frm.btnSave.PerformClick()))
                   frm.txtNAM.Text = "管理员"
                   Dim taken = frm.txtBH.Text
                   ' Stores a row with the form's current number through pubComm2, so the save
                   ' meets a taken number. The asserts then expect the form to take a new number
                   ' and save the record under it.
                   ExecSQL("insert into tbrsqjd (SYSBH,DJNO) values (9999," & AddYh(taken, 3) & ")", False, Nothing, True, pubComm2)
                   frm.btnSave.PerformClick()
                   Assert.NotEqual(taken, frm.txtBH.Text)
                   Assert.Equal("管理员", getFieldValue("tbrsqjd", "NAM", "where DJNO=" & AddYh(frm.txtBH.Text, 3)))
               End Sub)
    End Sub

    <Fact>
    Public Sub ARequestIsFoundReviewedAndDeleted()
        Ui.Run(Sub()
                   Dim frm = OpenTrips()
                   frm.btnAdd.PerformClick()
                   frm.txtJSRQ.Text = "2026-12-09"
                   frm.txtNR.Text = "展会"
                   frm.btnSave.PerformClick()
                   Dim number = frm.txtBH.Text
                   frm.tcMain.SelectedTab = frm.tabPage1
                   frm.TextBox1.Text = "展会"
                   ' The search by 展会 is expected to list exactly this one request.
                   frm.btnFind.PerformClick()
                   Assert.Equal({number}, frm.dgvView.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("DJNO").Value)).ToArray())
                   Raise(frm.dgvView, "OnDoubleClick", EventArgs.Empty)
                   Assert.Equal({"审核", "确认", "批准"}, {frm.btnHJ1.Text, frm.btnHJ2.Text, frm.btnHJ3.Text})
                   ' Presses the first and third buttons only. The expected "||" needs QRNAM to be
                   ' empty text, since concat_ws skips NULL values and would give one separator.
                   frm.btnHJ1.PerformClick()
                   frm.btnHJ3.PerformClick()
                   Assert.True(frm.picSH.Visible)
                   Assert.Equal("管理员||管理员", getFieldValue("tbrsqjd", "concat_ws('|',SHNAM,QRNAM,LDNAM)", "where DJNO=" & AddYh(number, 3)))
                   Dim page As String = ""
                   ' Printing opens a window holding one ReportViewer. Its page text is kept and
                   ' the window is closed, so the action can return.
                   Answering(Sub() frm.btnPrint.PerformClick(), Sub(f, text)
                                                                    page = f.Controls.OfType(Of Microsoft.Reporting.WinForms.ReportViewer).Single().PageText
                                                                    f.Close()
                                                                End Sub)
                   Assert.StartsWith("RALBETRA.repHrcfd.rdlc", page)
                   Assert.Contains("展会", page)
                   ' The deletion asks first; Yes is pressed on each message box, and the count
                   ' then confirms the row is gone.
                   Messages(Sub() frm.btnDel.PerformClick(), DialogResult.Yes)
                   Assert.Equal("0", getFieldValue("tbrsqjd", "count(*)", "where DJNO=" & AddYh(number, 3)))
               End Sub)
    End Sub

    <Fact>
    Public Sub TheExpenseClerkByNumberIsSavedAndFoundAgain()
        Ui.Run(Sub()
                   Dim frm = OpenTrips()
                   frm.btnAdd.PerformClick()
                   frm.txtJSRQ.Text = Format(Today, "yyyy-MM-dd")
                   frm.txtCFGH.Text = "E001"
                   ' Enter after typing the clerk's number fills the name.
                   Raise(frm.txtCFGH, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
                   Assert.Equal("张三", frm.txtCFNAM.Text)
                   frm.btnSave.PerformClick()
                   Dim number = frm.txtBH.Text
                   ' A second Add clears the form. The saved row is made the current cell before
                   ' the double-click, so that row is the one loaded back.
                   frm.btnAdd.PerformClick()
                   frm.dgvView.CurrentCell = frm.dgvView.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("DJNO").Value = number).Cells(0)
                   Raise(frm.dgvView, "OnDoubleClick", EventArgs.Empty)
                   Assert.Equal("E001|张三", frm.txtCFGH.Text & "|" & frm.txtCFNAM.Text)
                   Assert.Equal("E001", getFieldValue("tbrsqjd", "CFGH", "where DJNO=" & AddYh(number, 3)))
               End Sub)
    End Sub
End Class

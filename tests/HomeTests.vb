Imports RALBETRA

''' <summary>The home page inside the main window, and the dialogs it opens.</summary>
Public Class HomeTests
    ''' <summary>
    ''' Expected once for each admin-only button that a plain user clicks. It says only the
    ''' administrator, SYS01, may perform the operation.
    ''' </summary>
    Private Const Refusal = "此项操作只有管理员才可以操作！管理员:SYS01"

    <Fact>
    Public Sub HomeListsTheReportsAndAnEventWithoutFormShowsTheError()
        Ui.Run(Sub()
                   SignIn("SYS01", "admin")
                   Dim home = OpenHome()
                   ' Column 6 of each report row holds its event code. The array compares in
                   ' order, so the order of the list's rows is asserted too. ReportTests opens the
                   ' reports by these same codes.
                   Assert.Equal({"250040", "250050", "250080", "250070", "250060"}, home.lvReport.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(6).Text).ToArray())
                   ' Button 42's event has no form behind it, so the click gives exactly one
                   ' message: the generic error for running a function.
                   Assert.Equal({"执行功能时出错！"}, Messages(Sub() home.btn42_YMJZ.PerformClick()))
                   home.MdiParent.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub APlainUserIsRefusedTheAdminDialogs()
        Ui.Run(Sub()
                   ' E001 signs in as a plain user. The password test below changes this password
                   ' to 456, and SubjectTests sets it back.
                   SignIn("E001", "123")
                   Dim home = OpenHome()
                   ' One refusal per click, in click order: backup, initialization, then the
                   ' parameter editor.
                   Assert.Equal({Refusal, Refusal, Refusal}, Messages(Sub()
                                                                          home.btn61_BF.PerformClick()
                                                                          home.btn11_CSH.PerformClick()
                                                                          home.btn12_YSCS.PerformClick()
                                                                      End Sub))
                   home.MdiParent.Close()
               End Sub)
    End Sub

    ' Opens the dialog through the button, and hands it to fill; message boxes get reply.
    Private Function Through(ByVal button As Button, ByVal fill As Action(Of Form), Optional ByVal reply As DialogResult = DialogResult.OK) As List(Of String)
        ' Answering hands over each window that appears as f, with its text. A Nothing text marks
        ' the dialog itself, which fill drives. Any other window is a message box whose result
        ' becomes reply, so a confirmation can be answered Yes. The list returned holds the
        ' message texts, which the asserts compare.
        Return Answering(Sub() button.PerformClick(), Sub(f, text) If text Is Nothing Then fill(f) Else f.DialogResult = reply)
    End Function

    <Fact>
    Public Sub TheAdminBacksUpChangesAParameterAndRestoresIt()
        Ui.Run(Sub()
                   SignIn("SYS01", "admin")
                   Dim home = OpenHome()
                   ' A fresh temporary file is the backup target, and the same path is handed back
                   ' for the restore.
                   Dim file = IO.Path.GetTempFileName()
                   Through(home.btn61_BF, Sub(f)
                                              CType(f, ufrmXBak).txtFile.Text = file
                                              CType(f, ufrmXBak).btnBak.PerformClick()
                                              f.Close()
                                          End Sub)
                   Through(home.btn12_YSCS, Sub(f)
                                                Dim grid = CType(f, ufrmCwParam).dgvMain
                                                ' The parameter row is found by its NAMSTR cell. Its
                                                ' value before the change must be 12, since the
                                                ' restore below brings back 12.
                                                Dim row = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("NAMSTR").Value = "ysnowyue")
                                                row.Cells("VALSTR").Value = "07"
                                                CType(f, ufrmCwParam).btnSave.PerformClick()
                                                f.Close()
                                            End Sub)
                   ' Finding 07 in the table first proves the save reached the database, so the
                   ' later 12 can only come from the restore.
                   Assert.Equal("07", getFieldValue("tbcwparam", "valstr", "where namstr='ysnowyue'"))
                   Dim texts = Through(home.btn61_BF, Sub(f)
                                                          CType(f, ufrmXBak).txtFile.Text = file
                                                          CType(f, ufrmXBak).btnRestore.PerformClick()
                                                          f.Close()
                                                      End Sub, DialogResult.Yes)
                   Assert.Equal({"恢复将覆盖现有数据，是否继续？", "恢复完成！"}, texts)
                   Assert.Equal("12", getFieldValue("tbcwparam", "valstr", "where namstr='ysnowyue'"))
                   ' The admin's user row is still there after the restore, so the sign-in data
                   ' came back with it.
                   Assert.Equal("SYS01", getFieldValue("tbsysuser", "USERNO", "where USERNO='SYS01'"))
                   home.MdiParent.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub InitializingRemovesTheVouchersAfterTheConfirmation()
        Ui.Run(Sub()
                   SignIn("SYS01", "admin")
                   ' A voucher header and a detail row, linked by 9001, give initialization
                   ' something to delete.
                   ExecSQL("insert into tbyssyspz (SYSBH,PZBH) values (9001,'T9001')", False, Nothing, True, pubComm2)
                   ExecSQL("insert into tbyssyspzd (BH,DFE) values (9001,10)", False, Nothing, True, pubComm2)
                   Dim home = OpenHome()
                   ' Yes answers the warning that initialized data cannot be recovered. Pressing
                   ' start is all the dialog needs.
                   Dim texts = Through(home.btn11_CSH, Sub(f) CType(f, ufrmXCsh).btnStart.PerformClick(), DialogResult.Yes)
                   Assert.Equal({"初始化后数据不能恢复，是否继续？", "初始化完成！"}, texts)
                   ' The counts cover the whole tables, so initialization must empty them
                   ' entirely, not just the rows inserted here.
                   Assert.Equal("0", getFieldValue("tbyssyspz", "count(*)", ""))
                   Assert.Equal("0", getFieldValue("tbyssyspzd", "count(*)", ""))
                   home.MdiParent.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub ThePasswordIsChangedOnlyWithTheOldOneAndTwoEqualNewOnes()
        Ui.Run(Sub()
                   SignIn("E001", "123")
                   Dim home = OpenHome()
                   ' Each attempt opens a fresh dialog through the button and returns its
                   ' messages. The dialog is closed only if it is still showing, since a
                   ' successful save may already have dismissed it.
                   Dim attempt = Function(old As String, new1 As String, new2 As String)
                                     Return Through(home.btnModpwd, Sub(f)
                                                                        Dim frm = CType(f, ufrmXPwd)
                                                                        frm.txtOld.Text = old
                                                                        frm.txtNew1.Text = new1
                                                                        frm.txtNew2.Text = new2
                                                                        frm.btnSave.PerformClick()
                                                                        If frm.Visible Then frm.Close()
                                                                    End Sub)
                                 End Function
                   ' A wrong old password is tried with matching new ones, so only that message is
                   ' expected.
                   Assert.Equal({"原密码错误！"}, attempt("bad", "456", "456"))
                   ' The right old password with two different new ones isolates the mismatch
                   ' check.
                   Assert.Equal({"两次输入的新密码不一致！"}, attempt("123", "456", "457"))
                   Assert.Equal({"密码修改成功！"}, attempt("123", "456", "456"))
                   home.MdiParent.Close()
                   ' Signing in with 456 after closing proves that the new password was stored.
                   SignIn("E001", "456")
               End Sub)
    End Sub

    <Fact>
    Public Sub TheLockedScreenOpensOnlyWithThePassword()
        Ui.Run(Sub()
                   SignIn("SYS01", "admin")
                   Dim home = OpenHome()
                   ' Set inside the dialog handler and read after ShowDialog returns.
                   Dim stillLocked As Boolean
                   Dim texts = Through(home.btnLck, Sub(f)
                                                        Dim frm = CType(f, ufrmXLck)
                                                        ' Closing is tried first, while the screen is
                                                        ' locked. stillLocked then shows that neither this
                                                        ' close nor the wrong password dismissed the screen.
                                                        frm.Close()
                                                        frm.txtPwd.Text = "bad"
                                                        frm.btnUnlock.PerformClick()
                                                        stillLocked = frm.Visible
                                                        frm.txtPwd.Text = "admin"
                                                        ' The right password unlocks the screen without a
                                                        ' message, so the only text collected is the one for
                                                        ' the bad password.
                                                        frm.btnUnlock.PerformClick()
                                                    End Sub)
                   Assert.Equal({"密码错误！"}, texts)
                   Assert.True(stillLocked)
                   home.MdiParent.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub ALinkButtonHandsItsAddressToTheOpenerAndTheProgramGoesOn()
        Ui.Run(Sub()
                   ' The file named by RALBETRA_OPENED receives the address handed to the opener,
                   ' so the test can read what would have been opened.
                   Dim file = IO.Path.GetTempFileName()
                   Environment.SetEnvironmentVariable("RALBETRA_OPENED", file)
                   SignIn("SYS01", "admin")
                   Dim home = OpenHome()
                   home.btn_1QQ.PerformClick()
                   ' The write may lag behind the click, so the file is polled up to 50 times at
                   ' 100 ms, five seconds in all, before the assert.
                   For i = 1 To 50
                       If IO.File.ReadAllText(file) <> "" Then Exit For
                       Threading.Thread.Sleep(100)
                   Next
                   ' The address arrives with exactly one trailing line feed.
                   Assert.Equal("tencent://Message/?menu=yes&exe=&uin=10000" & vbLf, IO.File.ReadAllText(file))
                   ' The home page is still visible, which shows the program kept running after
                   ' handing the address on.
                   Assert.True(home.Visible)
                   home.MdiParent.Close()
               End Sub)
    End Sub
End Class

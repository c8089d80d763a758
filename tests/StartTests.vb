Imports RALBETRA

Public Class StartTests
    <Fact>
    Public Sub SignInWithRightPasswordFillsTheUser()
        Ui.Run(Sub()
                   SignIn("SYS01", "admin")
                   ' A right password fills the globals with the user, its flag "1" and its
                   ' department, 01 财务部.
                   Assert.Equal("SYS01", pubEmpNo)
                   Assert.Equal("1", pubEmpTrant)
                   Assert.Equal("01", pubDepNo)
                   Assert.Equal("财务部", pubDepNam)
               End Sub)
    End Sub

    <Fact>
    Public Sub SignInWithWrongPasswordIsRefused()
        Ui.Run(Sub()
                   Dim frm As New ufrmLogin
                   frm.Show()
                   frm.txtUser.Text = "SYS01"
                   frm.txtPwd.Text = "wrong"
                   Dim texts = Messages(Sub() frm.btnOK.PerformClick())
                   Assert.Equal({"用户或密码错误！"}, texts)
                   ' The refused form does not get an OK result, so the sign-in does not go on.
                   Assert.NotEqual(DialogResult.OK, frm.DialogResult)
                   frm.Close()
               End Sub)
    End Sub
End Class

Imports System.Data.OleDb
Imports MicoLibrary.sysUtils

''' <summary>Sign-in: the user's number and password are checked against tbsysuser.</summary>
Public Class ufrmLogin
    Inherits Form

    Friend WithEvents txtUser As New TextBox With {.Location = New Point(90, 20), .Width = 150}
    Friend WithEvents txtPwd As New TextBox With {.Location = New Point(90, 55), .Width = 150, .PasswordChar = "*"c}
    Friend WithEvents btnOK As New Button With {.Text = "登录", .Location = New Point(60, 95)}
    Friend WithEvents btnCancel As New Button With {.Text = "退出", .Location = New Point(160, 95), .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Text = readValue("用户登录", ShowTyp)
        ClientSize = New Size(280, 135)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        Controls.Add(New Label With {.Text = readValue("用户", ShowTyp), .Location = New Point(20, 23), .AutoSize = True})
        Controls.Add(New Label With {.Text = readValue("密码", ShowTyp), .Location = New Point(20, 58), .AutoSize = True})
        Controls.AddRange(New Control() {txtUser, txtPwd, btnOK, btnCancel})
        ' Enter signs in and Escape cancels, as the two buttons would.
        AcceptButton = btnOK
        CancelButton = btnCancel
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' The number is trimmed but the password is compared as typed; the two parameters fill the
        ' question marks in that order.
        Dim cmd As New OleDbCommand("select USERNO,USERNAM,TRANT,DEPNO,DEPNAM from tbsysuser where USERNO=? and PWD=?", pubConn)
        cmd.Parameters.Add(New OleDbParameter With {.Value = txtUser.Text.Trim})
        cmd.Parameters.Add(New OleDbParameter With {.Value = txtPwd.Text})
        Using rd = cmd.ExecuteReader()
            ' No matching row keeps the dialog open with the focus in the password box for another
            ' try.
            If Not rd.Read() Then
                MsgBox(readValue("用户或密码错误！", ShowTyp))
                txtPwd.Focus()
                Exit Sub
            End If
            ' The user's number, name, TRANT value and department go into the shared globals that
            ' the main window reads, its title showing pubEmpNam.
            pubEmpNo = readValue(rd.GetValue(0))
            pubEmpNam = readValue(rd.GetValue(1))
            pubEmpTrant = readValue(rd.GetValue(2))
            pubDepNo = readValue(rd.GetValue(3))
            pubDepNam = readValue(rd.GetValue(4))
        End Using
        ' Setting DialogResult closes the modal dialog and lets Main go on to the main window; the
        ' cancel button's Cancel makes Main exit instead.
        DialogResult = DialogResult.OK
    End Sub
End Class

Imports System.Data.OleDb
Imports MicoLibrary.sysUtils

''' <summary>修改密码: the signed-in user's old password, then the new one twice.</summary>
Public Class ufrmXPwd
    Inherits Form

    Friend WithEvents txtOld As New TextBox With {.Location = New Point(110, 20), .Width = 150, .PasswordChar = "*"c}
    Friend WithEvents txtNew1 As New TextBox With {.Location = New Point(110, 55), .Width = 150, .PasswordChar = "*"c}
    Friend WithEvents txtNew2 As New TextBox With {.Location = New Point(110, 90), .Width = 150, .PasswordChar = "*"c}
    Friend WithEvents btnSave As New Button With {.Text = "确定", .Location = New Point(80, 130)}
    ''' <summary>
    ''' Its DialogResult closes the dialog as Cancel without any handler, and as CancelButton it
    ''' also answers the Esc key.
    ''' </summary>
    Friend WithEvents btnCancel As New Button With {.Text = "取消", .Location = New Point(180, 130), .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Text = readValue("修改密码", ShowTyp)
        ClientSize = New Size(300, 170)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        Controls.Add(New Label With {.Text = readValue("原密码", ShowTyp), .Location = New Point(20, 23), .AutoSize = True})
        Controls.Add(New Label With {.Text = readValue("新密码", ShowTyp), .Location = New Point(20, 58), .AutoSize = True})
        Controls.Add(New Label With {.Text = readValue("确认新密码", ShowTyp), .Location = New Point(20, 93), .AutoSize = True})
        Controls.AddRange(New Control() {txtOld, txtNew1, txtNew2, btnSave, btnCancel})
        AcceptButton = btnSave
        CancelButton = btnCancel
    End Sub

    ''' <summary>The password is the signed-in user's.</summary>
    Friend Shared Function PasswordIs(ByVal password As String) As Boolean
        ' OleDb binds the ? placeholders by position, so the user number must be added before the
        ' password. The function is Shared, so the lock screen checks passwords through it too.
        Dim cmd As New OleDbCommand("select count(*) from tbsysuser where USERNO=? and PWD=?", pubConn)
        cmd.Parameters.Add(New OleDbParameter With {.Value = pubEmpNo})
        cmd.Parameters.Add(New OleDbParameter With {.Value = password})
        ' A matching row gives a count of 1 or more and returns True. A wrong user number or a
        ' wrong password gives 0 and returns False.
        Return CInt(cmd.ExecuteScalar()) > 0
    End Function

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        ' The old password is checked first, so a wrong one stops the save before the two new
        ' entries are compared.
        If Not PasswordIs(txtOld.Text) Then
            MsgBox(readValue("原密码错误！", ShowTyp))
            Exit Sub
        End If
        ' Only equality is checked: two empty boxes pass, and the empty text then becomes the
        ' password.
        If txtNew1.Text <> txtNew2.Text Then
            MsgBox(readValue("两次输入的新密码不一致！", ShowTyp))
            Exit Sub
        End If
        ' Here the placeholders are PWD then USERNO, so the parameters go in the reverse order
        ' from PasswordIs.
        Dim cmd As New OleDbCommand("update tbsysuser set PWD=? where USERNO=?", pubConn)
        cmd.Parameters.Add(New OleDbParameter With {.Value = txtNew1.Text})
        cmd.Parameters.Add(New OleDbParameter With {.Value = pubEmpNo})
        cmd.ExecuteNonQuery()
        MsgBox(readValue("密码修改成功！", ShowTyp))
        DialogResult = DialogResult.OK
    End Sub
End Class

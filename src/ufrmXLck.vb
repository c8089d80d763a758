Imports MicoLibrary.sysUtils

''' <summary>锁定屏幕: covers the program until the signed-in user's password is typed.</summary>
Public Class ufrmXLck
    Inherits Form

    Friend WithEvents txtPwd As New TextBox With {.Width = 150, .PasswordChar = "*"c}
    Friend WithEvents btnUnlock As New Button With {.Text = "解锁"}
    ''' <summary>
    ''' This becomes True only after a correct password. Until then, the FormClosing handler cancels
    ''' every close, whatever triggers it.
    ''' </summary>
    Private unlocked As Boolean

    Public Sub New()
        Text = readValue("锁定屏幕", ShowTyp)
        FormBorderStyle = FormBorderStyle.None
        WindowState = FormWindowState.Maximized
        ' Borderless, maximized and topmost, the form covers the screen and stays above the
        ' program's other windows.
        TopMost = True
        ShowInTaskbar = False
        ' Anchor None centers this panel inside the table cell that fills the form, so the prompt
        ' sits in the middle of the screen.
        Dim pnl As New FlowLayoutPanel With {.AutoSize = True, .Anchor = AnchorStyles.None}
        pnl.Controls.Add(New Label With {.Text = readValue("程序已锁定，请输入密码", ShowTyp) & " " & pubEmpNam, .AutoSize = True, .Margin = New Padding(3, 8, 3, 3)})
        pnl.Controls.AddRange(New Control() {txtPwd, btnUnlock})
        Dim tbl As New TableLayoutPanel With {.Dock = DockStyle.Fill}
        tbl.Controls.Add(pnl)
        Controls.Add(tbl)
        AcceptButton = btnUnlock
    End Sub

    Private Sub btnUnlock_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnUnlock.Click
        If Not ufrmXPwd.PasswordIs(txtPwd.Text) Then
            MsgBox(readValue("密码错误！", ShowTyp))
            txtPwd.Clear()
            Exit Sub
        End If
        ' The flag must be set before Close, or the FormClosing handler would cancel the close.
        unlocked = True
        Close()
    End Sub

    Private Sub ufrmXLck_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        e.Cancel = Not unlocked
    End Sub
End Class

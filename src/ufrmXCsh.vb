Imports MicoLibrary.sysUtils

''' <summary>初始化: after a confirmation, removes the vouchers and the amounts they posted or adjusted, for a new start.</summary>
Public Class ufrmXCsh
    Inherits Form

    Friend WithEvents btnStart As New Button With {.Text = "开始初始化", .Location = New Point(110, 70), .Width = 100}

    Public Sub New()
        Text = readValue("初始化", ShowTyp)
        ClientSize = New Size(320, 120)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        Controls.Add(New Label With {.Text = readValue("删除所有报销单和调整单，并清零预算对象的调整和已过账金额。", ShowTyp), .Location = New Point(20, 20), .Size = New Size(280, 40)})
        Controls.Add(btnStart)
    End Sub

    Private Sub btnStart_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnStart.Click
        ' Any answer but Yes, including closing the message box, returns before any statement
        ' runs, so nothing is deleted without confirmation.
        If MsgBox(readValue("初始化后数据不能恢复，是否继续？", ShowTyp), MsgBoxStyle.YesNo, readValue("提醒", ShowTyp)) <> MsgBoxResult.Yes Then Exit Sub
        ExecSQL("delete from tbyssyspzd", False, Nothing, True, pubComm2)
        ExecSQL("delete from tbyssyspz", False, Nothing, True, pubComm2)
        ' DAT11 and DAT12 are the amounts the budget entry screen adds and subtracts: the budget
        ' is DAT02+DAT11 and the remaining budget is DAT02+DAT11-DAT12. After zeroing, a line that
        ' showed 1000+200-350=850 shows 1000 as both its budget and its remaining budget.
        ExecSQL("update tbyssysxm set DAT11=0,DAT12=0", False, Nothing, True, pubComm2)
        MsgBox(readValue("初始化完成！", ShowTyp))
        DialogResult = DialogResult.OK
    End Sub
End Class

Imports MicoLibrary.sysUtils
Imports Microsoft.Reporting.WinForms
Partial Public Class BudgetSubjectForm
    Inherits ufrmTabOne

    Private Sub btnPerson_Click(sender As Object, e As EventArgs) Handles btnPerson.Click
        Dim dr As DataRow

        Dim ssyear As String = readValue(getFieldValue("tbcwparam", "valstr", "where namstr='ysnownian'"), "")
        Dim ssmth As String = readValue(getFieldValue("tbcwparam", "valstr", "where namstr='ysnowyue'"), "")
        Dim empSysid As String, dat02 As String
        ' For "J" the period is the year plus the quarter number, so a stored month of 5 gives the
        ' year followed by "2". For "Y" it is the year plus the month text as stored. Any other
        ' category uses the year alone.
        If BudgetPeriodCombo.Text = "J" And Int(ssmth) <= 3 Then
            dat02 = (ssyear & "1").Replace(" ", "")
        ElseIf BudgetPeriodCombo.Text = "J" And Int(ssmth) <= 6 Then
            dat02 = (ssyear & "2").Replace(" ", "")
        ElseIf BudgetPeriodCombo.Text = "J" And Int(ssmth) <= 9 Then
            dat02 = (ssyear & "3").Replace(" ", "")
        ElseIf BudgetPeriodCombo.Text = "J" And Int(ssmth) <= 12 Then
            dat02 = (ssyear & "4").Replace(" ", "")
        ElseIf BudgetPeriodCombo.Text = "Y" And Int(ssmth) <= 12 Then
            dat02 = (ssyear & ssmth).Replace(" ", "")
        Else
            dat02 = ssyear
        End If


        ' An empty or "0" id means the subject has not been saved, so the "zzzzz" marker stops the
        ' batch before any child lookup is run.
        If lbSysbh.Text = "" Or lbSysbh.Text = "0" Then
            empSysid = "zzzzz"
        Else
            Dim ctnSQL As String = "where exp3=0" & lbSysbh.Text
            ' Any row found here means the subject has child subjects, and the batch is refused.
            ' An empty result lets it continue.
            empSysid = readValue(getFieldValue("tbyssyskm", "top 1 sysbh", ctnSQL), "")
        End If
        If empSysid = "zzzzz" Then
            MsgBox(readValue("执行初始化预算以前先点击[存储]按钮保存当前科目!", ShowTyp), MsgBoxStyle.OkOnly, readValue("提醒", ShowTyp))
            Exit Sub
        ElseIf empSysid <> "" Then
            MsgBox(readValue("当前预算科目已经有下级科目,所以不能执行初始化预算对象的操作!", ShowTyp), MsgBoxStyle.OkOnly, readValue("提醒", ShowTyp))
            Exit Sub
        End If

        ' These shared values pass the subject name and other item into the dialog. After OK, the
        ' dialog hands back the amount, other item and code through pubStrTmp1 to pubStrTmp3, so
        ' they must be set before ShowDialog.
        pubStrTmp1 = SubjectNameBox.Text
        pubStrTmp2 = ControlMethodCombo.Text

        Dim frm As New BudgetBatchInitForm
        frm.Tag = "emp"
        Dim tagValue As String
        Dim amount As String
        Dim controlMethod As String
        Dim yssys As String
        If frm.ShowDialog = DialogResult.OK Then
            tagValue = readValue(frm.Tag, "")
            amount = pubStrTmp1
            controlMethod = pubStrTmp2
            yssys = pubStrTmp3
        Else
            Exit Sub
        End If

        ' Employees 102 and 103 are excluded. A department with no match gets id 0.
        ExecSQL("select SYSBH EMPID,員工編號 EMPBH,員工姓名 EMPMC,isnull((select SYSID from departments where 部門編號=employees.部門),0) BMID,部門 BMBH,DEPT BMMC from employees where (sysbh<>102 and sysbh<>103) order by 部門,員工編號", True, pubRead1, True, pubComm1)
        Do While pubRead1.Read
            Dim t As Boolean = False
            For Each _Row As DataRow In edtForm.Mainds.Tables(myhashTab("DETTAB1")).Rows
                If _Row.RowState = DataRowState.Deleted Then Continue For
                ' Deleted rows are skipped because reading a field of a deleted DataRow throws. An
                ' employee counts as present only if department id, employee number, employee id
                ' and name all match.
                If _Row("TYPID") = readValue(pubRead1.GetValue(3), "") And _Row("KMBH") = readValue(pubRead1.GetValue(1), "") And _Row("DAT07N") = readValue(pubRead1.GetValue(0), "") And _Row("KMMC") = readValue(pubRead1.GetValue(2), "") Then
                    t = True
                    Exit For
                End If
            Next
            If t Then Continue Do
            dr = edtForm.Mainds.Tables(myhashTab("DETTAB1").ToString.Trim).NewRow
            dr("TYPID") = readValue(pubRead1.GetValue(3), "")
            dr("TYPBH") = readValue(pubRead1.GetValue(4), "")
            dr("TYPNAM") = readValue(pubRead1.GetValue(5), "")
            dr("KMBH") = readValue(pubRead1.GetValue(1), "")
            dr("KMMC") = readValue(pubRead1.GetValue(2), "")
            dr("SHJG") = 1
            dr("SHZT") = readValue("启用", ShowTyp)
            dr("SHGH") = pubEmpNo
            dr("SHNAM") = pubEmpNam
            dr("SHDAT") = Format(Today.Date, "yyyy-MM-dd") & " " & Format(TimeOfDay, "HH:mm")
            dr("ISQMTH") = False
            ' This falls back to the current year when the period is empty.
            dr("DWRATE") = IIf(dat02 = "", Year(Today), dat02)

            dr("QTHSXM") = controlMethod
            dr("EASYCODE") = yssys
            dr("YER") = ssyear & ssmth
            dr("DAT01") = IIf(txtDAT01.Text = "", "0", txtDAT01.Text.Trim)
            dr("DAT02") = IIf(amount = "", 0, amount)
            dr("DAT03") = 0
            dr("DAT04") = 0
            dr("DAT05") = IIf(txtDAT05.Text = "", "0", txtDAT05.Text.Trim)
            dr("DAT06") = 0
            dr("DAT11") = 0
            dr("DAT12") = 0
            dr("DAT13") = 0
            dr("DAT14") = 0
            dr("DAT15") = 0
            dr("DAT16") = 0
            dr("DAT21") = 0
            dr("DAT22") = 0
            dr("DAT23") = 0
            dr("DAT24") = 0
            dr("DAT25") = 0
            dr("DAT26") = 0
            dr("DAT31") = 0
            dr("DAT32") = 0
            dr("DAT33") = 0
            dr("DAT34") = 0
            dr("DAT35") = 0
            dr("DAT36") = 0
            dr("TMP1") = 0
            dr("TMP2") = 0
            dr("TMP3") = 0
            dr("TMP4") = 0
            dr("TMP5") = 0
            dr("DAT01N") = 0
            dr("DAT02N") = 0
            dr("DAT03N") = 0
            dr("DAT04N") = 0
            dr("DAT05N") = 0
            dr("DAT06N") = readValue(pubRead1.GetValue(1), "")
            ' This employee id is one of the keys of the duplicate check above.
            dr("DAT07N") = readValue(pubRead1.GetValue(0), "")
            dr("TXT01N") = ""
            dr("TXT02N") = ""
            dr("TXT03N") = ""
            dr("TXT04N") = ""
            dr("TXT05N") = ""
            dr("CRTGH") = TextBox38.Text.Trim
            dr("CRTNAM") = TextBox37.Text.Trim
            dr("CRTDAT") = TextBox36.Text.Trim
            edtForm.Mainds.Tables(myhashTab("DETTAB1")).Rows.Add(dr)
        Loop

        ' The total covers every row in the table, not just the rows added here.
        txtDAT02.Text = readValue(edtForm.Mainds.Tables(myhashTab("DETTAB1")).Compute("sum(DAT02)", ""), "")


    End Sub
End Class

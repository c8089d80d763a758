' Adds and removes detail rows on the budget subject form. The main handler reads the current year
' and month from tbcwparam and builds a period code. It refuses to run unless the subject is saved
' and has no child subjects. It then opens BudgetBatchInitForm and ufrmShowtip in turn, passing
' values through the shared sysUtils.pubStrTmp1-3, the dialog Tag and pubTempHash2. It appends
' each picked department or employee that is not already listed to the DETTAB1 table of
' edtForm.Mainds and re-totals DAT02; the other handlers delegate to SysbhClick, delete the
' current grid row or re-trigger the EXP1 picker.
Imports MicoLibrary
Partial Public Class BudgetSubjectForm
    Inherits ufrmTabOne

    Private Sub btnOnetwo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTwo.Click
        Dim curYER As String = sysUtils.readValue(sysUtils.getFieldValue("tbcwparam", "valstr", "where namstr='ysnownian'"), "")
        Dim curYERYue As String = sysUtils.readValue(sysUtils.getFieldValue("tbcwparam", "valstr", "where namstr='ysnowyue'"), "")
        ' Builds the period code stored in DWRATE. Quarterly ("J") gives the year plus the quarter
        ' digit, so month 5 gives year & "2". Monthly ("Y") gives the year plus a two-digit month,
        ' so month 3 gives year & "03". Any other period leaves it empty.
        Dim thisDWRATE As String = IIf(BudgetPeriodCombo.Text = "J" And Int(curYERYue) <= 3, curYER & "1", "")
        thisDWRATE = IIf(BudgetPeriodCombo.Text = "J" And Int(curYERYue) <= 6 And Int(curYERYue) >= 4, curYER & "2", thisDWRATE)
        thisDWRATE = IIf(BudgetPeriodCombo.Text = "J" And Int(curYERYue) <= 9 And Int(curYERYue) >= 7, curYER & "3", thisDWRATE)
        thisDWRATE = IIf(BudgetPeriodCombo.Text = "J" And Int(curYERYue) <= 12 And Int(curYERYue) >= 10, curYER & "4", thisDWRATE)

        thisDWRATE = IIf(BudgetPeriodCombo.Text = "Y" And Int(curYERYue) <= 12 And Int(curYERYue) >= 1, curYER & Microsoft.VisualBasic.IIf(Int(curYERYue) >= 10, curYERYue, "0" & curYERYue), thisDWRATE)


        ' Strips spaces that may come from the stored year or month text.
        thisDWRATE = thisDWRATE.Replace(" ", "")

        Dim SysbhNext As String
        Dim sysbhId As Long
        ' An empty, zero or non-numeric id means the subject has not been saved, so the "zzzzz"
        ' sentinel routes to the save-first warning below.
        If lbSysbh.Text = "" Or lbSysbh.Text = "0" Or Not Long.TryParse(lbSysbh.Text, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, sysbhId) Then
            SysbhNext = "zzzzz"
        Else
            ' Looks up the first subject whose exp3 holds the current id, which is a child
            ' subject; an empty result means there are none.
            SysbhNext = sysUtils.readValue(sysUtils.getFieldValue("tbyssyskm", "top 1 sysbh", "where exp3=0" & sysbhId.ToString(System.Globalization.CultureInfo.InvariantCulture)), "")
        End If


        If SysbhNext = "zzzzz" Then
            MsgBox(sysUtils.readValue("执行初始化预算以前先点击[存储]按钮保存当前科目!", sysUtils.ShowTyp), , sysUtils.readValue("提醒", sysUtils.ShowTyp))
            Exit Sub
        End If

        If SysbhNext <> "" Then
            MsgBox(sysUtils.readValue("当前预算科目已经有下级科目,所以不能执行初始化预算对象的操作!", sysUtils.ShowTyp), , sysUtils.readValue("提醒", sysUtils.ShowTyp))
            Exit Sub
        End If

        ' The batch dialog reads the subject name and control method from these shared fields, so
        ' they must be set before ShowDialog.
        sysUtils.pubStrTmp1 = SubjectNameBox.Text
        sysUtils.pubStrTmp2 = ControlMethodCombo.Text
        Dim batchInitForm As New BudgetBatchInitForm
        batchInitForm.Tag = "two" ' 导入预算部门

        Dim strBMID As String, thisDAT02 As String, thisQTHSXM As String, thisEasycode As String
        ' On OK the dialog hands back the department id through its Tag and the DAT02, QTHSXM and
        ' EASYCODE values through pubStrTmp1-3; these are read only after it closes.
        If batchInitForm.ShowDialog = Windows.Forms.DialogResult.OK Then
            strBMID = sysUtils.readValue(batchInitForm.Tag, "")
            thisDAT02 = sysUtils.pubStrTmp1
            thisQTHSXM = sysUtils.pubStrTmp2
            thisEasycode = sysUtils.pubStrTmp3
        Else
            Exit Sub
        End If

        Dim showf As New ufrmShowtip
        showf.thisCheck = True
        showf.thisImport = True

        showf.thisCondition = True
        showf.thisFilter = ""

        Dim strFilter As String = ""
        ' Reparsing normalises the id, so "0012" becomes "12" and the filter reads " bmid=012 or
        ' empid=012". It matches rows where the id is either the department or the employee.
        If Not (strBMID = "" OrElse strBMID = 0) Then
            Dim bmidText As String = Long.Parse(strBMID, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
            strFilter = " bmid=0" & bmidText & " or empid=0" & bmidText
        End If

        ' The column aliases become the grid column names that the import loop reads back, such as
        ' 内码, 对象编号 and 对象名称.
        showf.thisSql("empbh 对象编号,empmc 对象名称,xz 对象属性,bmbh 隶属编号,bmmc 隶属名称,bmid 内码,empid sysbh", strFilter, " order by bmid,bmbh,empbh") = "vTbysdeptandemp"

        showf.Tag = Me.Tag
        ' Cleared first so that only rows ticked in this dialog session are imported.
        sysUtils.pubTempHash2.Clear()
        showf.ShowDialog()

        ' Confirmation is asked only when something was picked and the table already has rows. A
        ' reply of 2 (Cancel) aborts.
        If sysUtils.pubTempHash2.Count > 0 And edtForm.Mainds.Tables(myhashTab("DETTAB1").ToString.Trim).Rows.Count > 0 Then
            If MsgBox(sysUtils.readValue("请确认是否导入数据?", sysUtils.ShowTyp), MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2, sysUtils.readValue("提醒", sysUtils.ShowTyp)) = 2 Then
                Exit Sub
            End If
        End If

        ' pubTempHash2 is read as a 1-based collection of the selected grid rows.
        For mm As Integer = 1 To sysUtils.pubTempHash2.Count
            Dim dr2 As DataRow
            Dim drr As DataGridViewRow = sysUtils.pubTempHash2(mm)
            Dim YN As Boolean = False

            For Each dr2 In edtForm.Mainds.Tables(myhashTab("DETTAB1")).Rows
                ' Deleted rows are skipped because reading their field values throws.
                If dr2.RowState = DataRowState.Deleted Then Continue For
                ' A picked row counts as a duplicate when TYPID, KMBH, DAT07N and KMMC all match
                ' an existing row, and then it is not added again.
                If dr2("TYPID") = sysUtils.readValue(drr.Cells("内码").Value, "") And _
                dr2("KMBH") = sysUtils.readValue(drr.Cells("对象编号").Value, "") And _
                dr2("DAT07N") = sysUtils.readValue(drr.Cells("SYSBH").Value, "") And _
                dr2("KMMC") = sysUtils.readValue(drr.Cells("对象名称").Value, "") Then
                    YN = True
                    Exit For
                End If
            Next
            If YN = True Then Continue For


            Dim newDetailRow = edtForm.Mainds.Tables(myhashTab("DETTAB1").ToString.Trim).NewRow


            newDetailRow("TYPID") = drr.Cells("内码").Value.ToString
            newDetailRow("TYPBH") = drr.Cells("隶属编号").Value.ToString
            newDetailRow("TYPNAM") = drr.Cells("隶属名称").Value.ToString
            newDetailRow("KMBH") = drr.Cells("对象编号").Value.ToString
            newDetailRow("KMMC") = drr.Cells("对象名称").Value.ToString


            ' New rows are stamped as approved and enabled by the logged-in employee, with a
            ' "yyyy-MM-dd HH:mm" time.
            newDetailRow("SHJG") = 1 '审核结果     
            newDetailRow("SHZT") = sysUtils.readValue("启用", sysUtils.ShowTyp)                    '审核状态 
            newDetailRow("SHGH") = sysUtils.pubEmpNo                     '审核工号   
            newDetailRow("SHNAM") = sysUtils.pubEmpNam                    '审核姓名   
            newDetailRow("SHDAT") = Format(Today.Date, "yyyy-MM-dd") & " " & Format(TimeOfDay, "HH:mm")      '审核时间 

            ' True only when the object attribute is the department-budget kind.
            newDetailRow("ISQMTH") = drr.Cells("对象属性").Value.ToString = "部门预算"
            ' Falls back to the current calendar year when no period code was built.
            newDetailRow("DWRATE") = IIf(thisDWRATE = "", Year(Today), thisDWRATE)

            newDetailRow("QTHSXM") = thisQTHSXM
            newDetailRow("EASYCODE") = thisEasycode
            ' The year and month are joined as stored, without the zero padding used for DWRATE.
            newDetailRow("YER") = curYER & curYERYue

            ' Blank text boxes become "0" so that the numeric columns receive a value.
            newDetailRow("DAT01") = IIf(txtDAT01.Text = "", "0", txtDAT01.Text.Trim)
            newDetailRow("DAT02") = IIf(thisDAT02 = "", 0, thisDAT02)

            newDetailRow("DAT03") = 0  '已报销的
            newDetailRow("DAT04") = 0


            newDetailRow("DAT05") = IIf(txtDAT05.Text = "", "0", txtDAT05.Text.Trim)
            newDetailRow("DAT06") = 0


            newDetailRow("DAT11") = 0
            newDetailRow("DAT12") = 0
            newDetailRow("DAT13") = 0
            newDetailRow("DAT14") = 0
            newDetailRow("DAT15") = 0
            newDetailRow("DAT16") = 0

            newDetailRow("DAT21") = 0
            newDetailRow("DAT22") = 0
            newDetailRow("DAT23") = 0
            newDetailRow("DAT24") = 0
            newDetailRow("DAT25") = 0
            newDetailRow("DAT26") = 0

            newDetailRow("DAT31") = 0
            newDetailRow("DAT32") = 0
            newDetailRow("DAT33") = 0
            newDetailRow("DAT34") = 0
            newDetailRow("DAT35") = 0
            newDetailRow("DAT36") = 0


            newDetailRow("TMP1") = 0
            newDetailRow("TMP2") = 0
            newDetailRow("TMP3") = 0
            newDetailRow("TMP4") = 0
            newDetailRow("TMP5") = 0


            newDetailRow("DAT01N") = 0
            newDetailRow("DAT02N") = 0
            newDetailRow("DAT03N") = 0
            newDetailRow("DAT04N") = 0
            newDetailRow("DAT05N") = 0
            ' DAT07N keeps the picked SYSBH, which is one of the keys the duplicate check
            ' compares.
            newDetailRow("DAT06N") = drr.Cells("对象编号").Value.ToString
            newDetailRow("DAT07N") = drr.Cells("SYSBH").Value.ToString

            newDetailRow("TXT01N") = ""
            newDetailRow("TXT02N") = ""
            newDetailRow("TXT03N") = ""
            newDetailRow("TXT04N") = ""
            newDetailRow("TXT05N") = ""

            newDetailRow("CRTGH") = TextBox38.Text.Trim
            newDetailRow("CRTNAM") = TextBox37.Text.Trim
            newDetailRow("CRTDAT") = TextBox36.Text.Trim

            edtForm.Mainds.Tables(myhashTab("DETTAB1")).Rows.Add(newDetailRow)

        Next
        ' Recomputes the form's DAT02 total over the detail table after the new rows are added.
        txtDAT02.Text = sysUtils.readValue(edtForm.Mainds.Tables(myhashTab("DETTAB1")).Compute("sum(DAT02)", ""), "")

    End Sub

    Private Sub btnAdd1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Both add and copy run the same SysbhClick routine, with lbSysbh as the sender.
        SysbhClick(lbSysbh, Nothing)
    End Sub


    Private Sub tsmiCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiCopy.Click
        SysbhClick(lbSysbh, Nothing)
    End Sub

    Private Sub btnDelrow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelrow.Click

        If Me.dgvMain.CurrentRow Is Nothing Then
            MsgBox(sysUtils.readValue("请点击要删除的表格行(删除以后需要[存储]按钮才生效)", sysUtils.ShowTyp))
        Else
            ' DataRowView.Delete only marks the bound row as deleted in the dataset; the database
            ' changes when the form is saved.
            CType(dgvMain.CurrentRow.DataBoundItem, DataRowView).Delete()
        End If



    End Sub

    Private Sub btnXsj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXsj.Click

        ' Clearing the text first makes the double-click handler run as if no EXP1 value had been
        ' chosen.
        txtEXP1.Text = ""
        txtEXP1_DoubleClick(txtEXP1, e)
    End Sub

End Class

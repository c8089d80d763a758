' Adds budget-object detail rows to the DETTAB1 table of edtForm's dataset, one per active
' department, and keeps the DAT02 total box in step with that table. Before adding rows, the
' department button checks that the current budget subject is saved and has no child subjects. It
' then builds a period code from the stored budget year and month and opens BudgetBatchInitForm.
' The dialog's results come back through the shared pubStrTmp fields and the dialog's Tag. Grid
' edits and grid double-clicks recompute the same DAT02 sum, so txtDAT02 follows the table after
' those events.
Imports MicoLibrary.sysUtils
Partial Public Class BudgetSubjectForm
    Inherits RALBETRA.ufrmTabOne

    Private Sub btnDept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDept.Click
        Dim rd As DataRow
        Dim edtByDept As BudgetBatchInitForm
        Dim XmidVal As String, XmbhVal As String, XmnamVal As String, EasyCodeVal As String
        Dim rowExist As Boolean
        Dim sysbh As String
        Dim dqnowyear As String, nowyear As String
        Dim setdwrate As String
        '-------检查预算科目是否为最后一级

        '获取当前单位的预算起始年
        dqnowyear = MicoLibrary.sysUtils.readValue(MicoLibrary.sysUtils.getFieldValue("tbcwparam", "valstr", "where namstr='ysnownian'"), "")
        nowyear = MicoLibrary.sysUtils.readValue(MicoLibrary.sysUtils.getFieldValue("tbcwparam", "valstr", "where namstr='ysnowyue'"), "")
        ' Quarterly ("J") appends the quarter 1–4 worked out from the month, monthly ("Y") appends
        ' the month itself, and any other period, or a month above 12, keeps the bare year; e.g.
        ' "J" with month 5 appends "2". Spaces are stripped from the joined text.
        If (BudgetPeriodCombo.Text = "J" And Int(nowyear) <= 3) Then
            setdwrate = (dqnowyear + "1").Replace(" ", "")
        ElseIf (BudgetPeriodCombo.Text = "J" And Int(nowyear) <= 6) Then
            setdwrate = (dqnowyear + "2").Replace(" ", "")
        ElseIf (BudgetPeriodCombo.Text = "J" And Int(nowyear) <= 9) Then
            setdwrate = (dqnowyear + "3").Replace(" ", "")
        ElseIf (BudgetPeriodCombo.Text = "J" And Int(nowyear) <= 12) Then
            setdwrate = (dqnowyear + "4").Replace(" ", "")
        ElseIf (BudgetPeriodCombo.Text = "Y" And Int(nowyear) <= 12) Then
            setdwrate = (dqnowyear + nowyear).Replace(" ", "")
        Else
            setdwrate = dqnowyear
        End If

        ' These shared fields are set before the dialog opens and read back into XmbhVal and
        ' XmnamVal after it closes, so the dialog can replace them; if it leaves them alone, the
        ' subject name and control method text flow through unchanged.
        pubStrTmp1 = SubjectNameBox.Text
        pubStrTmp2 = ControlMethodCombo.Text

        ' "zzzzz" marks an unsaved subject (no id, or id 0). Otherwise any sysbh the lookup
        ' returns means the subject has a lower-level child. Both cases stop before the dialog
        ' opens.
        If lbSysbh.Text = "" Or lbSysbh.Text = "0" Then
            sysbh = "zzzzz"
        Else
            sysbh = readValue(getFieldValue("tbyssyskm", "top 1 sysbh", "where exp3=0" + lbSysbh.Text), "")
        End If
        If sysbh = "zzzzz" Then
            MsgBox(readValue("执行初始化预算以前先点击[存储]按钮保存当前科目!", ShowTyp), MsgBoxStyle.OkOnly, readValue("提醒", ShowTyp))
            Exit Sub
        ElseIf sysbh <> "" Then
            MsgBox(readValue("当前预算科目已经有下级科目,所以不能执行初始化预算对象的操作!", ShowTyp), MsgBoxStyle.OkOnly, readValue("提醒", ShowTyp))
            Exit Sub
        End If
        edtByDept = New BudgetBatchInitForm()
        ' Tag carries "dept" into the dialog and, on OK, carries its result back out as XmidVal;
        ' the form is disposed on both the OK and cancel paths.
        edtByDept.Tag = "dept"
        If edtByDept.ShowDialog() = DialogResult.OK Then
            XmidVal = readValue(edtByDept.Tag, "")
            XmbhVal = pubStrTmp1
            XmnamVal = pubStrTmp2
            EasyCodeVal = pubStrTmp3
            edtByDept.Dispose()
        Else
            edtByDept.Dispose()
            Exit Sub
        End If
        '-----------设置独立核算项目数据---------------------------------------
        ExecSQL("select SYSID EMPID,部門編號 EMPBH,部門名稱 EMPMC from departments where (AVAID='T') and SYSID>0 order by isnull(preid,0),isnull(sysid,0)", True, pubRead1, True, pubComm1)
        While pubRead1.Read()
            rowExist = False
            ' A department is skipped when a non-deleted row with TYPID 0 already matches its
            ' number, id and name, so pressing the button again adds only departments not yet
            ' listed. Deleted rows are passed over because reading their fields throws.
            For Each rd In edtForm.Mainds.Tables(myhashTab("DETTAB1")).Rows
                If rd.RowState = DataRowState.Deleted Then Continue For
                If rd("TYPID") = 0 And rd("KMBH") = readValue(pubRead1.GetValue(1), "") And rd("DAT07N") = readValue(pubRead1.GetValue(0), "") And rd("KMMC") = readValue(pubRead1.GetValue(2), "") Then
                    rowExist = True
                    Exit For
                End If
            Next
            If rowExist Then Continue While
            rd = edtForm.Mainds.Tables(myhashTab("DETTAB1").ToString.Trim).NewRow()
            rd.Item("TYPID") = 0
            rd.Item("TYPBH") = ""
            rd.Item("TYPNAM") = ""
            rd.Item("KMBH") = readValue(pubRead1.GetValue(1), "")
            rd.Item("KMMC") = readValue(pubRead1.GetValue(2), "")
            rd.Item("SHJG") = 1
            rd.Item("SHZT") = readValue("启用", ShowTyp)
            rd.Item("SHGH") = pubEmpNo
            rd.Item("SHNAM") = pubEmpNam
            rd.Item("SHDAT") = Format(Today.Date, "yyyy-MM-dd") + " " + Format(TimeOfDay, "HH:mm")
            rd.Item("ISQMTH") = True
            ' DWRATE falls back to the current calendar year when no period code was derived, for
            ' example when the stored year is empty.
            rd.Item("DWRATE") = IIf(setdwrate = "", Year(Today), setdwrate)
            rd.Item("QTHSXM") = XmnamVal
            rd.Item("EASYCODE") = EasyCodeVal
            ' YER is the stored year text and month text joined with no separator.
            rd.Item("YER") = dqnowyear + nowyear
            ' Empty text boxes are stored as "0", and an empty XmbhVal gives DAT02 the value 0.
            rd.Item("DAT01") = IIf(txtDAT01.Text = "", "0", txtDAT01.Text.Trim)
            rd.Item("DAT02") = IIf(XmbhVal = "", 0, XmbhVal)
            rd.Item("DAT03") = 0
            rd.Item("DAT04") = 0
            rd.Item("DAT05") = IIf(txtDAT05.Text = "", "0", txtDAT05.Text.Trim)
            rd.Item("DAT06") = 0
            rd.Item("DAT11") = 0
            rd.Item("DAT12") = 0
            rd.Item("DAT13") = 0
            rd.Item("DAT14") = 0
            rd.Item("DAT15") = 0
            rd.Item("DAT16") = 0
            rd.Item("DAT21") = 0
            rd.Item("DAT22") = 0
            rd.Item("DAT23") = 0
            rd.Item("DAT24") = 0
            rd.Item("DAT25") = 0
            rd.Item("DAT26") = 0
            rd.Item("DAT31") = 0
            rd.Item("DAT32") = 0
            rd.Item("DAT33") = 0
            rd.Item("DAT34") = 0
            rd.Item("DAT35") = 0
            rd.Item("DAT36") = 0
            rd.Item("TMP1") = 0
            rd.Item("TMP2") = 0
            rd.Item("TMP3") = 0
            rd.Item("TMP4") = 0
            rd.Item("TMP5") = 0
            rd.Item("DAT01N") = 0
            rd.Item("DAT02N") = 0
            rd.Item("DAT03N") = 0
            rd.Item("DAT04N") = 0
            rd.Item("DAT05N") = 0
            rd.Item("DAT06N") = readValue(pubRead1.GetValue(1), "")
            rd.Item("DAT07N") = readValue(pubRead1.GetValue(0), "")
            rd.Item("TXT01N") = ""
            rd.Item("TXT02N") = ""
            rd.Item("TXT03N") = ""
            rd.Item("TXT04N") = ""
            rd.Item("TXT05N") = ""
            rd.Item("CRTGH") = TextBox38.Text.Trim()
            rd.Item("CRTNAM") = TextBox37.Text.Trim()
            rd.Item("CRTDAT") = TextBox36.Text.Trim()
            edtForm.Mainds.Tables(myhashTab("DETTAB1")).Rows.Add(rd)
        End While
        ' Once all new rows are added, txtDAT02 shows the DAT02 total across the table.
        txtDAT02.Text = readValue(edtForm.Mainds.Tables(myhashTab("DETTAB1")).Compute("sum(DAT02)", ""), "")
    End Sub
    ''' <summary>
    ''' Recomputes the DAT02 total on any cell change. A change to the SHJG check box also rewrites
    ''' the status text and stamps the current employee number, name and minute as reviewer.
    ''' </summary>
    Private Sub dgvMain_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMain.CellValueChanged
        Try
            txtDAT02.Text = readValue(edtForm.Mainds.Tables(myhashTab("DETTAB1")).Compute("sum(DAT02)", ""), "")
            If Me.dgvMain.Columns(e.ColumnIndex).Name = "SHJG" Then

                If CBool(dgvMain.Rows(e.RowIndex).Cells("SHJG").Value) = True Then
                    dgvMain.Rows(e.RowIndex).Cells("SHZT").Value = readValue("启用", "")
                Else
                    dgvMain.Rows(e.RowIndex).Cells("SHZT").Value = readValue("不启用", "")
                End If
                dgvMain.Rows(e.RowIndex).Cells("SHGH").Value = pubEmpNo
                dgvMain.Rows(e.RowIndex).Cells("SHNAM").Value = pubEmpNam
                dgvMain.Rows(e.RowIndex).Cells("SHDAT").Value = Format(Today.Date, "yyyy-MM-dd") + " " + Format(TimeOfDay, "HH:mm")
            End If
        Catch ex As Exception
            dgvMain.CancelEdit()
        End Try
    End Sub
    ''' <summary>
    ''' Shows "0" when dgvMain has no rows instead of computing the sum, then passes lbSysbh as the
    ''' sender to SysbhClick.
    ''' </summary>
    Private Sub grdDoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvView.DoubleClick
        txtDAT02.Text = IIf(dgvMain.RowCount > 0, readValue(edtForm.Mainds.Tables(myhashTab("DETTAB1")).Compute("sum(DAT02)", ""), ""), "0")
        SysbhClick(lbSysbh, Nothing)
    End Sub
End Class

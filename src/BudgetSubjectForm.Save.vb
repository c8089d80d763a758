' Saves one budget subject from the form into the master table and pushes its shared settings into
' each non-deleted detail row. The detail DAT02 total is computed first, then the current budget
' year and month, then the subject's depth and ancestor chain. The chain is found by walking the
' parent links stored in tbyssyskm. The master row is inserted or edited and the detail rows are
' rewritten. The master table is written through edtForm.MainAdpt before the detail table goes
' through adpMain. SysbhClick then reloads the subject, and False is returned for a new row
' missing required fields or for any update error.
Imports MicoLibrary

Partial Public Class BudgetSubjectForm
    Inherits ufrmTabOne

    ''' <summary>
    ''' Returns True only when both adapter updates finish without an exception.
    ''' </summary>
    Friend Overrides Function oSavData() As Boolean
        Dim bIsEdit As Boolean
        Dim drMast, drow As DataRow
        Dim tmpstr As String = ""
        Dim tmpstr4 As String = ""
        Dim mPXSTR1 As String = ""
        Dim mPXSTR2 As String = ""
        Dim mPXSTR3 As String = ""
        Dim mPXSTR4 As String = ""
        Dim mPXSTR5 As String = ""
        Dim mYenian As String = ""
        Dim mYeyue As String = ""
        Dim mPXID1 As Integer = 0
        Dim mPXID2 As Integer = 0
        Dim mPXID3 As Integer = 0
        Dim mPXID4 As Integer = 0
        Dim mPXID5 As Integer = 0
        Dim tmprat As String
        ' The detail total replaces whatever was typed, and it later feeds both DAT02 and DAT04 of
        ' the master row.
        txtDAT02.Text = sysUtils.readValue(edtForm.Mainds.Tables.Item(myhashTab!DETTAB1).Compute("sum(DAT02)", ""))
        ' Year and month come as text from the tbcwparam rows named ysnownian and ysnowyue, and
        ' are joined later for YER.
        mYenian = sysUtils.readValue(sysUtils.getFieldValue("tbcwparam", "valstr", "where namstr='ysnownian'"))
        mYeyue = sysUtils.readValue(sysUtils.getFieldValue("tbcwparam", "valstr", "where namstr='ysnowyue'"))
        ' For period code J the month picks a quarter digit, so month 5 gives the year text
        ' followed by "2". For Y the month text is appended as stored. Any other code, or a month
        ' above 12, leaves the year alone. Spaces are stripped so CInt can parse the result later.
        If BudgetPeriodCombo.Text = "J" And Int(mYeyue) <= 3 Then tmprat = (mYenian + "1").Replace(" ", "") _
        Else If BudgetPeriodCombo.Text = "J" And Int(mYeyue) <= 6 Then tmprat = (mYenian + "2").Replace(" ", "") _
        Else If BudgetPeriodCombo.Text = "J" And Int(mYeyue) <= 9 Then tmprat = (mYenian + "3").Replace(" ", "") _
        Else If BudgetPeriodCombo.Text = "J" And Int(mYeyue) <= 12 Then tmprat = (mYenian + "4").Replace(" ", "") _
        Else If BudgetPeriodCombo.Text = "Y" And Int(mYeyue) <= 12 Then tmprat = (mYenian + mYeyue).Replace(" ", "") _
        Else tmprat = mYenian
        ' tv is the subject's depth below the top, where 0 means it has no parent.
        Dim tv As Integer
        ' txtEXP3 holds the parent's sysbh, and blank or "0" marks a top-level subject.
        If txtEXP3.Text = "" Or txtEXP3.Text = "0" Then
            tv = 0
            tmpstr4 = ""
        Else
            ' Val turns the parent id into a number, so 25 becomes "sysbh=025", which still
            ' compares as 25. The parent's TMP5 is its own depth, so a top-level parent (TMP5 0)
            ' gives tv = 1. An empty lookup falls back to top-level.
            tmpstr = sysUtils.readValue(sysUtils.getFieldValue("tbyssyskm", "isnull(tmp5,0)", " where sysbh=0" + CStr(Val(txtEXP3.Text.Trim))))
            tv = If(tmpstr = "", 0, CInt(tmpstr) + 1)

            ' The parent's MEMO is its full path of names, which becomes the prefix of this
            ' subject's MEMO.
            tmpstr = sysUtils.readValue(sysUtils.getFieldValue("tbyssyskm", "memo", " where sysbh=0" + CStr(Val(txtEXP3.Text.Trim))))
            tmpstr4 = IIf(tmpstr = "", "", tmpstr)
        End If

        ' PX1..PX5 hold the subject codes along the path from the top, and PXID1..PXID5 hold the
        ' matching sysbh values. The subject itself lands in slot tv+1.
        If tv = 0 Then '如果没有上级科目
            mPXSTR1 = SubjectCodeText.Text.Trim
            mPXID1 = CInt(lbSysbh.Text.Trim)

        Else
            ' With a top-level parent, the parent fills slot 1 and this subject fills slot 2.
            If tv = 1 Then '有2级科目
                mPXSTR1 = txtEXP1.Text.Trim
                mPXSTR2 = SubjectCodeText.Text.Trim
                mPXID1 = CInt(txtEXP3.Text.Trim)

                mPXID2 = CInt(lbSysbh.Text.Trim)
            ElseIf tv = 2 Then '有3科目
                mPXSTR2 = txtEXP1.Text.Trim
                ' A saved row's EXP1 and EXP3 hold its parent's code and id (see the EXP
                ' assignments below). Looking up the parent by kmbh therefore yields the
                ' grandparent.
                mPXSTR1 = sysUtils.readValue(sysUtils.getFieldValue("tbyssyskm", "EXP1", "where kmbh=" + sysUtils.AddYh(mPXSTR2.Trim)))
                mPXSTR3 = SubjectCodeText.Text.Trim
                mPXID2 = CInt(txtEXP3.Text.Trim)
                mPXID1 = CInt(sysUtils.readValue(sysUtils.getFieldValue("tbyssyskm", "EXP3", "where kmbh=" + sysUtils.AddYh(mPXSTR2.Trim))))
                mPXID3 = CInt(lbSysbh.Text.Trim)

            ElseIf tv = 3 Then '有4级科目
                mPXSTR3 = txtEXP1.Text.Trim

                ' Each lookup climbs one more level, so the order matters: PX2 must be known
                ' before PX1 can be fetched.
                mPXSTR2 = sysUtils.readValue(sysUtils.getFieldValue("tbyssyskm", "EXP1", "where kmbh=" + sysUtils.AddYh(mPXSTR3.Trim)))
                mPXSTR1 = sysUtils.readValue(sysUtils.getFieldValue("tbyssyskm", "EXP1", "where kmbh=" + sysUtils.AddYh(mPXSTR2.Trim)))
                mPXSTR4 = SubjectCodeText.Text.Trim
                mPXID3 = CInt(txtEXP3.Text.Trim)
                mPXID2 = CInt(sysUtils.readValue(sysUtils.getFieldValue("tbyssyskm", "EXP3", "where kmbh=" + sysUtils.AddYh(mPXSTR3.Trim))))
                mPXID1 = CInt(sysUtils.readValue(sysUtils.getFieldValue("tbyssyskm", "EXP3", "where kmbh=" + sysUtils.AddYh(mPXSTR2.Trim))))
                mPXID4 = CInt(lbSysbh.Text.Trim)
            ElseIf tv = 4 Then
                mPXSTR4 = txtEXP1.Text.Trim
                mPXSTR3 = sysUtils.readValue(sysUtils.getFieldValue("tbyssyskm", "EXP1", "where kmbh=" + sysUtils.AddYh(mPXSTR4.Trim)))
                mPXSTR2 = sysUtils.readValue(sysUtils.getFieldValue("tbyssyskm", "EXP1", "where kmbh=" + sysUtils.AddYh(mPXSTR3.Trim)))
                mPXSTR1 = sysUtils.readValue(sysUtils.getFieldValue("tbyssyskm", "EXP1", "where kmbh=" + sysUtils.AddYh(mPXSTR2.Trim)))

                mPXSTR5 = SubjectCodeText.Text.Trim
                mPXID4 = CInt(txtEXP3.Text.Trim)
                mPXID3 = CInt(sysUtils.readValue(sysUtils.getFieldValue("tbyssyskm", "EXP3", "where kmbh=" + sysUtils.AddYh(mPXSTR4.Trim))))
                mPXID2 = CInt(sysUtils.readValue(sysUtils.getFieldValue("tbyssyskm", "EXP3", "where kmbh=" + sysUtils.AddYh(mPXSTR3.Trim))))
                mPXID1 = CInt(sysUtils.readValue(sysUtils.getFieldValue("tbyssyskm", "EXP3", "where kmbh=" + sysUtils.AddYh(mPXSTR2.Trim))))
                mPXID5 = CInt(lbSysbh.Text.Trim)
            End If
        End If

        ' The lookup uses the table's primary key, and a found row means the save edits that row
        ' in place.
        drMast = edtForm.Mainds.Tables(myhashTab!MASTTAB.ToString.Trim).Rows.Find(lbSysbh.Text.Trim)
        bIsEdit = Not drMast Is Nothing

        If Not bIsEdit Then
            ' Required fields are checked only when a new row is created.
            If (BalanceDirectionCombo.Text = "" Or cmbTYPNAM.Text = "" Or SubjectNameBox.Text = "" Or BudgetPeriodNameCombo.Text = "") Then

                MsgBox(sysUtils.readValue("费用科目名称是必填项目!", sysUtils.ShowTyp))
                oSavData = False : Exit Function
            End If

            ' The new row stays detached until it is added after all its columns are filled.
            drMast = edtForm.Mainds.Tables(myhashTab!MASTTAB.ToString.Trim).NewRow

        Else
            drMast.BeginEdit()
        End If
        drMast("SYSBH") = lbSysbh.Text.Trim
        drMast("TYPID") = txtTYPID.Text.Trim
        drMast("TYPBH") = txtTYPBH.Text.Trim
        drMast("TYPNAM") = cmbTYPNAM.Text.Trim
        drMast("KMBH") = SubjectCodeText.Text.Trim
        drMast("EASYCODE") = txtEASYCODE.Text.Trim
        drMast("KMMC") = SubjectNameBox.Text.Trim
        drMast("YEFX") = BalanceDirectionCombo.Text.Trim
        drMast("JDBH") = ProgressCodeCombo.Text.Trim
        drMast("HSWB") = BudgetPeriodCombo.Text.Trim
        drMast("HSWBMC") = BudgetPeriodNameCombo.Text.Trim
        drMast("ISQMTH") = QualityMethodCheck.Checked
        drMast("ISWLHS") = True
        drMast("ISSJHS") = SjhsCheckBox.Checked
        drMast("ISXJKM") = XjkmCheckBox.Checked
        drMast("ISYHKM") = YhkmCheckBox.Checked
        drMast("ISRJZ") = RjzCheckBox.Checked
        drMast("ISDJXJ") = DjxjCheckBox.Checked
        drMast("DWZ") = BudgetMethodCombo.Text.Trim
        drMast("DWZDW") = AdditionalTextBox.Text.Trim
        ' tmprat must be numeric text here, otherwise CInt throws before any data is written.
        drMast("DWRATE") = CInt(tmprat)
        drMast("ISKHWL") = KhwlCheckBox.Checked
        drMast("ISGYSWL") = GyswlCheckBox.Checked
        drMast("ISBMWL") = BmwlCheckBox.Checked
        drMast("ISRYWL") = RywlCheckBox.Checked
        drMast("ISWLWL") = WlwlCheckBox.Checked
        drMast("ISCKWL") = chkISCKWL.Checked
        drMast("ISXJLL") = XjllCheckBox.Checked
        drMast("QTHSXM") = ControlMethodCombo.Text.Trim

        ' Appending the name to the parent's path builds names such as parent_child, and children
        ' later extend this MEMO again.
        drMast("MEMO") = IIf(tmpstr4 = "", "", tmpstr4 + "_") & SubjectNameBox.Text.Trim '摘要
        drMast("YER") = mYenian + mYeyue
        ' DAT03 copies DAT01, DAT04 copies DAT02 and DAT06 copies DAT05, so each pair starts
        ' equal.
        drMast("DAT01") = IIf(txtDAT01.Text = "", "0", txtDAT01.Text.Trim)
        drMast("DAT02") = IIf(txtDAT02.Text = "", "0", txtDAT02.Text.Trim)
        drMast("DAT03") = IIf(txtDAT01.Text = "", "0", txtDAT01.Text.Trim)
        drMast("DAT04") = IIf(txtDAT02.Text = "", "0", txtDAT02.Text.Trim)
        drMast("DAT05") = IIf(txtDAT05.Text = "", "0", txtDAT05.Text.Trim)
        drMast("DAT06") = IIf(txtDAT05.Text = "", "0", txtDAT05.Text.Trim)
        ' These columns are not on the form, so an edit keeps their stored values and a new row
        ' starts at 0.
        drMast("DAT11") = IIf(bIsEdit, drMast("DAT11"), 0)
        drMast("DAT12") = IIf(bIsEdit, drMast("DAT12"), 0)
        drMast("DAT13") = IIf(bIsEdit, drMast("DAT13"), 0)
        drMast("DAT14") = IIf(bIsEdit, drMast("DAT14"), 0)
        drMast("DAT15") = IIf(bIsEdit, drMast("DAT15"), 0)
        drMast("DAT16") = IIf(bIsEdit, drMast("DAT16"), 0)
        drMast("DAT21") = IIf(bIsEdit, drMast("DAT21"), 0)
        drMast("DAT22") = IIf(bIsEdit, drMast("DAT22"), 0)
        drMast("DAT23") = IIf(bIsEdit, drMast("DAT23"), 0)
        drMast("DAT24") = IIf(bIsEdit, drMast("DAT24"), 0)
        drMast("DAT25") = IIf(bIsEdit, drMast("DAT25"), 0)
        drMast("DAT26") = IIf(bIsEdit, drMast("DAT26"), 0)
        drMast("DAT31") = IIf(bIsEdit, drMast("DAT31"), 0)
        drMast("DAT32") = IIf(bIsEdit, drMast("DAT32"), 0)
        drMast("DAT33") = IIf(bIsEdit, drMast("DAT33"), 0)
        drMast("DAT34") = IIf(bIsEdit, drMast("DAT34"), 0)
        drMast("DAT35") = IIf(bIsEdit, drMast("DAT35"), 0)
        drMast("DAT36") = IIf(bIsEdit, drMast("DAT36"), 0)

        drMast("TMP1") = IIf(bIsEdit, drMast("TMP1"), 0)
        drMast("TMP2") = IIf(bIsEdit, drMast("TMP2"), 0)
        drMast("TMP3") = IIf(bIsEdit, drMast("TMP3"), 0)
        drMast("TMP4") = IIf(bIsEdit, drMast("TMP4"), 0)

        ' TMP5 records the depth so that a future child computes its own depth as this value plus
        ' 1.
        drMast("TMP5") = tv

        drMast("DAT01N") = IIf(bIsEdit, drMast("DAT01N"), 0)
        drMast("DAT02N") = IIf(bIsEdit, drMast("DAT02N"), 0)
        drMast("DAT03N") = IIf(bIsEdit, drMast("DAT03N"), 0)
        drMast("DAT04N") = IIf(bIsEdit, drMast("DAT04N"), 0)
        drMast("DAT05N") = IIf(bIsEdit, drMast("DAT05N"), 0)
        drMast("DAT06N") = IIf(bIsEdit, drMast("DAT06N"), 0)
        drMast("DAT07N") = IIf(bIsEdit, drMast("DAT07N"), 0)
        drMast("TXT01N") = IIf(bIsEdit, drMast("TXT01N"), "")
        drMast("TXT02N") = IIf(bIsEdit, drMast("TXT02N"), "")
        drMast("TXT03N") = IIf(bIsEdit, drMast("TXT03N"), "")
        drMast("TXT04N") = IIf(bIsEdit, drMast("TXT04N"), "")
        drMast("TXT05N") = IIf(bIsEdit, drMast("TXT05N"), "")
        ' The whole ancestor path is rewritten on every save, so moving the subject under a new
        ' parent refreshes it.
        drMast("PX1") = mPXSTR1
        drMast("PX2") = mPXSTR2
        drMast("PX3") = mPXSTR3
        drMast("PX4") = mPXSTR4
        drMast("PX5") = mPXSTR5
        drMast("PXID1") = mPXID1
        drMast("PXID2") = mPXID2
        drMast("PXID3") = mPXID3
        drMast("PXID4") = mPXID4
        drMast("PXID5") = mPXID5

        ' Creator number, name and date are copied from the header text boxes on both insert and
        ' edit.
        drMast("CRTGH") = TextBox38.Text.Trim
        drMast("CRTNAM") = TextBox37.Text.Trim
        drMast("CRTDAT") = TextBox36.Text.Trim

        drMast("EXP1") = txtEXP1.Text.Trim
        drMast("EXP2") = txtEXP2.Text.Trim
        ' A blank parent id is stored as "0", matching the top-level test above.
        drMast("EXP3") = IIf(txtEXP3.Text = "", "0", txtEXP3.Text.Trim)

        If Not bIsEdit Then
            edtForm.Mainds.Tables.Item(myhashTab!MASTTAB).Rows.Add(drMast)
        Else
            drMast.EndEdit()
        End If

        ' Deleted rows are skipped because their column values cannot be written.
        For Each drow In edtForm.Mainds.Tables.Item(myhashTab!DETTAB1).Rows

            If Not drow.RowState = DataRowState.Deleted Then
                drow("YEFX") = BalanceDirectionCombo.Text.Trim
                drow("JDBH") = ProgressCodeCombo.Text.Trim
                drow("HSWB") = BudgetPeriodCombo.Text.Trim
                drow("HSWBMC") = BudgetPeriodNameCombo.Text.Trim
                drow("ISWLHS") = True
                drow("ISSJHS") = SjhsCheckBox.Checked
                drow("ISXJKM") = XjkmCheckBox.Checked
                drow("ISYHKM") = YhkmCheckBox.Checked
                drow("ISRJZ") = RjzCheckBox.Checked
                drow("ISDJXJ") = DjxjCheckBox.Checked
                drow("DWZ") = BudgetMethodCombo.Text.Trim
                drow("DWZDW") = AdditionalTextBox.Text.Trim
                drow("DWRATE") = CInt(tmprat)
                drow("ISKHWL") = KhwlCheckBox.Checked
                drow("ISGYSWL") = GyswlCheckBox.Checked
                drow("ISBMWL") = BmwlCheckBox.Checked
                drow("ISRYWL") = RywlCheckBox.Checked
                drow("ISWLWL") = WlwlCheckBox.Checked
                drow("ISCKWL") = chkISCKWL.Checked
                drow("ISXJLL") = XjllCheckBox.Checked

                ' Detail MEMO extends the master path with the detail row's own name.
                drow("MEMO") = IIf(tmpstr4 = "", "", tmpstr4 + "_") & SubjectNameBox.Text.Trim & "_" & drow("KMMC")
                drow("YER") = mYenian + mYeyue
                ' Detail rows sit one level below this subject.
                drow("TMP5") = tv + 1
                ' Detail rows share the master's ancestor path, with the master filling slot tv+1.
                drow("PX1") = mPXSTR1
                drow("PX2") = mPXSTR2
                drow("PX3") = mPXSTR3
                drow("PX4") = mPXSTR4
                drow("PX5") = mPXSTR5
                drow("PXID1") = mPXID1
                drow("PXID2") = mPXID2
                drow("PXID3") = mPXID3
                drow("PXID4") = mPXID4
                drow("PXID5") = mPXID5
                ' These fields make this subject the detail rows' parent, in the form the depth
                ' and path lookups above expect.
                drow("EXP1") = SubjectCodeText.Text.Trim
                drow("EXP2") = SubjectNameBox.Text.Trim
                drow("EXP3") = lbSysbh.Text.Trim

            End If
        Next


        ' The master table is written and accepted before the detail table, so the detail write
        ' follows a committed master.
        Try
            edtForm.MainAdpt.Update(edtForm.Mainds, CStr(myhashTab!MASTTAB))
            edtForm.Mainds.Tables.Item(myhashTab!MASTTAB).AcceptChanges()
            dgvView.Refresh()
            dgvView.Update()
            adpMain.Update(edtForm.Mainds, myhashTab!DETTAB1.ToString)
            edtForm.Mainds.Tables(myhashTab!DETTAB1.ToString.Trim).GetChanges()
            adpMain.ContinueUpdateOnError = False
            ' Reloading through SysbhClick refreshes the form from the saved data.
            SysbhClick(lbSysbh, Nothing)

        Catch myErr As Exception
            ' On failure the error text is shown and the subject is reloaded before returning
            ' False.
            MsgBox(sysUtils.readValue(myErr.Message, sysUtils.ShowTyp))
            SysbhClick(lbSysbh, Nothing)
            oSavData = False : Exit Function
        End Try
        oSavData = True
    End Function


End Class

' Drives a business-trip request form: it fills and validates an applicant, department, trip
' dates, day count and amount, then saves or deletes one row of the master table through the
' shared edit controller edtForm. Settings such as the master table name, key column, numbering
' mode and searchable fields are read from myhashTab. oInitData must run first, because it wires
' edtForm to this form's adapter, dataset, panels and approval controls; oAddData, oSavData and
' oDelData then act through that wiring. The shared globals pubTempHash2, pubStrTmp1 and
' pubStrTmp3 carry results back from the pick-list and tree dialogs.
Imports MicoLibrary
Imports MicoLibrary.sysUtils
Public Class BusinessTripForm
    ''' <summary>
    ''' Set only by the two trip-date buttons; while it is True, the next text change in either date
    ''' box recomputes the day count and clears it, so typed dates are not recomputed.
    ''' </summary>
    Dim blCompute As Boolean = False

    Private Sub txtGH_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGH.DoubleClick
        Dim FfrmShowtip As New ufrmShowtip
        FfrmShowtip.thisCheck = False
        FfrmShowtip.thisImport = True
        FfrmShowtip.thisCondition = True
        FfrmShowtip.thisFilter = ""
        FfrmShowtip.thisSql("員工編號,DEPT 部門,員工姓名,籍貫,職務,sysbh", "(部門<>'away')", "order by 員工姓名") = "employees"
        FfrmShowtip.Tag = Me.Tag
        ' The dialog fills pubTempHash2 with the chosen grid rows, so it is emptied first to avoid
        ' reading an earlier pick.
        pubTempHash2.Clear()
        FfrmShowtip.ShowDialog()
        Dim i As Integer
        Dim GridRow As DataGridViewRow
        ' Indexing starts at 1. If several rows come back, each one overwrites the fields, so the
        ' last one wins; an empty result leaves the fields unchanged.
        For i = 1 To pubTempHash2.Count
            GridRow = pubTempHash2(i)
            txtGH.Text = GridRow.Cells("員工編號").Value.ToString
            txtNAM.Text = GridRow.Cells("員工姓名").Value.ToString
            txtZW.Text = GridRow.Cells("職務").Value.ToString
            txtBM.Text = GridRow.Cells("部門").Value.ToString
            txtBMH.Text = readValue(getFieldValue("departments", "SYSID", "where 部門名稱=" & AddYh(txtBM.Text, 3)), "")
            ' A department name with no matching SYSID gives an empty string, which is stored as
            ' "0" so the numeric BMH column always gets a value.
            txtBMH.Text = IIf(txtBMH.Text = "", "0", txtBMH.Text)
        Next
    End Sub

    Friend Overrides Function oAddData() As Boolean
        If myhashTab.Item("AUTOBH") = "1" Then
            ' Auto number is "NO" plus the year and month (the first 6 characters of yyyyMMdd)
            ' plus a 4-digit part from edtForm.GetNewNO.
            txtBH.Text = "NO" & Format(Today.Date, "yyyy-MM-dd").Replace("-", "").Substring(0, 6) & edtForm.GetNewNO(4)
        End If
        txtISJ.Text = "0"
        txtDay.Text = "0"
        txtBMH.Text = "0"
        txtHour.Text = "0"
        txtNJTS.Text = "0"
        txtLEFTDAY.Text = "0"
        ' Creator number, name and timestamp come from the logged-in user's globals and are saved
        ' as CRTGH, CRTNAM and CRTDAT.
        TextBox38.Text = pubEmpNo
        TextBox37.Text = pubEmpNam
        txtQT.Text = "零"
        txtDat.Text = Format(Today.Date, "yyyy-MM-dd")
        txtKSRQ.Text = Format(Today.Date, "yyyy-MM-dd")
        TextBox36.Text = Format(System.DateTime.Today, "yyyy-MM-dd") & " " & TimeOfDay.ToLongTimeString.Trim
        txtGH.Text = pubEmpNo
        txtNAM.Text = pubEmpNam
        txtBMH.Text = readValue(getFieldValue("departments", "SYSID", "where 部門編號=" & AddYh(pubDepNo, 3)), "")
        txtBM.Text = pubDepNam
        ' Each of the three approval stages starts in the status configured for it.
        txtSHZT.Text = myhashTab.Item("HJ1_KSZT")
        txtQRZT.Text = myhashTab.Item("HJ2_KSZT")
        txtLDZT.Text = myhashTab.Item("HJ3_KSZT")
        txtBH.Focus()
        Return True
    End Function
    Friend Overrides Function oRefresh() As Boolean
        BusinessTripForm_Load(Nothing, Nothing)
        Return True
    End Function

    Friend Overrides Function oInitData() As Boolean
        edtForm.FormKind = 1
        edtForm.MultiChkBox = False
        edtForm.StrbhControl = txtBH
        edtForm.EditContain1 = TabPage2
        edtForm.EditContain2 = pnlEdit
        edtForm.EditContain3 = pnlChk

        edtForm.PrintRepName = "repHrcfd"

        edtForm.MainAdpt = adtMain
        edtForm.Mainds = DsMain
        edtForm.Mainsel = " * "

        ' Each approval stage (HJ1 to HJ3) gets its status, user, date and employee-number box,
        ' which oSavData later writes to the SH, QR and LD columns.
        edtForm.HJ1_Stat = txtSHZT
        edtForm.HJ1_User = txtSHNAM
        edtForm.HJ1_Date = txtSHDAT
        edtForm.HJ1_GH = txtSHGH

        edtForm.HJ2_Stat = txtQRZT
        edtForm.HJ2_User = txtQRNAM
        edtForm.HJ2_Date = txtQRDAT
        edtForm.HJ2_GH = txtQRGH

        edtForm.HJ3_Stat = txtLDZT
        edtForm.HJ3_User = txtLDNAM
        edtForm.HJ3_Date = txtLDDAT
        edtForm.HJ3_GH = txtLDGH

        Dim StrWhe, Strdat As String
        StrWhe = ""
        edtForm.Buildwhe = "(1=1)"
        If TextBox1.Text.Trim <> "" Then
            ' For each configured search field ZD1 to ZD5 a " or (field like N'%text%')" term is
            ' appended; unset fields add nothing.
            StrWhe = StrWhe & returnStr((myhashTab.Item("ZD1").ToString.Trim <> ""), " or (" & myhashTab.Item("ZD1").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            StrWhe = StrWhe & returnStr((myhashTab.Item("ZD2").ToString.Trim <> ""), " or (" & myhashTab.Item("ZD2").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            StrWhe = StrWhe & returnStr((myhashTab.Item("ZD3").ToString.Trim <> ""), " or (" & myhashTab.Item("ZD3").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            StrWhe = StrWhe & returnStr((myhashTab.Item("ZD4").ToString.Trim <> ""), " or (" & myhashTab.Item("ZD4").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            StrWhe = StrWhe & returnStr((myhashTab.Item("ZD5").ToString.Trim <> ""), " or (" & myhashTab.Item("ZD5").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            ' Removes the leading " or" (3 characters). For example, with ZD1 = DJNO and ZD2 = NAM
            ' the result is "(DJNO like …) or (NAM like …)", which is then ANDed onto "(1=1)".
            If StrWhe.Trim <> "" Then StrWhe = StrWhe.Substring(3, StrWhe.Length - 3)
        End If
        edtForm.Buildwhe = edtForm.Buildwhe & returnStr(StrWhe.Trim = "", "", " and (" & StrWhe & ")")

        Strdat = ""
        ' The date range filter applies only when the box is checked and a master date column is
        ' configured; it uses an inclusive BETWEEN on dat1 and dat2.
        If chkDat.Checked And (myhashTab.Item("MASTDAT").ToString <> "") Then
            Strdat = "(" & myhashTab.Item("MASTDAT").ToString.Trim & " between " & AddYh(dat1.Text, 3) & " and "
            Strdat = Strdat & AddYh(dat2.Text, 3) & ")"
        End If
        edtForm.Buildwhe = edtForm.Buildwhe & returnStr(Strdat.Trim = "", "", " and (" & Strdat & ")")

        edtForm.Buildord = myhashTab.Item("ORDERPX")

        picSign1 = picSH
        picSign2 = picQR
        picSign3 = picLD
        Return True
    End Function

    Friend Overrides Function oDelData() As Boolean
        Dim DR As DataRow
        ' Rows.Find looks up by the table's primary key, which must be defined on the dataset,
        ' using the hidden system number in lbSysbh.
        DR = edtForm.Mainds.Tables(myhashTab.Item("MASTTAB").ToString.Trim).Rows.Find(lbSysbh.Text.Trim)
        If DR IsNot Nothing Then
            DR.Delete()
            ' The delete is written to the database at once and then accepted, so the dataset
            ' holds no pending changes afterwards.
            edtForm.MainAdpt.Update(edtForm.Mainds, myhashTab.Item("MASTTAB"))
            edtForm.Mainds.Tables(myhashTab.Item("MASTTAB")).AcceptChanges()
            dgvView.Refresh()
            dgvView.Update()
            Return True
        Else
            Return False
        End If
    End Function

    Friend Overrides Function oSavData() As Boolean
        ' Document number, applicant number and applicant name are all required; blanks after
        ' trimming fail.
        If txtBH.Text.Trim = "" Or txtGH.Text.Trim = "" Or txtNAM.Text.Trim = "" Then
            MsgBox(readValue("申请人名称必填！", ShowTyp))
            Return False
        End If
        If txtJSRQ.Text.Trim = "" Then
            MsgBox(readValue("出差日期截止日期必填！", ShowTyp))
            Return False
        End If
        Dim DR As DataRow
        Dim blNew As Boolean
        Dim existingKey As String
        DR = edtForm.Mainds.Tables(myhashTab.Item("MASTTAB").ToString.Trim).Rows.Find(lbSysbh.Text.Trim)
        ' If no row with this system number is in the dataset, the save is an insert; otherwise
        ' the existing row is edited in place.
        blNew = IIf(DR Is Nothing, True, False)
        If blNew = True Then
            ' Before an insert, the database is asked whether the document number in txtBH
            ' (edtForm.StrbhControl) is already used.
            existingKey = readValue(getFieldValue(myhashTab.Item("MASTTAB").ToString.Trim, myhashTab.Item("MASTKEYSTR").ToString.Trim, " where " & myhashTab.Item("MASTKEYSTR").ToString.Trim & "=N" & AddYh(edtForm.StrbhControl.Text.Trim, 3)), "")
            If existingKey.Trim <> "" Then

                ' With auto numbering, a taken number is silently replaced by a fresh one; with
                ' manual numbering the save stops so the user can change it.
                If myhashTab.Item("AUTOBH") = "1" Then
                    txtBH.Text = "NO" & Format(Today.Date, "yyyy-MM-dd").Replace("-", "").Substring(0, 6) & edtForm.GetNewNO(4)
                Else
                    MsgBox(readValue("此编号现在已被占用，请手动将编号上调之后再保存！", ShowTyp), , readValue("提醒", ShowTyp))
                    Return False
                End If
            End If
            DR = edtForm.Mainds.Tables(myhashTab.Item("MASTTAB").ToString.Trim).NewRow
        Else
            DR.BeginEdit()
        End If

        DR("SYSBH") = lbSysbh.Text.Trim
        DR("DAT") = txtDat.Text.Trim
        DR("DJNO") = txtBH.Text.Trim
        DR("GH") = txtGH.Text.Trim
        DR("NAM") = txtNAM.Text.Trim
        DR("ZW") = txtZW.Text.Trim
        DR("NR") = txtNR.Text.Trim
        DR("JG") = txtKSRQ.Text.Trim
        DR("GG") = txtJSRQ.Text.Trim
        ' Numeric columns (DG, FK, JE, ISJ, BMH, LEFTDAY, CFGH) get "0" when their box is blank,
        ' so an empty box never reaches them as an empty string.
        DR("DG") = IIf(txtNJTS.Text.Trim = "", "0", txtNJTS.Text.Trim)
        DR("FK") = IIf(txtHour.Text.Trim = "", "0", txtHour.Text.Trim)
        DR("JE") = IIf(txtDay.Text.Trim = "", "0", txtDay.Text.Trim)
        DR("KC") = chkWarn.Checked
        DR("KC1") = chkWarn1.Checked
        DR("KC2") = chkWarn2.Checked

        DR("CFGH") = IIf(txtCFGH.Text.Trim = "", "0", txtCFGH.Text.Trim)
        DR("CFNAM") = txtCFNAM.Text.Trim
        DR("CRTGH") = TextBox38.Text.Trim
        DR("CRTNAM") = TextBox37.Text.Trim
        DR("CRTDAT") = TextBox36.Text.Trim
        DR("SHGH") = txtSHGH.Text.Trim
        DR("SHNAM") = txtSHNAM.Text.Trim
        DR("SHDAT") = txtSHDAT.Text.Trim

        DR("LDGH") = txtLDGH.Text.Trim
        DR("LDNAM") = txtLDNAM.Text.Trim
        DR("LDDAT") = txtLDDAT.Text.Trim
        DR("QRGH") = txtQRGH.Text.Trim
        DR("QRNAM") = txtQRNAM.Text.Trim
        DR("QRDAT") = txtQRDAT.Text.Trim

        DR("MEMO") = txtMemo.Text.Trim
        DR("FKLB") = cmbFKLB.Text.Trim
        DR("ISJ") = IIf(txtISJ.Text.Trim = "", "0", txtISJ.Text.Trim)
        DR("QT") = txtQT.Text.Trim
        DR("BM") = txtBM.Text.Trim
        DR("BMH") = IIf(txtBMH.Text.Trim = "", "0", txtBMH.Text.Trim)
        DR("LEFTDAY") = IIf(txtLEFTDAY.Text.Trim = "", "0", txtLEFTDAY.Text.Trim)
        If blNew Then
            edtForm.Mainds.Tables(myhashTab.Item("MASTTAB")).Rows.Add(DR)
        Else
            DR.EndEdit()
        End If
        ' Inserts and edits go through the same adapter update; AcceptChanges then marks the row
        ' unchanged so a later save is not sent twice.
        edtForm.MainAdpt.Update(edtForm.Mainds, myhashTab.Item("MASTTAB"))
        edtForm.Mainds.Tables(myhashTab.Item("MASTTAB")).AcceptChanges()
        dgvView.Refresh()
        dgvView.Update()
        Return True
    End Function

    Private Sub ghKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGH.KeyPress
        ' CChar(vbCrLf) is the carriage-return character that Enter produces, so lookups run only
        ' on Enter. The other txtGH.KeyPress handler also runs on each key press.
        If e.KeyChar = CChar(vbCrLf) Then
            txtNAM.Text = getFieldValue("employees", "員工姓名", " where (員工編號=N" & AddYh(txtGH.Text.Trim, 3) & ")")
            txtZW.Text = getFieldValue("employees", "職務", " where (員工編號=N" & AddYh(txtGH.Text.Trim, 3) & ")")
            txtBM.Text = getFieldValue("employees", "DEPT", " where (員工編號=N" & AddYh(txtGH.Text.Trim, 3) & ")")
            txtBMH.Text = readValue(getFieldValue("departments", "SYSID", "where 部門名稱=" & AddYh(txtBM.Text, 3)), "")
            txtBMH.Text = IIf(txtBMH.Text.Trim = "", "0", txtBMH.Text.Trim)
        End If
    End Sub
    Private Sub cfghKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCFGH.KeyPress
        If e.KeyChar = CChar(vbCrLf) Then
            ' An unknown employee number gives an empty name.
            txtCFNAM.Text = readValue(getFieldValue("employees", "員工姓名", " where (員工編號=N" & AddYh(txtCFGH.Text.Trim, 3) & ")"), "")
        End If
    End Sub

    Private Sub BusinessTripForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Calls the base class's oInitData, not this form's override.
        MyBase.oInitData()
    End Sub

    Private Sub cfghDoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCFGH.DoubleClick
    End Sub

    Private Sub BusinessTripForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    End Sub

    Private Sub txtGH_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGH.TextChanged
        ' The name and role shown are cleared whenever the number changes so they cannot belong to
        ' another employee; department fields are kept.
        txtNAM.Text = ""
        txtZW.Text = ""
    End Sub
    Private Sub txtKH_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCFGH.TextChanged
        txtCFNAM.Text = ""
    End Sub
    Private Sub txtGH_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGH.KeyPress
        MsgBox(readValue("请双击此栏位变更申请人", ShowTyp))
    End Sub
    ''' <summary>
    ''' Allows only digits, backspace, and at most one "." and one "-" per box; a space trims to ""
    ''' and is rejected. A "-" is accepted at any position.
    ''' </summary>
    Private Sub txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDay.KeyPress, txtHour.KeyPress, txtNJTS.KeyPress, txtISJ.KeyPress, txtLEFTDAY.KeyPress
        Dim senderBox As System.Windows.Forms.TextBox
        senderBox = CType(sender, System.Windows.Forms.TextBox)
        If (e.KeyChar.ToString.Trim = ".") And (senderBox.Text.IndexOf(".") >= 0) Then
            e.Handled = True
            Exit Sub
        End If
        If (e.KeyChar.ToString.Trim = "-") And (senderBox.Text.IndexOf("-") >= 0) Then
            e.Handled = True
            Exit Sub
        End If
        If (IsNumeric(e.KeyChar) Or e.KeyChar.ToString.Trim = "." Or e.KeyChar = vbBack Or e.KeyChar.ToString.Trim = "-") Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub DateButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateButton.Click
        showDat(txtDat)
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        showDat(txtKSRQ)
        ' The flag is raised after showDat returns, so the count is computed on the next text
        ' change of either date box.
        blCompute = True
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        showDat(txtJSRQ)
        blCompute = True
    End Sub

    Private Sub txtKSRQ_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtKSRQ.TextChanged, txtJSRQ.TextChanged
        If blCompute Then
            ' Both dates need at least 10 characters (yyyy-MM-dd); otherwise the day count is
            ' reset to "0".
            If txtKSRQ.Text = "" Or txtJSRQ.Text = "" Or txtJSRQ.Text.Length < 10 Or txtKSRQ.Text.Length < 10 Then
                txtNJTS.Text = "0"
            Else
                ' The database computes an inclusive day count: start and end on the same day give
                ' 1, and a start on the 1st with an end on the 3rd gives 3.
                txtNJTS.Text = readValue(getFieldValue("tb", "round(cast(datediff(day,convert(datetime," & AddYh(txtKSRQ.Text.Trim, 3) & "),convert(datetime," & AddYh(txtJSRQ.Text.Trim, 3) & "))+1 as float),3)", ""), "")
            End If
            blCompute = False
        End If
    End Sub

    Private Sub txtXX_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtISJ.TextChanged
        ' This local variable hides the imported returnStr function inside this handler.
        Dim returnStr As String
        If txtISJ.Text <> "" Then
            ' Blank or "0" shows the fixed zero text; otherwise dbo.castMoney formats the amount,
            ' and a non-numeric value is sent as 0.
            returnStr = IIf((txtISJ.Text.Trim = "") Or (txtISJ.Text.Trim = "0"), readValue("零", ShowTyp), getFieldValue("TB", "dbo.castMoney(" & IIf(IsNumeric(txtISJ.Text.Trim), txtISJ.Text.Trim, "0") & ")", ""))
            txtQT.Text = returnStr
        Else
            ' Setting "0" here fires this handler again, which then takes the branch above and
            ' shows the zero text.
            txtISJ.Text = "0"
            txtQT.Text = "零"
        End If
    End Sub
    Private Sub txtBM_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBM.DoubleClick
        ' pubStrTmp1 is cleared so that if it is still empty after the dialog closes, nothing was
        ' picked. pubStrTmp3 passes the source view to the dialog and returns the department name.
        pubStrTmp1 = ""
        pubStrTmp2 = ""
        pubStrTmp3 = "vdepartments"
        Dim Ffrm As New ufrmTreedlg
        Ffrm.ShowDialog()
        If pubStrTmp1 <> "" Then
            txtBMH.Text = pubStrTmp1
            txtBM.Text = pubStrTmp3
        End If
    End Sub
    Private Sub txtBM_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBM.KeyPress
        ' Every key press shows this prompt, so the department is normally changed by
        ' double-clicking.
        MsgBox(readValue("请双击此栏位选择部门", ShowTyp))
    End Sub
End Class

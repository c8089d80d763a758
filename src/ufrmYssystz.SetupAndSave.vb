' Drives a budget form with a master record and detail lines held in table D1. It works in one of
' two modes, chosen by whether the configured BH is 250021, and that choice sets the print report,
' the amount column (DFE or JFE) used for filtering and totals, and the summary list. oInitData
' wires the shared edtForm editor to this form's controls and builds its master and detail filter
' strings before calling the base class. oSavData writes the master row through edtForm's adapter
' and then defers to the base save. Lookup dialogs hand back results through the shared
' pubTempHash2 or pubStrTmp1–3 globals, so each handler clears or seeds them before showing its
' dialog.
Imports MicoLibrary.sysUtils
Imports MicoLibrary
Partial Public Class ufrmYssystz
    Inherits ufrmMore
    ''' <summary>
    ''' All edtForm settings, including filter strings rebuilt from the current search controls, are
    ''' made before MyBase.oInitData is called.
    ''' </summary>
    Friend Overrides Function oInitData() As Boolean
        Dim mystr As String = ""
        edtForm.FormKind = 3
        ' Binds the three approval stages (status, user, date, GH) to their text boxes; the stage
        ' 1 and 2 status boxes also drive the picSHT and picFHT handlers further down.
        edtForm.HJ1_Stat = txtSHZT
        edtForm.HJ1_User = txtSHNAM
        edtForm.HJ1_Date = txtSHDAT
        edtForm.HJ1_GH = txtSHGH
        edtForm.HJ2_Stat = txtFHZT
        edtForm.HJ2_User = txtFHNAM
        edtForm.HJ2_Date = txtFHDAT
        edtForm.HJ2_GH = txtFHGH
        edtForm.HJ3_Stat = txtGZZT
        edtForm.HJ3_User = txtGZNAM
        edtForm.HJ3_Date = txtGZDAT
        edtForm.HJ3_GH = txtGZGH
        edtForm.MultiChkBox = False
        edtForm.StrbhControl = txtBH

        edtForm.EditContain1 = Me.TabPage2
        edtForm.EditContain2 = Me.pnlDettop
        edtForm.EditContain3 = Me.pnlDetbottom
        ' With BH equal to 250021 the repYsbxd report is printed, otherwise repYstzd; the same
        ' test later picks DFE over JFE and the 报销 over the 调整 summary list.
        edtForm.PrintRepName = IIf(myhashTab("BH") = "250021", "repYsbxd", "repYstzd")
        edtForm.MainAdpt = adtMain
        edtForm.Mainds = DsMain
        edtForm.Mainsel = "*"
        ' Both filters start as the always-true (1=1), so each optional condition below can be
        ' appended the same way as " and (...)" whether or not earlier ones were added.
        edtForm.Buildwhe = "(1=1)"
        edtForm.BuildwheDet = "(1=1)"

        ' Keyword search: each of ZD1–ZD5 that names a column adds an " or (column like N…)"
        ' clause with the text wrapped in % wildcards; blank ZD entries are skipped, and an empty
        ' search box adds nothing.
        If TextBox1.Text.Trim <> "" Then
            mystr &= returnStr(myhashTab("ZD1").ToString.Trim <> "", " or (" & myhashTab("ZD1").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            mystr &= returnStr(myhashTab("ZD2").ToString.Trim <> "", " or (" & myhashTab("ZD2").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            mystr &= returnStr(myhashTab("ZD3").ToString.Trim <> "", " or (" & myhashTab("ZD3").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            mystr &= returnStr(myhashTab("ZD4").ToString.Trim <> "", " or (" & myhashTab("ZD4").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            mystr &= returnStr(myhashTab("ZD5").ToString.Trim <> "", " or (" & myhashTab("ZD5").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            ' Drops the leading " or" of the first clause. Example: with ZD1 = PZBH and ZD2 = MEMO
            ' the clauses join to "(PZBH like …) or (MEMO like …)", which is then wrapped as " and
            ' (…)" after (1=1).
            If mystr.Trim <> "" Then mystr = mystr.Substring(3, mystr.Length - 3)
        End If
        edtForm.Buildwhe &= returnStr(mystr.Trim = "", "", " and (" & mystr & ")")
        mystr = ""

        ' The date range applies only when the box is ticked and MASTDAT names a column; SQL
        ' BETWEEN includes both bounds.
        If chkDat.Checked And myhashTab("MASTDAT").ToString <> "" Then
            mystr = "(" & myhashTab("MASTDAT").ToString.Trim & " between " & AddYh(dat1.Text, 3) & " and "
            mystr &= AddYh(dat2.Text, 3) & ")"
        End If
        edtForm.Buildwhe &= returnStr(mystr.Trim = "", "", " and (" & mystr & ")")
        mystr = ""

        ' The filter is keyed on the name box being filled but uses the numeric id from txt1KMID1;
        ' Val turns a non-numeric id into 0, and the invariant culture keeps the decimal point a
        ' period in the SQL.
        If txt1KMMC1.Text <> "" Then
            mystr = "(KMID=" & Val(txt1KMID1.Text.Trim).ToString(System.Globalization.CultureInfo.InvariantCulture) & ")"
        End If
        edtForm.BuildwheDet &= returnStr(mystr = "", "", " and (" & mystr & ")")

        mystr = ""

        If txt1KHMC1.Text <> "" Then
            ' The budget object also has to match E4 against the code kept in txt1KHBH1.Tag, and
            ' a null E4 compares as ''.
            mystr = "(KHID=" & Val(txt1KHID1.Text.Trim).ToString(System.Globalization.CultureInfo.InvariantCulture) & ") and isnull(E4,'')=" & AddYh(readValue(txt1KHBH1.Tag, ""), 3)
        End If
        edtForm.BuildwheDet &= returnStr(mystr = "", "", " and (" & mystr & ")")
        mystr = ""
        ' The operator is accepted only if it is one of the listed SQL operators, so other text
        ' typed into cmbFH never reaches the query. The amount goes through Val, so ">=" with
        ' "1,500" gives (DFE>=1) when BH is 250021.
        If cmbFH.Text <> "" And Me.txtFHE.Text <> "" And Array.IndexOf(New String() {"=", ">", "<", ">=", "<=", "<>", "!=", "!<", "!>"}, cmbFH.Text.Trim) >= 0 Then
            mystr = "(" & IIf(myhashTab("BH") = "250021", "DFE", "JFE") & cmbFH.Text.Trim & Val(txtFHE.Text.Trim).ToString(System.Globalization.CultureInfo.InvariantCulture) & ")"
        End If
        edtForm.BuildwheDet &= returnStr(mystr = "", "", " and (" & mystr & ")")

        ' Ordering is taken from the ORDERPX setting as it stands.
        edtForm.Buildord = myhashTab("ORDERPX")

        ' Hands the detail grid, its adapter and the three approval signature pictures to the base
        ' class; detail rows print from table D1.
        grdEdit1 = dgvMain
        adtEdit1 = adtMX1
        selZD1 = "*"
        picSign1 = Me.picSH
        picSign2 = Me.picFH
        picSign3 = Me.picGZ
        edtForm.prtdetTab1 = "D1"

        MyBase.oInitData()

        Return True
    End Function
    
    Friend Overrides Function oDelData() As Boolean
        Return MyBase.oDelData
    End Function
 
    ''' <summary>
    ''' Returns False without saving when a number clash cannot be resolved; otherwise it commits
    ''' the master row here and returns what the base save returns.
    ''' </summary>
    Friend Overrides Function oSavData() As Boolean
        Dim tbMain As String = myhashTab("MASTTAB").ToString.Trim
        With edtForm
            ' Looks the master row up by primary key from the system number label. isnew is True
            ' when that row is found, so the Not isnew branch handles a record not yet in the
            ' table.
            Dim mdtr As DataRow = .Mainds.Tables(tbMain).Rows.Find(Trim(Me.lbSysbh.Text))
            Dim isnew As Boolean = Not mdtr Is Nothing
            Dim chk As String = ""
            If Not isnew Then
                ' For a record not in the table, asks the database whether the number in
                ' StrbhControl (txtBH) is already used in the MASTKEYSTR column.
                chk = readValue(getFieldValue(tbMain, myhashTab("MASTKEYSTR").ToString.Trim, " where " & myhashTab("MASTKEYSTR").ToString.Trim & "=N" & AddYh(.StrbhControl.Text.Trim, 3)), "")
                If chk.Trim <> "" Then
                    ' With AUTOBH = "1" a fresh number replaces the clashing one; because
                    ' StrbhControl is txtBH, the new number is what PZBH receives below.
                    If myhashTab("AUTOBH") = "1" Then
                        .StrbhControl.Text = .GetNewNO(6)
                    Else
                        MsgBox(readValue("此编号现在已被占用，请手动将编号上调之后再保存！", ShowTyp), MsgBoxStyle.OkOnly, readValue("提醒", ShowTyp))
                        ' Jumps past the save and the base call to the end, so the function
                        ' returns its default False.
                        GoTo aaa
                    End If
                End If
                mdtr = .Mainds.Tables(tbMain).NewRow()
            Else
                mdtr.BeginEdit()
            End If
            mdtr("SYSBH") = Trim(Me.lbSysbh.Text)
            mdtr("PZBH") = Trim(Me.txtBH.Text)
            mdtr("PZZ") = Trim(Me.cmbPZZ.Text)
            ' A blank attachment count, sequence or settlement number is stored as "0"; the other
            ' fields go in as typed, some trimmed.
            mdtr("FJS") = IIf(StrComp(txtFJS.Text, "") = 0, "0", txtFJS.Text)
            mdtr("PZXH") = IIf(StrComp(txtPZXH.Text, "") = 0, "0", txtPZXH.Text)
            mdtr("PZRQ") = Me.txtPZRQ.Text.Trim
            mdtr("YWRQ") = Me.txtYWRQ.Text.Trim
            mdtr("YER") = Me.txtYER.Text
            mdtr("YUE") = Me.txtYUE.Text
            mdtr("MONQJ") = Me.PeriodTextBox.Text
            mdtr("YERS") = Me.txtYERS.Text
            mdtr("YUES") = Me.txtYUES.Text
            mdtr("CKXX") = Me.txtCKXX.Text.Trim

            mdtr("CRTGH") = Me.TextBox38.Text.Trim
            mdtr("CRTNAM") = Me.TextBox37.Text.Trim
            mdtr("CRTDAT") = Me.TextBox36.Text.Trim

            mdtr("SHGH") = Me.txtSHGH.Text
            mdtr("SHNAM") = Me.txtSHNAM.Text
            mdtr("SHDAT") = Me.txtSHDAT.Text
            mdtr("FHGH") = Me.txtFHGH.Text
            mdtr("FHNAM") = Me.txtFHNAM.Text
            mdtr("FHDAT") = Me.txtFHDAT.Text
            mdtr("GZGH") = Me.txtGZGH.Text.Trim
            mdtr("GZNAM") = Me.txtGZNAM.Text.Trim
            mdtr("GZDAT") = Me.txtGZDAT.Text.Trim
            mdtr("EMPNO") = Me.txtEMPNO.Text.Trim
            mdtr("EMPNAM") = Me.txtEMPNAM.Text.Trim
            mdtr("JSBH") = IIf(StrComp(SettlementNoBox.Text.Trim, "") = 0, "0", SettlementNoBox.Text.Trim)
            ' JSFS is cleared on every save.
            mdtr("JSFS") = ""
            mdtr("MEMO") = txtMEMO.Text.Trim

            ' A new row is added to the table before Update so the adapter sends an insert; an
            ' existing row just ends its edit and is sent as an update.
            If Not isnew Then
                .Mainds.Tables(myhashTab("MASTTAB")).Rows.Add(mdtr)
            Else
                mdtr.EndEdit()
            End If
            ' AcceptChanges after Update marks the rows unchanged, so a later save does not send
            ' them again.
            .MainAdpt.Update(.Mainds, myhashTab("MASTTAB"))
            .Mainds.Tables(myhashTab("MASTTAB")).AcceptChanges()
        End With

        ' The base save runs only after the master row has been committed.
        oSavData = MyBase.oSavData()
aaa:
    End Function

    ''' <summary>
    ''' Header employee lookup: searches employees in service (zzzt 在职, department not away) whose
    ''' name or number matches the typed text, and also returns NJDAYY as 借款.
    ''' </summary>
    Private Sub txtEMPNO_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEMPNO.DoubleClick
        Dim tips As New ufrmShowtip
        tips.thisCheck = False
        tips.thisImport = True
        tips.thisCondition = True
        tips.thisFilter = ""
        tips.thisSql("員工編號 工号,部門 部门,員工姓名 姓名,籍貫 籍贯,職務 职务,isnull(NJDAYY,0) 借款,sysbh", "(部門<>N'away') and (zzzt=N'在职') and ((員工姓名 like N" & FormatLike(txtEMPNO.Text.Trim, 3) & ") or (員工編號 like N" & FormatLike(txtEMPNO.Text.Trim, 3) & "))", "order by 員工姓名") = "employees"
        tips.Tag = Me.Tag
        ' ufrmShowtip returns the picked rows in the shared pubTempHash2, so it is cleared first
        ' to avoid reading an earlier lookup's picks.
        pubTempHash2.Clear()
        tips.ShowDialog()
        txtEMPNO.Text = ""
        txtEMPNAM.Text = ""
        ' The fields are blanked first, so cancelling the dialog leaves them empty; pubTempHash2
        ' is read from index 1, and if several rows come back the last one wins.
        For i As Integer = 1 To pubTempHash2.Count
            Dim mydr As DataGridViewRow = pubTempHash2(i)
            txtEMPNO.Text = mydr.Cells("工号").Value.ToString()
            txtEMPNAM.Text = mydr.Cells("姓名").Value.ToString()
            ' SettlementNoBox takes the 借款 value, or "0" when it is blank.
            SettlementNoBox.Text = IIf(StrComp(readValue(mydr.Cells("借款").Value, ""), "") = 0, "0", readValue(mydr.Cells("借款").Value, "").ToString)
        Next
    End Sub
    ''' <summary>
    ''' Enter in the employee box runs the same lookup as a double-click.
    ''' </summary>
    Private Sub txtEmpno_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEMPNO.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtEMPNO_DoubleClick(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Performs no validation: it hides the insert panel and always lets the check pass.
    ''' </summary>
    Friend Overrides Function oChkData(ByVal grdRow As System.Windows.Forms.DataGridViewRow, ByVal chkFlag As String, Optional ByVal chkFlagNam As String = "") As Boolean
        InsertPanel.Visible = False
        Return True
    End Function
    ''' <summary>
    ''' Keeps each line's BBJE at SL × DJ and refreshes the DFE and JFE totals after any cell
    ''' change. For example, SL 3 and DJ 2.5 give BBJE 7.5, and a blank SL or DJ gives "0". Writing
    ''' BBJE raises this event again, but BBJE is neither SL nor DJ, so only the totals are
    ''' recomputed.
    ''' </summary>
    Private Sub dgvMain_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMain.CellValueChanged
        Try
            If StrComp(dgvMain.Columns(e.ColumnIndex).Name, "SL") = 0 Or StrComp(dgvMain.Columns(e.ColumnIndex).Name, "DJ") = 0 Then
                If StrComp(dgvMain.Rows(e.RowIndex).Cells("SL").Value.ToString.Trim, "") = 0 Or StrComp(dgvMain.Rows(e.RowIndex).Cells("DJ").Value.ToString.Trim, "") = 0 Then
                    dgvMain.Rows(e.RowIndex).Cells("BBJE").Value = "0"
                Else
                    dgvMain.Rows(e.RowIndex).Cells("BBJE").Value = dgvMain.Rows(e.RowIndex).Cells("SL").Value * dgvMain.Rows(e.RowIndex).Cells("DJ").Value
                End If
            End If
            ' Setting txtXX and txtJFE raises their TextChanged handler, which refreshes the
            ' amount in words.
            txtXX.Text = readValue(DsMain.Tables("D1").Compute("sum(DFE)", ""), "")
            txtJFE.Text = readValue(DsMain.Tables("D1").Compute("sum(JFE)", ""), "")
        Catch ex As Exception
            ' Any failure, such as a non-numeric SL or DJ, cancels the grid edit instead of
            ' propagating.
            dgvMain.CancelEdit()
        End Try
    End Sub
    Private Sub dgvMain_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvMain.CellFormatting
    End Sub
    ''' <summary>
    ''' Double-clicking the list view recomputes both totals from D1, which in turn refreshes the
    ''' amount in words.
    ''' </summary>
    Private Sub grdDoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvView.DoubleClick
        txtXX.Text = readValue(DsMain.Tables("D1").Compute("sum(DFE)", ""), "")
        txtJFE.Text = readValue(DsMain.Tables("D1").Compute("sum(JFE)", ""), "")
    End Sub
    Private Sub txtXX_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtXX.TextChanged, txtJFE.TextChanged
        If dgvMain.RowCount > 0 Then
            ' The amount in words comes from the database function dbo.castMoney, of the total the
            ' lines carry: DFE in 报销 mode, JFE in 调整 mode. A blank or zero total shows the
            ' translated word for zero.
            Dim txtTotal As TextBox = IIf(myhashTab("BH") = "250021", txtXX, txtJFE)
            txtDX.Text = IIf(StrComp(txtTotal.Text.Trim, "") = 0 Or StrComp(txtTotal.Text.Trim, "0") = 0, _
                             readValue("零", ShowTyp), getFieldValue("TB", "dbo.castMoney(" & Val(txtTotal.Text.Trim).ToString(System.Globalization.CultureInfo.InvariantCulture) & ")", ""))
        Else
            ' With no detail rows, both totals reset to "0" and the words to a literal 零, while
            ' the other branch passes 零 through readValue with ShowTyp.
            Me.txtJFE.Text = "0"
            txtXX.Text = "0"
            txtDX.Text = "零"
        End If
    End Sub
    ''' <summary>
    ''' The stage 1 picture shows only while the status equals the HJ1_JSZT setting; stage 2 below
    ''' does the same with HJ2_JSZT.
    ''' </summary>
    Private Sub txtSH_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSHZT.TextChanged
        picSHT.Visible = (txtSHZT.Text = myhashTab("HJ1_JSZT"))
    End Sub
    Private Sub txtFH_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFHZT.TextChanged
        picFHT.Visible = (txtFHZT.Text = myhashTab("HJ2_JSZT"))
    End Sub
 
    ''' <summary>
    ''' Opens the summary phrase list for the current mode, 报销摘要 or 调整摘要, with its three column
    ''' headings passed through readValue with ShowTyp.
    ''' </summary>
    Private Sub btnZY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZY.Click
        Dim utype As New ufrmType
        utype.SQLF = IIf(myhashTab("BH") = "250021", "报销摘要", "调整摘要")
        utype.COL1 = readValue("备注", ShowTyp)
        utype.COL2 = readValue("说明1", ShowTyp)
        utype.COL3 = readValue("说明2", ShowTyp)
        utype.Tag = "100100"
        utype.ShowDialog()
    End Sub

    ''' <summary>
    ''' Department picker: pubStrTmp3 carries the source view name into ufrmTreedlg, and on return
    ''' pubStrTmp1–3 carry id, code and name. An empty id after closing means nothing was picked,
    ''' and the fields keep their values.
    ''' </summary>
    Private Sub txt1BMBH_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt1BMBH.DoubleClick, txt1BMMC.DoubleClick
        pubStrTmp1 = ""
        pubStrTmp2 = ""
        pubStrTmp3 = "vdepartments"
        Dim tree As New ufrmTreedlg
        tree.ShowDialog()
        If StrComp(pubStrTmp1, "") <> 0 Then
            txt1BMID.Text = pubStrTmp1
            txt1BMBH.Text = pubStrTmp2
            txt1BMMC.Text = pubStrTmp3
        End If
    End Sub
    ''' <summary>
    ''' Detail employee lookup, narrowed to employees linked in tbyssysxm (TYPBH RY, EXP3 equal to
    ''' the subject id in txt1KMID). When a department id other than blank or 0 is set, it is
    ''' further narrowed to that department code.
    ''' </summary>
    Private Sub txt1EMPNO_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt1EMPNO.DoubleClick
        Dim tips As New ufrmShowtip
        tips.thisCheck = False
        tips.thisImport = True
        tips.thisCondition = True
        tips.thisFilter = ""
        tips.thisSql("員工編號 工号,部門 部门,員工姓名 姓名,籍貫 籍贯,職務 职务,手機 手机,sysbh", "(部門<>N'away') and (zzzt=N'在职') and ((員工姓名 like N" & FormatLike(txt1EMPNO.Text.Trim, 3) & ") or (員工編號 like N" & FormatLike(txt1EMPNO.Text.Trim, 3) & ")) and (SYSBH IN (select isnull(DAT07N,0) from tbyssysxm where (isnull(EXP3,0)=" & Val(txt1KMID.Text.Trim).ToString(System.Globalization.CultureInfo.InvariantCulture) & ") and (TYPBH='RY') ))" & IIf(StrComp(txt1BMID.Text, "") = 0 Or StrComp(txt1BMID.Text, "0") = 0, "", " and (部門=N" & AddYh(txt1BMBH.Text.Trim, 3) & ")"), "order by 員工姓名") = "employees"
        tips.Tag = Me.Tag
        pubTempHash2.Clear()
        tips.ShowDialog()
        txt1EMPNO.Text = ""
        txt1EMPNAM.Text = ""
        For i As Integer = 1 To pubTempHash2.Count
            Dim mydr As DataGridViewRow = pubTempHash2(i)
            txt1EMPNO.Text = mydr.Cells("工号").Value.ToString()
            txt1EMPNAM.Text = mydr.Cells("姓名").Value.ToString()
            ' Besides number and name, the employee's SYSBH is stored as the id.
            txt1EMPID.Text = mydr.Cells("SYSBH").Value.ToString()
        Next
    End Sub
    ''' <summary>
    ''' Same department picker as above, filling the CK id, code and name boxes.
    ''' </summary>
    Private Sub txt1CKBH_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt1CKBH.DoubleClick, txt1CKMC.DoubleClick
        pubStrTmp1 = ""
        pubStrTmp2 = ""
        pubStrTmp3 = "vdepartments"
        Dim tree As New ufrmTreedlg
        tree.ShowDialog()
        If StrComp(pubStrTmp1, "") <> 0 Then
            txt1CKID.Text = pubStrTmp1
            txt1CKBH.Text = pubStrTmp2
            txt1CKMC.Text = pubStrTmp3
        End If
    End Sub
    ''' <summary>
    ''' Product lookup limited to rows whose 幽靈 is 0 or null and whose number, name, type or
    ''' EASYCODE matches the typed text. It also keeps only products linked in tbyssysxm to the
    ''' chosen subject with TYPBH WL.
    ''' </summary>
    Private Sub txt1WLNO_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt1WLNO.DoubleClick
        Dim tips As New ufrmShowtip
        tips.thisCheck = False
        tips.thisImport = True
        tips.thisCondition = True
        tips.thisFilter = ""
        tips.thisSql("料品編號 品号,料品名稱 品名,產品類型 规格,ZUNIT1 单位,EASYCODE 助记码,SYSBH", "(isnull(幽靈,0)=0) and ((料品編號 like N" & FormatLike(txt1WLNO.Text.Trim, 3) & ") or (料品名稱 like N" & FormatLike(txt1WLNO.Text.Trim, 3) & ") or (產品類型 like N" & FormatLike(txt1WLNO.Text.Trim, 3) & ") or (EASYCODE like N" & FormatLike(txt1WLNO.Text.Trim, 3) & ")) and (SYSBH IN (select isnull(DAT07N,0) from tbyssysxm where (isnull(EXP3,0)=" & Val(txt1KMID.Text.Trim).ToString(System.Globalization.CultureInfo.InvariantCulture) & ") and (TYPBH='WL') ))", "order by 料品編號") = "products"
        tips.Tag = Me.Tag
        pubTempHash2.Clear()
        tips.ShowDialog()
        ' The id resets to "0" and the texts to blank before the picks are read, so a cancelled
        ' dialog clears the product.
        txt1WLID.Text = "0"
        txt1WLNO.Text = ""
        txt1WLNAM.Text = ""
        For i As Integer = 1 To pubTempHash2.Count
            Dim mydr As DataGridViewRow = pubTempHash2(i)
            txt1WLNO.Text = mydr.Cells("品号").Value.ToString()
            txt1WLNAM.Text = mydr.Cells("品名").Value.ToString()
            txt1WLID.Text = mydr.Cells("SYSBH").Value.ToString()
        Next
    End Sub
End Class

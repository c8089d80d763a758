' Sets up the ufrmYssystz voucher form for new entries, printing and display, in one of two modes
' chosen by whether myhashTab("BH") is "250021". That mode picks the reimbursement or adjustment
' captions, reports, summary list and voucher group. The Load handler fills the combo lists from
' tbsystyp. Shown then runs the base data init, copies the settlement methods into both grids'
' JSFS columns, and sets mode-specific captions and visibility. oAddData fills a new record's
' defaults, using the combo lists that Load filled, and oPrtData sets the report names before the
' base print runs.
Imports System.Data.SqlClient
Imports MicoLibrary.sysUtils
Imports System.EventArgs
Imports Microsoft.Reporting.WinForms
Imports System.Data.OleDb

Partial Public Class ufrmYssystz
    Inherits RALBETRA.ufrmMore

    ''' <summary>
    ''' The base call runs first, and the defaults below then overwrite it. A new number comes from
    ''' edtForm.GetNewNO(6) only when AUTOBH is "1".
    ''' </summary>
    Friend Overrides Function oAddData() As Boolean
        MyBase.oAddData()
        If myhashTab("AUTOBH") = "1" Then
            edtForm.StrbhControl.Text = edtForm.GetNewNO(6)
        End If
        txtXX.Text = "0"
        txtDX.Text = "零"
        txtFJS.Text = "0"
        txtJFE.Text = "0"
        ' Index 0 is "Z" and index 1 is "S", in the order the Load handler adds them, so this
        ' relies on Load having run.
        cmbPZZ.SelectedIndex = IIf(myhashTab("BH") = "250021", 0, 1)

        ' Year and month are read from tbcwparam both as text (valstr) and as numbers (valnum).
        ' The period is the year text followed directly by the month text, with no separator.
        txtYER.Text = readValue(getFieldValue("tbcwparam", "valstr", " where namstr='ysnownian'"), "")
        txtYUE.Text = readValue(getFieldValue("tbcwparam", "valstr", " where namstr='ysnowyue'"), "")
        txtYERS.Text = readValue(getFieldValue("tbcwparam", "valnum", " where namstr='ysnownian'"), "")
        txtYUES.Text = readValue(getFieldValue("tbcwparam", "valnum", " where namstr='ysnowyue'"), "")
        PeriodTextBox.Text = txtYER.Text + txtYUE.Text

        ' The next sequence number is the largest pzxh for the same year and voucher group plus
        ' one. When this yields empty text, the next line starts numbering at 1.
        txtPZXH.Text = readValue(getFieldValue("tbyssyspz", "max(isnull(pzxh,0))+1", " where yer=" + AddYh(txtYER.Text, 3) + " and (pzz=" + AddYh(IIf(myhashTab("BH") = "250021", "Z", "S"), 3) + ")"), "")
        txtPZXH.Text = IIf(txtPZXH.Text = "", "1", txtPZXH.Text)
        TextBox38.Text = pubEmpNo
        TextBox37.Text = pubEmpNam
        ' The creation stamp is today's date as yyyy-MM-dd, a space, then the long time string.
        TextBox36.Text = Format(Date.Today, "yyyy-MM-dd") + " " + TimeOfDay.ToLongTimeString.Trim
        txtSHZT.Text = myhashTab("HJ1_KSZT")
        txtFHZT.Text = myhashTab("HJ2_KSZT")
        txtGZZT.Text = myhashTab("HJ3_KSZT")

        txtYWRQ.Text = Format(DateAndTime.Today.Date, "yyyy-MM-dd")
        txtPZRQ.Text = Format(DateAndTime.Today.Date, "yyyy-MM-dd")
        edtForm.StrbhControl.Focus()
        Return True
    End Function

    ''' <summary>
    ''' Both date fields open the showDat picker from either a double-click or their button.
    ''' </summary>
    Private Sub btnYJRQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPZRQ.DoubleClick, btnPZRQ.Click
        showDat(txtPZRQ)
    End Sub
    Private Sub btnYWRQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtYWRQ.DoubleClick, btnYWRQ.Click
        showDat(txtYWRQ)
    End Sub

    ''' <summary>
    ''' Refresh reruns the Load handler, which clears and refills the combo lists instead of
    ''' duplicating them.
    ''' </summary>
    Friend Overrides Function oRefresh() As Boolean
        ufrmYssystz_Load(Nothing, Nothing)
        Return True
    End Function
    Friend Overrides Function oPrtData(Optional ByVal intStart As Integer = 10) As Boolean

        ' The report names must be set before MyBase.oPrtData so the base print sees them.
        ' Afterwards, an empty PrintRepName falls back to the first-format report.
        If myhashTab("BH") = "250021" Then
            edtForm.repNam1 = "repYsbxd"
            edtForm.repfileNam1 = MicoLibrary.sysUtils.readValue("费用报销单(格式一)", MicoLibrary.sysUtils.ShowTyp)
            edtForm.repNam2 = "repYsbxd1"
            edtForm.repfileNam2 = MicoLibrary.sysUtils.readValue("费用报销单(格式二)", MicoLibrary.sysUtils.ShowTyp)
            MyBase.oPrtData(10)
            edtForm.PrintRepName = IIf(edtForm.PrintRepName.Trim = "", "repYsbxd", edtForm.PrintRepName.Trim)
        Else
            edtForm.repNam1 = "repYstzd"
            edtForm.repfileNam1 = MicoLibrary.sysUtils.readValue("预算调整单(格式一)", MicoLibrary.sysUtils.ShowTyp)
            edtForm.repNam2 = "repYstzd1"
            edtForm.repfileNam2 = MicoLibrary.sysUtils.readValue("预算调整单(格式二)", MicoLibrary.sysUtils.ShowTyp)
            MyBase.oPrtData(10)
            edtForm.PrintRepName = IIf(edtForm.PrintRepName.Trim = "", "repYstzd", edtForm.PrintRepName.Trim)
        End If

        ' The shared hash keys prtp1 to prtp3 pass the company name, txtDX text and company
        ' address to the report.
        pubStrTmp3 = ""
        pubShareHash("prtp1") = readValue(getFieldValue("tbsystyp", "val", " where kind=N'" + "公司名称" + "'"), ShowTyp)
        pubShareHash("prtp2") = txtDX.Text
        pubShareHash("prtp3") = readValue(getFieldValue("tbsystyp", "val", " where kind=N'" + "公司地址" + "'"), ShowTyp)
        Return True
    End Function

    Private Sub ufrmYssystz_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '重新加载结算单物值和摘要
        cmbPZZ.Items.Clear()
        cmbPZZ.Items.Add("Z")
        cmbPZZ.Items.Add("S")
        getFieldValues("tbsystyp", "val", "where kind=N'" + "财务结算" + "'", True, pubTempHash2, SettlementMethodCombo)
        ' The summary list reads a different tbsystyp kind in each mode.
        getFieldValues("tbsystyp", "val", "where kind=N" + AddYh(IIf(myhashTab("BH") = "250021", "报销摘要", "调整摘要"), 3), True, pubTempHash2, SummaryCombo)


        CurrencyComboBox.Items.Clear()
        ExchangeRateComboBox.Items.Clear()
        CurrencyNameComboBox.Items.Clear()
        ' Each row adds one item to all three combos in the same order, so index i matches across
        ' them. The third column becomes '1' when SHOW is null or empty.
        ExecSQL("select VAL,MEMO,(case when isnull(SHOW,'')<>'' then isnull(SHOW,'') else '1' end) EXP from tbsystyp where kind=N'" + "预算账期" + "'", True, pubRead1, True, pubComm1)
        While pubRead1.Read
            CurrencyNameComboBox.Items.Add(readValue(pubRead1.GetValue(0), ShowTyp))
            CurrencyComboBox.Items.Add(readValue(pubRead1.GetValue(1), ShowTyp))
            ExchangeRateComboBox.Items.Add(readValue(pubRead1.GetValue(2), ShowTyp))
        End While
        CurrencyLabel.Tag = "N"
    End Sub


    Private Sub ufrmYssystz_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown

        '1.加载数据
        MyBase.oInitData()
        ' These are copied from SettlementMethodCombo, which the Load handler has already filled,
        ' so the grid dropdowns offer the same choices.
        For i As Integer = 0 To SettlementMethodCombo.Items.Count - 1
            CType(dgvMain.Columns("JSFS"), DataGridViewComboBoxColumn).Items.Add(SettlementMethodCombo.Items.Item(i).ToString)
            CType(rmvDetail.Columns("JSFS"), DataGridViewComboBoxColumn).Items.Add(SettlementMethodCombo.Items.Item(i).ToString)
        Next

        InsertPanel.Visible = False
        lbBXRQ.Text = IIf(myhashTab("BH") = "250021", "报销日期", "调整日期")
        lbTitle.Text = IIf(myhashTab("BH") = "250021", "费用报销单", "预算调整")
        lbBXR.Text = IIf(myhashTab("BH") = "250021", "报 销 人*", "经 办 人*")
        VoucherAmountLabel.Text = IIf(myhashTab("BH") = "250021", "报销金额", "调整差额")
        AmountLabel.Text = IIf(myhashTab("BH") = "250021", "报销金额", "调整金额")
        ' The IIf gives "T" in the 250021 mode. txtJFE and its label show only in the other mode,
        ' while lbDFE and txtXX show only in the 250021 mode.
        lbJFE.Visible = IIf(myhashTab("BH") = "250021", "T", "F") = "F"
        txtJFE.Visible = IIf(myhashTab("BH") = "250021", "T", "F") = "F"
        lbDFE.Visible = IIf(myhashTab("BH") = "250021", "T", "F") = "T"

        txtXX.Visible = IIf(myhashTab("BH") = "250021", "T", "F") = "T"
        ' The list is cleared first so the merge columns are set only in the 250021 mode.
        rmvDetail.MergeColumnNames.Clear()
        If myhashTab("BH") = "250021" Then
            rmvDetail.MergeColumnNames.Add("PZBH")
            rmvDetail.MergeColumnNames.Add("PZRQ")
            rmvDetail.MergeColumnNames.Add("KMQC")
            rmvDetail.MergeColumnNames.Add("KHJC")
        End If
        lbJFE.Text = readValue("金额合计", ShowTyp)
        ' These z-order changes keep chkYue above the detail panel and toolbar.
        pnlDet.SendToBack()
        chkYue.BringToFront()
        pnlToolBar.SendToBack()
    End Sub
End Class

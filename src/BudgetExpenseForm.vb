' Sets up an entry form for budget expense claims or budget adjustment vouchers, chosen by whether
' myhashTab "BH" is "250021" (claim, voucher word "Z") or anything else (adjustment, "S"). Load
' fills the voucher-word, settlement, summary and period lists. oAddData then fills a new record
' with defaults, reading the current period from tbcwparam and working out the next voucher
' sequence. oPrtData uses the same branch to pick report templates and passes header values for
' printing.
Imports MicoLibrary.sysUtils

Partial Public Class BudgetExpenseForm
    Inherits RALBETRA.ufrmMore

#Region " 增加数据 "

    '增加数据
    Friend Overrides Function oAddData() As Boolean
        '首先调用基类的数据增加
        MyBase.oAddData()
        '如果需要自动增加编号,该代码被加载
        If myhashTab.Item("AUTOBH") = "1" Then
            ' A new number is generated only when the AUTOBH setting is "1"; otherwise the user
            ' types it.
            edtForm.StrbhControl.Text = edtForm.GetNewNO(6)
        End If
        txtXX.Text = "0"
        ' txtDX starts as 零 (zero) to match the zero in txtXX.
        txtDX.Text = "零"
        txtFJS.Text = "0"
        txtJFE.Text = "0"
        ' Index 0 is "Z" and index 1 is "S", in the order Load adds them, so Load must fill cmbPZZ
        ' before this line runs.
        cmbPZZ.SelectedIndex = IIf(myhashTab.Item("BH") = "250021", 0, 1)

        ' Year and month come from the tbcwparam rows 'ysnownian' and 'ysnowyue': valstr fills the
        ' visible boxes and valnum fills the ones ending in S.
        txtYER.Text = readValue(getFieldValue("tbcwparam", "valstr", " where namstr='ysnownian'"), "")
        txtYUE.Text = readValue(getFieldValue("tbcwparam", "valstr", " where namstr='ysnowyue'"), "")
        txtYERS.Text = readValue(getFieldValue("tbcwparam", "valnum", " where namstr='ysnownian'"), "")
        txtYUES.Text = readValue(getFieldValue("tbcwparam", "valnum", " where namstr='ysnowyue'"), "")
        PeriodTextBox.Text = txtYER.Text & txtYUE.Text
        ' Takes the highest pzxh for the same year and voucher word, plus one; isnull counts a
        ' null pzxh as 0.
        txtPZXH.Text = readValue(getFieldValue("tbyssyspz", "max(isnull(pzxh,0))+1", " where yer=" & AddYh(txtYER.Text, 3) & " and (pzz=" & AddYh(IIf(myhashTab.Item("BH") = "250021", "Z", "S"), 3) & ")"), "")
        ' With no matching vouchers the query is empty, so the first voucher of a year and word
        ' gets 1.
        txtPZXH.Text = IIf(txtPZXH.Text = "", "1", txtPZXH.Text) ''将凭证号改为对应的凭证字段

        ' Records who created the voucher and when, as the date plus the long time.
        TextBox38.Text = pubEmpNo
        TextBox37.Text = pubEmpNam
        TextBox36.Text = Format(Date.Today, "yyyy-MM-dd") + " " + TimeOfDay.ToLongTimeString().Trim

        ' Starting states for the three review steps come from the HJ1 to HJ3 settings.
        txtSHZT.Text = myhashTab.Item("HJ1_KSZT")
        txtFHZT.Text = myhashTab.Item("HJ2_KSZT")
        txtGZZT.Text = myhashTab.Item("HJ3_KSZT")

        txtYWRQ.Text = Format(Today.Date, "yyyy-MM-dd")
        txtPZRQ.Text = Format(Today.Date, "yyyy-MM-dd")


        '指定第一个焦点的区域
        tabEdit.SelectedTab = tabMain
        edtForm.StrbhControl.Focus()
        Return True
    End Function


    Private Sub btnYJRQ_Click(sender As System.Object, e As System.EventArgs) Handles txtPZRQ.DoubleClick, btnPZRQ.Click
        showDat(txtPZRQ)
    End Sub

    Private Sub btnYWRQ_Click(sender As System.Object, e As System.EventArgs) Handles txtYWRQ.DoubleClick, btnYWRQ.Click
        showDat(txtYWRQ)
    End Sub
#End Region

    '刷新数据
    Friend Overrides Function oRefresh() As Boolean

        ' Reruns Load, which clears and refills the lists; the record's field values are not
        ' reloaded.
        BudgetExpenseForm_Load(Nothing, Nothing)
        Return True
    End Function
#Region " 打印 "
    Friend Overrides Function oPrtData(Optional ByVal intStart As Integer = 10) As Boolean


        '首先设置个公共变量
        If myhashTab.Item("BH") = "250021" Then
            ' The report names and files must be set before the base print call reads them; if the
            ' base leaves PrintRepName blank, it falls back to the first report.
            edtForm.repNam1 = "repYsbxd"
            edtForm.repfileNam1 = readValue("费用报销单(格式一)", ShowTyp)
            edtForm.repNam2 = "repYsbxd1"
            edtForm.repfileNam2 = readValue("费用报销单(格式二)", ShowTyp)
            MyBase.oPrtData(10)
            edtForm.PrintRepName = IIf(edtForm.PrintRepName.Trim = "", "repYsbxd", edtForm.PrintRepName.Trim)
        Else
            edtForm.repNam1 = "repYstzd"
            edtForm.repfileNam1 = readValue("预算调整单(格式一)", ShowTyp)
            edtForm.repNam2 = "repYstzd1"
            edtForm.repfileNam2 = readValue("预算调整单(格式二)", ShowTyp)
            MyBase.oPrtData(10)
            edtForm.PrintRepName = IIf(edtForm.PrintRepName.Trim = "", "repYstzd", edtForm.PrintRepName.Trim)
        End If
        '并且将所有的报表所需要的数据都填入pubStrTmp3和pubShareHash集合中
        pubStrTmp3 = ""
        ' Report header values: company name, the txtDX text and the company address.
        pubShareHash.Item("prtp1") = readValue(getFieldValue("tbsystyp", "val", " where kind=N'公司名称'"), ShowTyp)
        pubShareHash.Item("prtp2") = txtDX.Text
        pubShareHash.Item("prtp3") = readValue(getFieldValue("tbsystyp", "val", " where kind=N'公司地址'"), ShowTyp)

        Return True
    End Function
#End Region


    Private Sub BudgetExpenseForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ''首先增加几个下拉列表
        cmbPZZ.Items.Clear()
        cmbPZZ.Items.Add("Z")
        cmbPZZ.Items.Add("S")
        '''增加结算方式
        getFieldValues("tbsystyp", "val", "where kind=N'财务结算'", True, pubTempHash2, SettlementMethodCombo)
        ' The kind of summary list follows the same BH branch.
        getFieldValues("tbsystyp", "val", "where kind=N" & AddYh(IIf(myhashTab.Item("BH") = "250021", "报销摘要", "调整摘要"), 3), True, pubTempHash2, SummaryCombo)

        '增加账期的几个下拉列表
        CurrencyComboBox.Items.Clear()
        ExchangeRateComboBox.Items.Clear()
        CurrencyNameComboBox.Items.Clear()
        ' Each '预算账期' row adds one item to each of the three combos, so items at the same index
        ' belong together; EXP is '1' when SHOW is empty.
        ExecSQL("select VAL,MEMO,(case when isnull(SHOW,'')<>'' then isnull(SHOW,'') else '1' end) EXP from tbsystyp where kind=N'预算账期'", True, pubRead1, True, pubComm1)
        While pubRead1.Read
            CurrencyNameComboBox.Items.Add(readValue(pubRead1.GetValue(0), ShowTyp))
            CurrencyComboBox.Items.Add(readValue(pubRead1.GetValue(1), ShowTyp))
            ExchangeRateComboBox.Items.Add(readValue(pubRead1.GetValue(2), ShowTyp))
        End While
        CurrencyLabel.Tag = "N"
    End Sub


End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BusinessTripForm
    Inherits RALBETRA.ufrmTabOne

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BusinessTripForm))
        Me.pnlEdit = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.chkWarn2 = New System.Windows.Forms.CheckBox()
        Me.chkWarn1 = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.txtJSRQ = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.txtKSRQ = New System.Windows.Forms.TextBox()
        Me.cmbFKLB = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtZW = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DateButton = New System.Windows.Forms.Button()
        Me.txtDat = New System.Windows.Forms.TextBox()
        Me.txtBM = New System.Windows.Forms.TextBox()
        Me.txtISJ = New System.Windows.Forms.TextBox()
        Me.txtDay = New System.Windows.Forms.TextBox()
        Me.txtHour = New System.Windows.Forms.TextBox()
        Me.txtNR = New System.Windows.Forms.TextBox()
        Me.txtLEFTDAY = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtNJTS = New System.Windows.Forms.TextBox()
        Me.txtQT = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtMemo = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtCFNAM = New System.Windows.Forms.TextBox()
        Me.txtCFGH = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chkWarn = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtNAM = New System.Windows.Forms.TextBox()
        Me.txtGH = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtBH = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pnlChk = New System.Windows.Forms.Panel()
        Me.txtLDNAM = New System.Windows.Forms.TextBox()
        Me.picLD = New System.Windows.Forms.PictureBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.txtLDGH = New System.Windows.Forms.TextBox()
        Me.txtLDDAT = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.txtLDZT = New System.Windows.Forms.TextBox()
        Me.txtQRNAM = New System.Windows.Forms.TextBox()
        Me.picQR = New System.Windows.Forms.PictureBox()
        Me.picSH = New System.Windows.Forms.PictureBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtQRGH = New System.Windows.Forms.TextBox()
        Me.txtQRDAT = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtSHGH = New System.Windows.Forms.TextBox()
        Me.txtSHDAT = New System.Windows.Forms.TextBox()
        Me.txtSHNAM = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TextBox38 = New System.Windows.Forms.TextBox()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtSHZT = New System.Windows.Forms.TextBox()
        Me.txtQRZT = New System.Windows.Forms.TextBox()
        Me.txtBMH = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.DsMain = New RALBETRA.dsLibrary()
        Me.adtMain = New System.Data.OleDb.OleDbDataAdapter()
        Me.delCommand = New System.Data.OleDb.OleDbCommand()
        Me.insCommand = New System.Data.OleDb.OleDbCommand()
        Me.selCommand = New System.Data.OleDb.OleDbCommand()
        Me.updCommand = New System.Data.OleDb.OleDbCommand()
        Me.tcMain.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.tabPage1.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        Me.pnlEdit.SuspendLayout()
        Me.pnlChk.SuspendLayout()
        CType(Me.picLD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picQR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tcMain
        '
        Me.tcMain.Size = New System.Drawing.Size(474, 345)
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.pnlEdit)
        Me.TabPage2.Size = New System.Drawing.Size(466, 313)
        Me.TabPage2.Controls.SetChildIndex(Me.pnlEdit, 0)
        Me.TabPage2.Controls.SetChildIndex(Me.lbSysbh, 0)
        '
        'tabPage1
        '
        Me.tabPage1.Size = New System.Drawing.Size(466, 313)
        '
        'pnlBottom
        '
        Me.pnlBottom.Size = New System.Drawing.Size(460, 54)
        '
        'lbKey
        '
        Me.lbKey.Text = "查詢字:"
        '
        'pnlEdit
        '
        Me.pnlEdit.BackColor = System.Drawing.Color.White
        Me.pnlEdit.Controls.Add(Me.Label15)
        Me.pnlEdit.Controls.Add(Me.Label30)
        Me.pnlEdit.Controls.Add(Me.Label29)
        Me.pnlEdit.Controls.Add(Me.Label10)
        Me.pnlEdit.Controls.Add(Me.chkWarn2)
        Me.pnlEdit.Controls.Add(Me.chkWarn1)
        Me.pnlEdit.Controls.Add(Me.Label9)
        Me.pnlEdit.Controls.Add(Me.Label7)
        Me.pnlEdit.Controls.Add(Me.Button7)
        Me.pnlEdit.Controls.Add(Me.txtJSRQ)
        Me.pnlEdit.Controls.Add(Me.Button3)
        Me.pnlEdit.Controls.Add(Me.txtKSRQ)
        Me.pnlEdit.Controls.Add(Me.cmbFKLB)
        Me.pnlEdit.Controls.Add(Me.Label4)
        Me.pnlEdit.Controls.Add(Me.txtZW)
        Me.pnlEdit.Controls.Add(Me.Label1)
        Me.pnlEdit.Controls.Add(Me.DateButton)
        Me.pnlEdit.Controls.Add(Me.txtDat)
        Me.pnlEdit.Controls.Add(Me.txtBM)
        Me.pnlEdit.Controls.Add(Me.txtISJ)
        Me.pnlEdit.Controls.Add(Me.txtDay)
        Me.pnlEdit.Controls.Add(Me.txtHour)
        Me.pnlEdit.Controls.Add(Me.txtNR)
        Me.pnlEdit.Controls.Add(Me.txtLEFTDAY)
        Me.pnlEdit.Controls.Add(Me.Label11)
        Me.pnlEdit.Controls.Add(Me.txtNJTS)
        Me.pnlEdit.Controls.Add(Me.txtQT)
        Me.pnlEdit.Controls.Add(Me.Label34)
        Me.pnlEdit.Controls.Add(Me.Label32)
        Me.pnlEdit.Controls.Add(Me.txtMemo)
        Me.pnlEdit.Controls.Add(Me.Label28)
        Me.pnlEdit.Controls.Add(Me.txtCFNAM)
        Me.pnlEdit.Controls.Add(Me.txtCFGH)
        Me.pnlEdit.Controls.Add(Me.Label20)
        Me.pnlEdit.Controls.Add(Me.Label18)
        Me.pnlEdit.Controls.Add(Me.Label13)
        Me.pnlEdit.Controls.Add(Me.Label12)
        Me.pnlEdit.Controls.Add(Me.chkWarn)
        Me.pnlEdit.Controls.Add(Me.Label8)
        Me.pnlEdit.Controls.Add(Me.txtNAM)
        Me.pnlEdit.Controls.Add(Me.txtGH)
        Me.pnlEdit.Controls.Add(Me.Label3)
        Me.pnlEdit.Controls.Add(Me.txtBH)
        Me.pnlEdit.Controls.Add(Me.Label2)
        Me.pnlEdit.Controls.Add(Me.pnlChk)
        Me.pnlEdit.Controls.Add(Me.txtBMH)
        Me.pnlEdit.Controls.Add(Me.Label5)
        Me.pnlEdit.Controls.Add(Me.Label6)
        Me.pnlEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlEdit.Location = New System.Drawing.Point(3, 55)
        Me.pnlEdit.Name = "pnlEdit"
        Me.pnlEdit.Size = New System.Drawing.Size(460, 255)
        Me.pnlEdit.TabIndex = 121
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(791, 261)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(70, 14)
        Me.Label15.TabIndex = 194
        Me.Label15.Text = "实际报销:"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(340, 216)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(112, 14)
        Me.Label30.TabIndex = 193
        Me.Label30.Text = "(交通费+伙食费)"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(225, 216)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(42, 14)
        Me.Label29.TabIndex = 192
        Me.Label29.Text = "补助:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(16, 217)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(112, 14)
        Me.Label10.TabIndex = 191
        Me.Label10.Text = "补助标准  住宿:"
        '
        'chkWarn2
        '
        Me.chkWarn2.AutoSize = True
        Me.chkWarn2.Location = New System.Drawing.Point(862, 191)
        Me.chkWarn2.Name = "chkWarn2"
        Me.chkWarn2.Size = New System.Drawing.Size(54, 18)
        Me.chkWarn2.TabIndex = 190
        Me.chkWarn2.Tag = "KC2"
        Me.chkWarn2.Text = "飞机"
        Me.chkWarn2.UseVisualStyleBackColor = True
        '
        'chkWarn1
        '
        Me.chkWarn1.AutoSize = True
        Me.chkWarn1.Location = New System.Drawing.Point(795, 191)
        Me.chkWarn1.Name = "chkWarn1"
        Me.chkWarn1.Size = New System.Drawing.Size(54, 18)
        Me.chkWarn1.TabIndex = 189
        Me.chkWarn1.Tag = "KC1"
        Me.chkWarn1.Text = "汽车"
        Me.chkWarn1.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(642, 192)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(70, 14)
        Me.Label9.TabIndex = 188
        Me.Label9.Text = "交通工具:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(347, 191)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 14)
        Me.Label7.TabIndex = 187
        Me.Label7.Text = "出差天数:"
        '
        'Button7
        '
        Me.Button7.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Button7.Location = New System.Drawing.Point(318, 187)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(18, 19)
        Me.Button7.TabIndex = 186
        Me.Button7.Text = "▼"
        Me.Button7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button7.UseVisualStyleBackColor = True
        '
        'txtJSRQ
        '
        Me.txtJSRQ.Location = New System.Drawing.Point(224, 185)
        Me.txtJSRQ.Name = "txtJSRQ"
        Me.txtJSRQ.ReadOnly = True
        Me.txtJSRQ.Size = New System.Drawing.Size(113, 23)
        Me.txtJSRQ.TabIndex = 185
        Me.txtJSRQ.Tag = "GG"
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Button3.Location = New System.Drawing.Point(181, 187)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(18, 19)
        Me.Button3.TabIndex = 184
        Me.Button3.Text = "▼"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button3.UseVisualStyleBackColor = True
        '
        'txtKSRQ
        '
        Me.txtKSRQ.Location = New System.Drawing.Point(87, 185)
        Me.txtKSRQ.Name = "txtKSRQ"
        Me.txtKSRQ.ReadOnly = True
        Me.txtKSRQ.Size = New System.Drawing.Size(113, 23)
        Me.txtKSRQ.TabIndex = 183
        Me.txtKSRQ.Tag = "JG"
        '
        'cmbFKLB
        '
        Me.cmbFKLB.Location = New System.Drawing.Point(87, 72)
        Me.cmbFKLB.Multiline = True
        Me.cmbFKLB.Name = "cmbFKLB"
        Me.cmbFKLB.Size = New System.Drawing.Size(835, 37)
        Me.cmbFKLB.TabIndex = 180
        Me.cmbFKLB.Tag = "FKLB"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 14)
        Me.Label4.TabIndex = 179
        Me.Label4.Text = "申请单号:"
        '
        'txtZW
        '
        Me.txtZW.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txtZW.Location = New System.Drawing.Point(559, 38)
        Me.txtZW.Name = "txtZW"
        Me.txtZW.Size = New System.Drawing.Size(151, 23)
        Me.txtZW.TabIndex = 178
        Me.txtZW.Tag = "ZW"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(489, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 14)
        Me.Label1.TabIndex = 177
        Me.Label1.Text = "同行人员:"
        '
        'DateButton
        '
        Me.DateButton.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.DateButton.Location = New System.Drawing.Point(903, 40)
        Me.DateButton.Name = "DateButton"
        Me.DateButton.Size = New System.Drawing.Size(18, 19)
        Me.DateButton.TabIndex = 176
        Me.DateButton.Text = "▼"
        Me.DateButton.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.DateButton.UseVisualStyleBackColor = True
        '
        'txtDat
        '
        Me.txtDat.Location = New System.Drawing.Point(796, 38)
        Me.txtDat.Name = "txtDat"
        Me.txtDat.ReadOnly = True
        Me.txtDat.Size = New System.Drawing.Size(126, 23)
        Me.txtDat.TabIndex = 175
        Me.txtDat.Tag = "DAT"
        '
        'txtBM
        '
        Me.txtBM.BackColor = System.Drawing.SystemColors.Control
        Me.txtBM.Location = New System.Drawing.Point(348, 38)
        Me.txtBM.Name = "txtBM"
        Me.txtBM.ReadOnly = True
        Me.txtBM.Size = New System.Drawing.Size(122, 23)
        Me.txtBM.TabIndex = 45
        Me.txtBM.Tag = "BM"
        '
        'txtISJ
        '
        Me.txtISJ.BackColor = System.Drawing.Color.White
        Me.txtISJ.Location = New System.Drawing.Point(87, 253)
        Me.txtISJ.Name = "txtISJ"
        Me.txtISJ.Size = New System.Drawing.Size(113, 23)
        Me.txtISJ.TabIndex = 77
        Me.txtISJ.Tag = "ISJ"
        Me.txtISJ.Text = "0"
        Me.txtISJ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDay
        '
        Me.txtDay.Location = New System.Drawing.Point(128, 211)
        Me.txtDay.Name = "txtDay"
        Me.txtDay.Size = New System.Drawing.Size(72, 23)
        Me.txtDay.TabIndex = 23
        Me.txtDay.Tag = "JE"
        Me.txtDay.Text = "0"
        Me.txtDay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHour
        '
        Me.txtHour.Location = New System.Drawing.Point(268, 211)
        Me.txtHour.Name = "txtHour"
        Me.txtHour.Size = New System.Drawing.Size(69, 23)
        Me.txtHour.TabIndex = 63
        Me.txtHour.Tag = "FK"
        Me.txtHour.Text = "0"
        Me.txtHour.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNR
        '
        Me.txtNR.Location = New System.Drawing.Point(87, 113)
        Me.txtNR.Multiline = True
        Me.txtNR.Name = "txtNR"
        Me.txtNR.Size = New System.Drawing.Size(835, 61)
        Me.txtNR.TabIndex = 57
        Me.txtNR.Tag = "NR"
        '
        'txtLEFTDAY
        '
        Me.txtLEFTDAY.BackColor = System.Drawing.Color.White
        Me.txtLEFTDAY.Location = New System.Drawing.Point(510, 212)
        Me.txtLEFTDAY.Name = "txtLEFTDAY"
        Me.txtLEFTDAY.Size = New System.Drawing.Size(79, 23)
        Me.txtLEFTDAY.TabIndex = 54
        Me.txtLEFTDAY.Tag = "LEFTDAY"
        Me.txtLEFTDAY.Text = "0"
        Me.txtLEFTDAY.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(468, 216)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(42, 14)
        Me.Label11.TabIndex = 53
        Me.Label11.Text = "其他:"
        '
        'txtNJTS
        '
        Me.txtNJTS.BackColor = System.Drawing.Color.White
        Me.txtNJTS.Location = New System.Drawing.Point(417, 185)
        Me.txtNJTS.Name = "txtNJTS"
        Me.txtNJTS.Size = New System.Drawing.Size(46, 23)
        Me.txtNJTS.TabIndex = 51
        Me.txtNJTS.Tag = "DG"
        Me.txtNJTS.Text = "0"
        '
        'txtQT
        '
        Me.txtQT.BackColor = System.Drawing.Color.White
        Me.txtQT.Location = New System.Drawing.Point(268, 255)
        Me.txtQT.Name = "txtQT"
        Me.txtQT.ReadOnly = True
        Me.txtQT.Size = New System.Drawing.Size(321, 23)
        Me.txtQT.TabIndex = 49
        Me.txtQT.Tag = "QT"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(225, 261)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(42, 14)
        Me.Label34.TabIndex = 48
        Me.Label34.Text = "大写:"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(278, 42)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(70, 14)
        Me.Label32.TabIndex = 44
        Me.Label32.Text = "申请部门*"
        '
        'txtMemo
        '
        Me.txtMemo.Location = New System.Drawing.Point(87, 296)
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.Size = New System.Drawing.Size(834, 23)
        Me.txtMemo.TabIndex = 35
        Me.txtMemo.Tag = "MEMO"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(19, 301)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(70, 14)
        Me.Label28.TabIndex = 34
        Me.Label28.Text = "备注说明:"
        '
        'txtCFNAM
        '
        Me.txtCFNAM.BackColor = System.Drawing.SystemColors.Control
        Me.txtCFNAM.Location = New System.Drawing.Point(711, 255)
        Me.txtCFNAM.Name = "txtCFNAM"
        Me.txtCFNAM.ReadOnly = True
        Me.txtCFNAM.Size = New System.Drawing.Size(72, 23)
        Me.txtCFNAM.TabIndex = 32
        Me.txtCFNAM.Tag = "CFNAM"
        '
        'txtCFGH
        '
        Me.txtCFGH.BackColor = System.Drawing.SystemColors.Control
        Me.txtCFGH.Location = New System.Drawing.Point(861, 257)
        Me.txtCFGH.Name = "txtCFGH"
        Me.txtCFGH.Size = New System.Drawing.Size(57, 23)
        Me.txtCFGH.TabIndex = 31
        Me.txtCFGH.Tag = "CFGH"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(629, 260)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(84, 14)
        Me.Label20.TabIndex = 30
        Me.Label20.Text = "报销经办人:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(202, 192)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(21, 14)
        Me.Label18.TabIndex = 29
        Me.Label18.Text = "至"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(18, 257)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(70, 14)
        Me.Label13.TabIndex = 22
        Me.Label13.Text = "借款金额:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(16, 191)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(70, 14)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "出差日期:"
        '
        'chkWarn
        '
        Me.chkWarn.AutoSize = True
        Me.chkWarn.Location = New System.Drawing.Point(728, 191)
        Me.chkWarn.Name = "chkWarn"
        Me.chkWarn.Size = New System.Drawing.Size(54, 18)
        Me.chkWarn.TabIndex = 17
        Me.chkWarn.Tag = "KC"
        Me.chkWarn.Text = "火车"
        Me.chkWarn.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(15, 135)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(70, 14)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "出差事由:"
        '
        'txtNAM
        '
        Me.txtNAM.BackColor = System.Drawing.SystemColors.Control
        Me.txtNAM.Location = New System.Drawing.Point(172, 38)
        Me.txtNAM.Name = "txtNAM"
        Me.txtNAM.ReadOnly = True
        Me.txtNAM.Size = New System.Drawing.Size(92, 23)
        Me.txtNAM.TabIndex = 7
        Me.txtNAM.Tag = "NAM"
        '
        'txtGH
        '
        Me.txtGH.BackColor = System.Drawing.SystemColors.Control
        Me.txtGH.Location = New System.Drawing.Point(87, 38)
        Me.txtGH.Name = "txtGH"
        Me.txtGH.ReadOnly = True
        Me.txtGH.Size = New System.Drawing.Size(84, 23)
        Me.txtGH.TabIndex = 6
        Me.txtGH.Tag = "GH"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 14)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "申 请 人*"
        '
        'txtBH
        '
        Me.txtBH.Font = New System.Drawing.Font("宋体", 10.0!)
        Me.txtBH.Location = New System.Drawing.Point(87, 12)
        Me.txtBH.Name = "txtBH"
        Me.txtBH.Size = New System.Drawing.Size(177, 23)
        Me.txtBH.TabIndex = 4
        Me.txtBH.Tag = "DJNO"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(727, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 14)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "申请日期:"
        '
        'pnlChk
        '
        Me.pnlChk.Controls.Add(Me.txtLDNAM)
        Me.pnlChk.Controls.Add(Me.picLD)
        Me.pnlChk.Controls.Add(Me.Label48)
        Me.pnlChk.Controls.Add(Me.txtLDGH)
        Me.pnlChk.Controls.Add(Me.txtLDDAT)
        Me.pnlChk.Controls.Add(Me.Label49)
        Me.pnlChk.Controls.Add(Me.Label50)
        Me.pnlChk.Controls.Add(Me.txtLDZT)
        Me.pnlChk.Controls.Add(Me.txtQRNAM)
        Me.pnlChk.Controls.Add(Me.picQR)
        Me.pnlChk.Controls.Add(Me.picSH)
        Me.pnlChk.Controls.Add(Me.Label24)
        Me.pnlChk.Controls.Add(Me.txtQRGH)
        Me.pnlChk.Controls.Add(Me.txtQRDAT)
        Me.pnlChk.Controls.Add(Me.Label25)
        Me.pnlChk.Controls.Add(Me.Label27)
        Me.pnlChk.Controls.Add(Me.Label14)
        Me.pnlChk.Controls.Add(Me.txtSHGH)
        Me.pnlChk.Controls.Add(Me.txtSHDAT)
        Me.pnlChk.Controls.Add(Me.txtSHNAM)
        Me.pnlChk.Controls.Add(Me.Label22)
        Me.pnlChk.Controls.Add(Me.Label23)
        Me.pnlChk.Controls.Add(Me.Label26)
        Me.pnlChk.Controls.Add(Me.TextBox38)
        Me.pnlChk.Controls.Add(Me.TextBox36)
        Me.pnlChk.Controls.Add(Me.TextBox37)
        Me.pnlChk.Controls.Add(Me.Label37)
        Me.pnlChk.Controls.Add(Me.txtSHZT)
        Me.pnlChk.Controls.Add(Me.txtQRZT)
        Me.pnlChk.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlChk.Location = New System.Drawing.Point(0, 177)
        Me.pnlChk.Name = "pnlChk"
        Me.pnlChk.Size = New System.Drawing.Size(460, 78)
        Me.pnlChk.TabIndex = 0
        '
        'txtLDNAM
        '
        Me.txtLDNAM.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtLDNAM.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtLDNAM.ForeColor = System.Drawing.Color.Blue
        Me.txtLDNAM.Location = New System.Drawing.Point(865, 7)
        Me.txtLDNAM.Name = "txtLDNAM"
        Me.txtLDNAM.ReadOnly = True
        Me.txtLDNAM.Size = New System.Drawing.Size(78, 16)
        Me.txtLDNAM.TabIndex = 214
        Me.txtLDNAM.TabStop = False
        Me.txtLDNAM.Tag = "LDNAM"
        Me.txtLDNAM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'picLD
        '
        Me.picLD.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.picLD.Location = New System.Drawing.Point(800, 47)
        Me.picLD.Name = "picLD"
        Me.picLD.Size = New System.Drawing.Size(145, 25)
        Me.picLD.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLD.TabIndex = 212
        Me.picLD.TabStop = False
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.ForeColor = System.Drawing.Color.Blue
        Me.Label48.Location = New System.Drawing.Point(728, 8)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(70, 14)
        Me.Label48.TabIndex = 211
        Me.Label48.Text = "借款出纳:"
        '
        'txtLDGH
        '
        Me.txtLDGH.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtLDGH.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtLDGH.ForeColor = System.Drawing.Color.Blue
        Me.txtLDGH.Location = New System.Drawing.Point(801, 7)
        Me.txtLDGH.Name = "txtLDGH"
        Me.txtLDGH.ReadOnly = True
        Me.txtLDGH.Size = New System.Drawing.Size(61, 16)
        Me.txtLDGH.TabIndex = 210
        Me.txtLDGH.TabStop = False
        Me.txtLDGH.Tag = "LDGH"
        Me.txtLDGH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLDDAT
        '
        Me.txtLDDAT.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtLDDAT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtLDDAT.ForeColor = System.Drawing.Color.Blue
        Me.txtLDDAT.Location = New System.Drawing.Point(801, 27)
        Me.txtLDDAT.Name = "txtLDDAT"
        Me.txtLDDAT.ReadOnly = True
        Me.txtLDDAT.Size = New System.Drawing.Size(143, 16)
        Me.txtLDDAT.TabIndex = 209
        Me.txtLDDAT.TabStop = False
        Me.txtLDDAT.Tag = "LDDAT"
        Me.txtLDDAT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.ForeColor = System.Drawing.Color.Blue
        Me.Label49.Location = New System.Drawing.Point(728, 29)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(70, 14)
        Me.Label49.TabIndex = 208
        Me.Label49.Text = "借款日期:"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.ForeColor = System.Drawing.Color.Blue
        Me.Label50.Location = New System.Drawing.Point(728, 50)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(70, 14)
        Me.Label50.TabIndex = 207
        Me.Label50.Text = "借款状态:"
        '
        'txtLDZT
        '
        Me.txtLDZT.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtLDZT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtLDZT.ForeColor = System.Drawing.Color.Blue
        Me.txtLDZT.Location = New System.Drawing.Point(801, 51)
        Me.txtLDZT.Name = "txtLDZT"
        Me.txtLDZT.ReadOnly = True
        Me.txtLDZT.Size = New System.Drawing.Size(142, 16)
        Me.txtLDZT.TabIndex = 213
        Me.txtLDZT.TabStop = False
        Me.txtLDZT.Tag = "LDZT"
        Me.txtLDZT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtQRNAM
        '
        Me.txtQRNAM.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtQRNAM.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtQRNAM.ForeColor = System.Drawing.Color.Blue
        Me.txtQRNAM.Location = New System.Drawing.Point(630, 8)
        Me.txtQRNAM.Name = "txtQRNAM"
        Me.txtQRNAM.ReadOnly = True
        Me.txtQRNAM.Size = New System.Drawing.Size(78, 16)
        Me.txtQRNAM.TabIndex = 206
        Me.txtQRNAM.TabStop = False
        Me.txtQRNAM.Tag = "QRNAM"
        Me.txtQRNAM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'picQR
        '
        Me.picQR.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.picQR.Location = New System.Drawing.Point(565, 48)
        Me.picQR.Name = "picQR"
        Me.picQR.Size = New System.Drawing.Size(145, 25)
        Me.picQR.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picQR.TabIndex = 203
        Me.picQR.TabStop = False
        '
        'picSH
        '
        Me.picSH.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.picSH.Location = New System.Drawing.Point(313, 48)
        Me.picSH.Name = "picSH"
        Me.picSH.Size = New System.Drawing.Size(156, 24)
        Me.picSH.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSH.TabIndex = 197
        Me.picSH.TabStop = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.Blue
        Me.Label24.Location = New System.Drawing.Point(493, 9)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(70, 14)
        Me.Label24.TabIndex = 202
        Me.Label24.Text = "领导审批:"
        '
        'txtQRGH
        '
        Me.txtQRGH.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtQRGH.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtQRGH.ForeColor = System.Drawing.Color.Blue
        Me.txtQRGH.Location = New System.Drawing.Point(566, 8)
        Me.txtQRGH.Name = "txtQRGH"
        Me.txtQRGH.ReadOnly = True
        Me.txtQRGH.Size = New System.Drawing.Size(61, 16)
        Me.txtQRGH.TabIndex = 201
        Me.txtQRGH.TabStop = False
        Me.txtQRGH.Tag = "QRGH"
        Me.txtQRGH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtQRDAT
        '
        Me.txtQRDAT.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtQRDAT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtQRDAT.ForeColor = System.Drawing.Color.Blue
        Me.txtQRDAT.Location = New System.Drawing.Point(566, 28)
        Me.txtQRDAT.Name = "txtQRDAT"
        Me.txtQRDAT.ReadOnly = True
        Me.txtQRDAT.Size = New System.Drawing.Size(143, 16)
        Me.txtQRDAT.TabIndex = 200
        Me.txtQRDAT.TabStop = False
        Me.txtQRDAT.Tag = "QRDAT"
        Me.txtQRDAT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.Blue
        Me.Label25.Location = New System.Drawing.Point(493, 30)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(70, 14)
        Me.Label25.TabIndex = 199
        Me.Label25.Text = "审批日期:"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.Color.Blue
        Me.Label27.Location = New System.Drawing.Point(493, 51)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(70, 14)
        Me.Label27.TabIndex = 198
        Me.Label27.Text = "审批状态:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(242, 9)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(70, 14)
        Me.Label14.TabIndex = 196
        Me.Label14.Text = "部门审核:"
        '
        'txtSHGH
        '
        Me.txtSHGH.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtSHGH.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSHGH.ForeColor = System.Drawing.Color.Blue
        Me.txtSHGH.Location = New System.Drawing.Point(314, 9)
        Me.txtSHGH.Name = "txtSHGH"
        Me.txtSHGH.ReadOnly = True
        Me.txtSHGH.Size = New System.Drawing.Size(65, 16)
        Me.txtSHGH.TabIndex = 195
        Me.txtSHGH.TabStop = False
        Me.txtSHGH.Tag = "SHGH"
        Me.txtSHGH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSHDAT
        '
        Me.txtSHDAT.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtSHDAT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSHDAT.ForeColor = System.Drawing.Color.Blue
        Me.txtSHDAT.Location = New System.Drawing.Point(314, 29)
        Me.txtSHDAT.Name = "txtSHDAT"
        Me.txtSHDAT.ReadOnly = True
        Me.txtSHDAT.Size = New System.Drawing.Size(152, 16)
        Me.txtSHDAT.TabIndex = 194
        Me.txtSHDAT.TabStop = False
        Me.txtSHDAT.Tag = "SHDAT"
        Me.txtSHDAT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSHNAM
        '
        Me.txtSHNAM.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtSHNAM.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSHNAM.ForeColor = System.Drawing.Color.Blue
        Me.txtSHNAM.Location = New System.Drawing.Point(385, 9)
        Me.txtSHNAM.Name = "txtSHNAM"
        Me.txtSHNAM.ReadOnly = True
        Me.txtSHNAM.Size = New System.Drawing.Size(81, 16)
        Me.txtSHNAM.TabIndex = 193
        Me.txtSHNAM.TabStop = False
        Me.txtSHNAM.Tag = "SHNAM"
        Me.txtSHNAM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.Blue
        Me.Label22.Location = New System.Drawing.Point(242, 30)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(70, 14)
        Me.Label22.TabIndex = 192
        Me.Label22.Text = "审核日期:"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.Blue
        Me.Label23.Location = New System.Drawing.Point(242, 51)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(70, 14)
        Me.Label23.TabIndex = 191
        Me.Label23.Text = "审核状态:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.Blue
        Me.Label26.Location = New System.Drawing.Point(15, 8)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(70, 14)
        Me.Label26.TabIndex = 190
        Me.Label26.Text = "创建用户:"
        '
        'TextBox38
        '
        Me.TextBox38.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TextBox38.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox38.ForeColor = System.Drawing.Color.Blue
        Me.TextBox38.Location = New System.Drawing.Point(84, 9)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.ReadOnly = True
        Me.TextBox38.Size = New System.Drawing.Size(60, 16)
        Me.TextBox38.TabIndex = 189
        Me.TextBox38.TabStop = False
        Me.TextBox38.Tag = "CRTGH"
        Me.TextBox38.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox36
        '
        Me.TextBox36.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TextBox36.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox36.ForeColor = System.Drawing.Color.Blue
        Me.TextBox36.Location = New System.Drawing.Point(84, 29)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.ReadOnly = True
        Me.TextBox36.Size = New System.Drawing.Size(137, 16)
        Me.TextBox36.TabIndex = 188
        Me.TextBox36.TabStop = False
        Me.TextBox36.Tag = "CRTDAT"
        Me.TextBox36.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox37
        '
        Me.TextBox37.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TextBox37.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox37.ForeColor = System.Drawing.Color.Blue
        Me.TextBox37.Location = New System.Drawing.Point(150, 9)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.ReadOnly = True
        Me.TextBox37.Size = New System.Drawing.Size(72, 16)
        Me.TextBox37.TabIndex = 187
        Me.TextBox37.TabStop = False
        Me.TextBox37.Tag = "CRTNAM"
        Me.TextBox37.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.ForeColor = System.Drawing.Color.Blue
        Me.Label37.Location = New System.Drawing.Point(15, 27)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(70, 14)
        Me.Label37.TabIndex = 186
        Me.Label37.Text = "创建日期:"
        '
        'txtSHZT
        '
        Me.txtSHZT.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtSHZT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSHZT.ForeColor = System.Drawing.Color.Blue
        Me.txtSHZT.Location = New System.Drawing.Point(317, 52)
        Me.txtSHZT.Name = "txtSHZT"
        Me.txtSHZT.ReadOnly = True
        Me.txtSHZT.Size = New System.Drawing.Size(152, 16)
        Me.txtSHZT.TabIndex = 204
        Me.txtSHZT.TabStop = False
        Me.txtSHZT.Tag = "SHZT"
        Me.txtSHZT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtQRZT
        '
        Me.txtQRZT.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtQRZT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtQRZT.ForeColor = System.Drawing.Color.Blue
        Me.txtQRZT.Location = New System.Drawing.Point(566, 52)
        Me.txtQRZT.Name = "txtQRZT"
        Me.txtQRZT.ReadOnly = True
        Me.txtQRZT.Size = New System.Drawing.Size(142, 16)
        Me.txtQRZT.TabIndex = 205
        Me.txtQRZT.TabStop = False
        Me.txtQRZT.Tag = "QRZT"
        Me.txtQRZT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtBMH
        '
        Me.txtBMH.BackColor = System.Drawing.SystemColors.Control
        Me.txtBMH.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBMH.Location = New System.Drawing.Point(470, 42)
        Me.txtBMH.Name = "txtBMH"
        Me.txtBMH.ReadOnly = True
        Me.txtBMH.Size = New System.Drawing.Size(7, 16)
        Me.txtBMH.TabIndex = 47
        Me.txtBMH.Tag = "BMH"
        Me.txtBMH.Text = "0"
        Me.txtBMH.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(13, 73)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 14)
        Me.Label5.TabIndex = 181
        Me.Label5.Text = "出差地点及"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(18, 93)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 14)
        Me.Label6.TabIndex = 182
        Me.Label6.Text = "路线安排"
        '
        'DsMain
        '
        Me.DsMain.DataSetName = "dsMain"
        Me.DsMain.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'adtMain
        '
        Me.adtMain.DeleteCommand = Me.delCommand
        Me.adtMain.FillLoadOption = System.Data.LoadOption.OverwriteChanges
        Me.adtMain.InsertCommand = Me.insCommand
        Me.adtMain.SelectCommand = Me.selCommand
        Me.adtMain.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "TBSYSTYP", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("BH", "BH"), New System.Data.Common.DataColumnMapping("KIND", "KIND"), New System.Data.Common.DataColumnMapping("VAL", "VAL"), New System.Data.Common.DataColumnMapping("MEMO", "MEMO")})})
        Me.adtMain.UpdateCommand = Me.updCommand
        '
        'delCommand
        '
        Me.delCommand.CommandText = "DELETE FROM TBRSQJD" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE (SYSBH = ?)"
        Me.delCommand.CommandTimeout = 0
        Me.delCommand.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("SYSBH", System.Data.OleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SYSBH", System.Data.DataRowVersion.Original, Nothing)})
        '
        'insCommand
        '
        Me.insCommand.CommandText = resources.GetString("insCommand.CommandText")
        Me.insCommand.CommandTimeout = 0
        Me.insCommand.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("DAT", System.Data.OleDb.OleDbType.VarChar, 20, "DAT"), New System.Data.OleDb.OleDbParameter("DJNO", System.Data.OleDb.OleDbType.VarChar, 20, "DJNO"), New System.Data.OleDb.OleDbParameter("GH", System.Data.OleDb.OleDbType.VarChar, 20, "GH"), New System.Data.OleDb.OleDbParameter("NAM", System.Data.OleDb.OleDbType.LongVarWChar, 20, "NAM"), New System.Data.OleDb.OleDbParameter("ZW", System.Data.OleDb.OleDbType.LongVarWChar, 80, "ZW"), New System.Data.OleDb.OleDbParameter("NR", System.Data.OleDb.OleDbType.LongVarWChar, 300, "NR"), New System.Data.OleDb.OleDbParameter("JG", System.Data.OleDb.OleDbType.VarChar, 20, "JG"), New System.Data.OleDb.OleDbParameter("GG", System.Data.OleDb.OleDbType.VarChar, 20, "GG"), New System.Data.OleDb.OleDbParameter("FK", System.Data.OleDb.OleDbType.[Currency], 8, "FK"), New System.Data.OleDb.OleDbParameter("JE", System.Data.OleDb.OleDbType.[Currency], 8, "JE"), New System.Data.OleDb.OleDbParameter("KC", System.Data.OleDb.OleDbType.[Boolean], 1, "KC"), New System.Data.OleDb.OleDbParameter("CFGH", System.Data.OleDb.OleDbType.[Currency], 8, "CFGH"), New System.Data.OleDb.OleDbParameter("CFNAM", System.Data.OleDb.OleDbType.LongVarWChar, 30, "CFNAM"), New System.Data.OleDb.OleDbParameter("CRTGH", System.Data.OleDb.OleDbType.VarChar, 20, "CRTGH"), New System.Data.OleDb.OleDbParameter("CRTNAM", System.Data.OleDb.OleDbType.LongVarWChar, 30, "CRTNAM"), New System.Data.OleDb.OleDbParameter("CRTDAT", System.Data.OleDb.OleDbType.VarChar, 20, "CRTDAT"), New System.Data.OleDb.OleDbParameter("SHGH", System.Data.OleDb.OleDbType.VarChar, 20, "SHGH"), New System.Data.OleDb.OleDbParameter("SHNAM", System.Data.OleDb.OleDbType.LongVarWChar, 50, "SHNAM"), New System.Data.OleDb.OleDbParameter("SHDAT", System.Data.OleDb.OleDbType.VarChar, 20, "SHDAT"), New System.Data.OleDb.OleDbParameter("QRGH", System.Data.OleDb.OleDbType.VarChar, 20, "QRGH"), New System.Data.OleDb.OleDbParameter("QRNAM", System.Data.OleDb.OleDbType.LongVarWChar, 20, "QRNAM"), New System.Data.OleDb.OleDbParameter("QRDAT", System.Data.OleDb.OleDbType.VarChar, 20, "QRDAT"), New System.Data.OleDb.OleDbParameter("MEMO", System.Data.OleDb.OleDbType.LongVarWChar, 100, "MEMO"), New System.Data.OleDb.OleDbParameter("DG", System.Data.OleDb.OleDbType.[Currency], 8, "DG"), New System.Data.OleDb.OleDbParameter("SYSBH", System.Data.OleDb.OleDbType.BigInt, 8, "SYSBH"), New System.Data.OleDb.OleDbParameter("ISJ", System.Data.OleDb.OleDbType.[Currency], 8, "ISJ"), New System.Data.OleDb.OleDbParameter("FKLB", System.Data.OleDb.OleDbType.LongVarWChar, 300, "FKLB"), New System.Data.OleDb.OleDbParameter("BM", System.Data.OleDb.OleDbType.LongVarWChar, 30, "BM"), New System.Data.OleDb.OleDbParameter("BMH", System.Data.OleDb.OleDbType.BigInt, 8, "BMH"), New System.Data.OleDb.OleDbParameter("LDGH", System.Data.OleDb.OleDbType.VarChar, 20, "LDGH"), New System.Data.OleDb.OleDbParameter("LDNAM", System.Data.OleDb.OleDbType.LongVarWChar, 30, "LDNAM"), New System.Data.OleDb.OleDbParameter("LDDAT", System.Data.OleDb.OleDbType.VarChar, 20, "LDDAT"), New System.Data.OleDb.OleDbParameter("LEFTDAY", System.Data.OleDb.OleDbType.[Currency], 8, "LEFTDAY"), New System.Data.OleDb.OleDbParameter("QT", System.Data.OleDb.OleDbType.LongVarWChar, 80, "QT"), New System.Data.OleDb.OleDbParameter("KC1", System.Data.OleDb.OleDbType.[Boolean], 1, "KC1"), New System.Data.OleDb.OleDbParameter("KC2", System.Data.OleDb.OleDbType.[Boolean], 1, "KC2")})
        '
        'selCommand
        '
        Me.selCommand.CommandText = resources.GetString("selCommand.CommandText")
        Me.selCommand.CommandTimeout = 0
        '
        'updCommand
        '
        Me.updCommand.CommandText = resources.GetString("updCommand.CommandText")
        Me.updCommand.CommandTimeout = 0
        Me.updCommand.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("DAT", System.Data.OleDb.OleDbType.VarChar, 20, "DAT"), New System.Data.OleDb.OleDbParameter("DJNO", System.Data.OleDb.OleDbType.VarChar, 20, "DJNO"), New System.Data.OleDb.OleDbParameter("GH", System.Data.OleDb.OleDbType.VarChar, 20, "GH"), New System.Data.OleDb.OleDbParameter("NAM", System.Data.OleDb.OleDbType.LongVarWChar, 20, "NAM"), New System.Data.OleDb.OleDbParameter("ZW", System.Data.OleDb.OleDbType.LongVarWChar, 80, "ZW"), New System.Data.OleDb.OleDbParameter("NR", System.Data.OleDb.OleDbType.LongVarWChar, 300, "NR"), New System.Data.OleDb.OleDbParameter("JG", System.Data.OleDb.OleDbType.VarChar, 20, "JG"), New System.Data.OleDb.OleDbParameter("GG", System.Data.OleDb.OleDbType.VarChar, 20, "GG"), New System.Data.OleDb.OleDbParameter("FK", System.Data.OleDb.OleDbType.[Currency], 8, "FK"), New System.Data.OleDb.OleDbParameter("JE", System.Data.OleDb.OleDbType.[Currency], 8, "JE"), New System.Data.OleDb.OleDbParameter("KC", System.Data.OleDb.OleDbType.[Boolean], 1, "KC"), New System.Data.OleDb.OleDbParameter("CFGH", System.Data.OleDb.OleDbType.[Currency], 8, "CFGH"), New System.Data.OleDb.OleDbParameter("CFNAM", System.Data.OleDb.OleDbType.LongVarWChar, 30, "CFNAM"), New System.Data.OleDb.OleDbParameter("CRTGH", System.Data.OleDb.OleDbType.VarChar, 20, "CRTGH"), New System.Data.OleDb.OleDbParameter("CRTNAM", System.Data.OleDb.OleDbType.LongVarWChar, 30, "CRTNAM"), New System.Data.OleDb.OleDbParameter("CRTDAT", System.Data.OleDb.OleDbType.VarChar, 20, "CRTDAT"), New System.Data.OleDb.OleDbParameter("SHGH", System.Data.OleDb.OleDbType.VarChar, 20, "SHGH"), New System.Data.OleDb.OleDbParameter("SHNAM", System.Data.OleDb.OleDbType.LongVarWChar, 50, "SHNAM"), New System.Data.OleDb.OleDbParameter("SHDAT", System.Data.OleDb.OleDbType.VarChar, 20, "SHDAT"), New System.Data.OleDb.OleDbParameter("QRGH", System.Data.OleDb.OleDbType.VarChar, 20, "QRGH"), New System.Data.OleDb.OleDbParameter("QRNAM", System.Data.OleDb.OleDbType.LongVarWChar, 20, "QRNAM"), New System.Data.OleDb.OleDbParameter("QRDAT", System.Data.OleDb.OleDbType.VarChar, 20, "QRDAT"), New System.Data.OleDb.OleDbParameter("MEMO", System.Data.OleDb.OleDbType.LongVarWChar, 100, "MEMO"), New System.Data.OleDb.OleDbParameter("DG", System.Data.OleDb.OleDbType.[Currency], 8, "DG"), New System.Data.OleDb.OleDbParameter("SYSBH", System.Data.OleDb.OleDbType.BigInt, 8, "SYSBH"), New System.Data.OleDb.OleDbParameter("ISJ", System.Data.OleDb.OleDbType.[Currency], 8, "ISJ"), New System.Data.OleDb.OleDbParameter("FKLB", System.Data.OleDb.OleDbType.LongVarWChar, 300, "FKLB"), New System.Data.OleDb.OleDbParameter("BM", System.Data.OleDb.OleDbType.LongVarWChar, 30, "BM"), New System.Data.OleDb.OleDbParameter("BMH", System.Data.OleDb.OleDbType.BigInt, 8, "BMH"), New System.Data.OleDb.OleDbParameter("LDGH", System.Data.OleDb.OleDbType.VarChar, 20, "LDGH"), New System.Data.OleDb.OleDbParameter("LDNAM", System.Data.OleDb.OleDbType.LongVarWChar, 30, "LDNAM"), New System.Data.OleDb.OleDbParameter("LDDAT", System.Data.OleDb.OleDbType.VarChar, 20, "LDDAT"), New System.Data.OleDb.OleDbParameter("LEFTDAY", System.Data.OleDb.OleDbType.[Currency], 8, "LEFTDAY"), New System.Data.OleDb.OleDbParameter("QT", System.Data.OleDb.OleDbType.LongVarWChar, 80, "QT"), New System.Data.OleDb.OleDbParameter("KC1", System.Data.OleDb.OleDbType.[Boolean], 1, "KC1"), New System.Data.OleDb.OleDbParameter("KC2", System.Data.OleDb.OleDbType.[Boolean], 1, "KC2"), New System.Data.OleDb.OleDbParameter("Original_SYSBH", System.Data.OleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SYSBH", System.Data.DataRowVersion.Original, Nothing)})
        '
        'BusinessTripForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(474, 345)
        Me.Name = "BusinessTripForm"
        Me.tcMain.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.tabPage1.ResumeLayout(False)
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlBottom.PerformLayout()
        Me.pnlEdit.ResumeLayout(False)
        Me.pnlEdit.PerformLayout()
        Me.pnlChk.ResumeLayout(False)
        Me.pnlChk.PerformLayout()
        CType(Me.picLD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picQR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlEdit As System.Windows.Forms.Panel
    Friend WithEvents pnlChk As System.Windows.Forms.Panel
    Friend WithEvents txtQRNAM As System.Windows.Forms.TextBox
    Friend WithEvents picQR As System.Windows.Forms.PictureBox
    Friend WithEvents picSH As System.Windows.Forms.PictureBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtQRGH As System.Windows.Forms.TextBox
    Friend WithEvents txtQRDAT As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtSHGH As System.Windows.Forms.TextBox
    Friend WithEvents txtSHDAT As System.Windows.Forms.TextBox
    Friend WithEvents txtSHNAM As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtSHZT As System.Windows.Forms.TextBox
    Friend WithEvents txtQRZT As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtMemo As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtCFNAM As System.Windows.Forms.TextBox
    Friend WithEvents txtCFGH As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtDay As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chkWarn As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtNAM As System.Windows.Forms.TextBox
    Friend WithEvents txtGH As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtBH As System.Windows.Forms.TextBox
    Friend WithEvents DsMain As RALBETRA.dsLibrary
    Friend WithEvents adtMain As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents delCommand As System.Data.OleDb.OleDbCommand
    Friend WithEvents insCommand As System.Data.OleDb.OleDbCommand
    Friend WithEvents selCommand As System.Data.OleDb.OleDbCommand
    Friend WithEvents updCommand As System.Data.OleDb.OleDbCommand
    Friend WithEvents txtHour As System.Windows.Forms.TextBox
    Friend WithEvents txtNR As System.Windows.Forms.TextBox
    Friend WithEvents txtLEFTDAY As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtNJTS As System.Windows.Forms.TextBox
    Friend WithEvents txtQT As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtBMH As System.Windows.Forms.TextBox
    Friend WithEvents txtBM As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtLDNAM As System.Windows.Forms.TextBox
    Friend WithEvents picLD As System.Windows.Forms.PictureBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents txtLDGH As System.Windows.Forms.TextBox
    Friend WithEvents txtLDDAT As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents txtLDZT As System.Windows.Forms.TextBox
    Friend WithEvents txtISJ As System.Windows.Forms.TextBox
    Friend WithEvents DateButton As System.Windows.Forms.Button
    Friend WithEvents txtDat As System.Windows.Forms.TextBox
    Friend WithEvents chkWarn2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkWarn1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents txtJSRQ As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents txtKSRQ As System.Windows.Forms.TextBox
    Friend WithEvents cmbFKLB As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtZW As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label

End Class

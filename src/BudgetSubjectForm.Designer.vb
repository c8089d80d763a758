Partial Class BudgetSubjectForm
    Inherits RALBETRA.ufrmTabOne

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BudgetSubjectForm))
        Me.adtMain = New System.Data.OleDb.OleDbDataAdapter
        Me.delCommand = New System.Data.OleDb.OleDbCommand
        Me.insCommand = New System.Data.OleDb.OleDbCommand
        Me.selCommand = New System.Data.OleDb.OleDbCommand
        Me.updCommand = New System.Data.OleDb.OleDbCommand
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.DsMain = New RALBETRA.dsLibrary
        Me.DetailTabs = New System.Windows.Forms.TabControl
        Me.tabData = New System.Windows.Forms.TabPage
        Me.btnXsj = New System.Windows.Forms.Button
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtEXP2 = New System.Windows.Forms.TextBox
        Me.txtEXP1 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtEXP3 = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.btnDelrow = New System.Windows.Forms.Button
        Me.cmbTYPNAM = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.btnTwo = New System.Windows.Forms.Button
        Me.btnPerson = New System.Windows.Forms.Button
        Me.btnDept = New System.Windows.Forms.Button
        Me.dgvMain = New System.Windows.Forms.DataGridView
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtDAT05 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtDAT02 = New System.Windows.Forms.TextBox
        Me.txtDAT01 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmbTYPID = New System.Windows.Forms.ComboBox
        Me.TypeCodeCombo = New System.Windows.Forms.ComboBox
        Me.QualityMethodCheck = New System.Windows.Forms.CheckBox
        Me.txtMEMO = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtTYPID = New System.Windows.Forms.TextBox
        Me.txtTYPBH = New System.Windows.Forms.TextBox
        Me.XjllCheckBox = New System.Windows.Forms.CheckBox
        Me.chkISCKWL = New System.Windows.Forms.CheckBox
        Me.WlwlCheckBox = New System.Windows.Forms.CheckBox
        Me.GyswlCheckBox = New System.Windows.Forms.CheckBox
        Me.RywlCheckBox = New System.Windows.Forms.CheckBox
        Me.BmwlCheckBox = New System.Windows.Forms.CheckBox
        Me.KhwlCheckBox = New System.Windows.Forms.CheckBox
        Me.ControlMethodCombo = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.WlhsCheckBox = New System.Windows.Forms.CheckBox
        Me.DjxjCheckBox = New System.Windows.Forms.CheckBox
        Me.RjzCheckBox = New System.Windows.Forms.CheckBox
        Me.YhkmCheckBox = New System.Windows.Forms.CheckBox
        Me.XjkmCheckBox = New System.Windows.Forms.CheckBox
        Me.SjhsCheckBox = New System.Windows.Forms.CheckBox
        Me.AdditionalTextBox = New System.Windows.Forms.TextBox
        Me.BudgetPeriodCombo = New System.Windows.Forms.ComboBox
        Me.BudgetMethodCombo = New System.Windows.Forms.ComboBox
        Me.BudgetPeriodNameCombo = New System.Windows.Forms.ComboBox
        Me.BalanceDirectionCombo = New System.Windows.Forms.ComboBox
        Me.txtDWRATE = New System.Windows.Forms.TextBox
        Me.txtEASYCODE = New System.Windows.Forms.TextBox
        Me.SubjectNameBox = New System.Windows.Forms.TextBox
        Me.SubjectCodeText = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.ProgressCodeCombo = New System.Windows.Forms.ComboBox
        Me.tvData = New System.Windows.Forms.TreeView
        Me.Icons = New System.Windows.Forms.ImageList(Me.components)
        Me.chkView = New System.Windows.Forms.CheckBox
        Me.pnlCheck = New System.Windows.Forms.Panel
        Me.ReviewPicture = New System.Windows.Forms.PictureBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtSHGH = New System.Windows.Forms.TextBox
        Me.txtSHDAT = New System.Windows.Forms.TextBox
        Me.txtSHNAM = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.TextBox38 = New System.Windows.Forms.TextBox
        Me.TextBox36 = New System.Windows.Forms.TextBox
        Me.TextBox37 = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.ReviewStatusText = New System.Windows.Forms.TextBox
        Me.adpMain = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbCommand2 = New System.Data.OleDb.OleDbCommand
        Me.OleDbCommand3 = New System.Data.OleDb.OleDbCommand
        Me.OleDbCommand4 = New System.Data.OleDb.OleDbCommand
        Me.tcMain.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.tabPage1.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        CType(Me.DsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DetailTabs.SuspendLayout()
        Me.tabData.SuspendLayout()
        CType(Me.dgvMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCheck.SuspendLayout()
        CType(Me.ReviewPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tcMain
        '
        Me.tcMain.Size = New System.Drawing.Size(559, 362)
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.DetailTabs)
        Me.TabPage2.Controls.Add(Me.pnlCheck)
        Me.TabPage2.Size = New System.Drawing.Size(551, 330)
        Me.TabPage2.Controls.SetChildIndex(Me.pnlCheck, 0)
        Me.TabPage2.Controls.SetChildIndex(Me.DetailTabs, 0)
        Me.TabPage2.Controls.SetChildIndex(Me.lbSysbh, 0)
        '
        'tabPage1
        '
        Me.tabPage1.Controls.Add(Me.tvData)
        Me.tabPage1.Size = New System.Drawing.Size(551, 330)
        Me.tabPage1.Controls.SetChildIndex(Me.tvData, 0)
        Me.tabPage1.Controls.SetChildIndex(Me.pnlBottom, 0)
        '
        'lbSysbh
        '
        Me.lbSysbh.Location = New System.Drawing.Point(223, 58)
        '
        'dat2
        '
        Me.dat2.Location = New System.Drawing.Point(607, 1)
        '
        'dat1
        '
        Me.dat1.Location = New System.Drawing.Point(482, 1)
        '
        'chkDat
        '
        Me.chkDat.Location = New System.Drawing.Point(430, 5)
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(482, 26)
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.chkView)
        Me.pnlBottom.Location = New System.Drawing.Point(217, 3)
        Me.pnlBottom.Size = New System.Drawing.Size(331, 54)
        Me.pnlBottom.Controls.SetChildIndex(Me.chkView, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.lbTo, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.lbKey, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.btnFind, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.btnAdvance, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.chkDat, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.dat1, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.dat2, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.TextBox1, 0)
        '
        'lbKey
        '
        Me.lbKey.Location = New System.Drawing.Point(428, 29)
        Me.lbKey.Text = "查詢字:"
        '
        'lbTo
        '
        Me.lbTo.Location = New System.Drawing.Point(585, 7)
        '
        'btnFind
        '
        Me.btnFind.Location = New System.Drawing.Point(709, 6)
        Me.btnFind.Size = New System.Drawing.Size(43, 43)
        '
        'btnAdvance
        '
        Me.btnAdvance.Location = New System.Drawing.Point(754, 6)
        Me.btnAdvance.Size = New System.Drawing.Size(43, 43)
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
        Me.delCommand.CommandText = "DELETE FROM TBYSSYSKM" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE     (SYSBH = ?)"
        Me.delCommand.CommandTimeout = 0
        Me.delCommand.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("SYSBH", System.Data.OleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SYSBH", System.Data.DataRowVersion.Original, Nothing)})
        '
        'insCommand
        '
        Me.insCommand.CommandText = resources.GetString("insCommand.CommandText")
        Me.insCommand.CommandTimeout = 0
        Me.insCommand.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("SYSBH", System.Data.OleDb.OleDbType.BigInt, 8, "SYSBH"), New System.Data.OleDb.OleDbParameter("TYPID", System.Data.OleDb.OleDbType.BigInt, 8, "TYPID"), New System.Data.OleDb.OleDbParameter("TYPBH", System.Data.OleDb.OleDbType.VarChar, 20, "TYPBH"), New System.Data.OleDb.OleDbParameter("TYPNAM", System.Data.OleDb.OleDbType.LongVarWChar, 30, "TYPNAM"), New System.Data.OleDb.OleDbParameter("KMBH", System.Data.OleDb.OleDbType.VarChar, 20, "KMBH"), New System.Data.OleDb.OleDbParameter("EASYCODE", System.Data.OleDb.OleDbType.VarChar, 20, "EASYCODE"), New System.Data.OleDb.OleDbParameter("KMMC", System.Data.OleDb.OleDbType.LongVarWChar, 50, "KMMC"), New System.Data.OleDb.OleDbParameter("YEFX", System.Data.OleDb.OleDbType.LongVarWChar, 2, "YEFX"), New System.Data.OleDb.OleDbParameter("JDBH", System.Data.OleDb.OleDbType.Integer, 4, "JDBH"), New System.Data.OleDb.OleDbParameter("HSWB", System.Data.OleDb.OleDbType.VarChar, 10, "HSWB"), New System.Data.OleDb.OleDbParameter("HSWBMC", System.Data.OleDb.OleDbType.LongVarWChar, 10, "HSWBMC"), New System.Data.OleDb.OleDbParameter("ISQMTH", System.Data.OleDb.OleDbType.Boolean, 1, "ISQMTH"), New System.Data.OleDb.OleDbParameter("ISWLHS", System.Data.OleDb.OleDbType.Boolean, 1, "ISWLHS"), New System.Data.OleDb.OleDbParameter("ISSJHS", System.Data.OleDb.OleDbType.Boolean, 1, "ISSJHS"), New System.Data.OleDb.OleDbParameter("ISXJKM", System.Data.OleDb.OleDbType.Boolean, 1, "ISXJKM"), New System.Data.OleDb.OleDbParameter("ISYHKM", System.Data.OleDb.OleDbType.Boolean, 1, "ISYHKM"), New System.Data.OleDb.OleDbParameter("ISRJZ", System.Data.OleDb.OleDbType.Boolean, 1, "ISRJZ"), New System.Data.OleDb.OleDbParameter("ISDJXJ", System.Data.OleDb.OleDbType.Boolean, 1, "ISDJXJ"), New System.Data.OleDb.OleDbParameter("DWZ", System.Data.OleDb.OleDbType.LongVarWChar, 10, "DWZ"), New System.Data.OleDb.OleDbParameter("DWZDW", System.Data.OleDb.OleDbType.LongVarWChar, 10, "DWZDW"), New System.Data.OleDb.OleDbParameter("DWRATE", System.Data.OleDb.OleDbType.Numeric, 6, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "DWRATE", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("ISKHWL", System.Data.OleDb.OleDbType.Boolean, 1, "ISKHWL"), New System.Data.OleDb.OleDbParameter("ISGYSWL", System.Data.OleDb.OleDbType.Boolean, 1, "ISGYSWL"), New System.Data.OleDb.OleDbParameter("ISBMWL", System.Data.OleDb.OleDbType.Boolean, 1, "ISBMWL"), New System.Data.OleDb.OleDbParameter("ISRYWL", System.Data.OleDb.OleDbType.Boolean, 1, "ISRYWL"), New System.Data.OleDb.OleDbParameter("ISWLWL", System.Data.OleDb.OleDbType.Boolean, 1, "ISWLWL"), New System.Data.OleDb.OleDbParameter("ISCKWL", System.Data.OleDb.OleDbType.Boolean, 1, "ISCKWL"), New System.Data.OleDb.OleDbParameter("ISXJLL", System.Data.OleDb.OleDbType.Boolean, 1, "ISXJLL"), New System.Data.OleDb.OleDbParameter("QTHSXM", System.Data.OleDb.OleDbType.LongVarWChar, 30, "QTHSXM"), New System.Data.OleDb.OleDbParameter("MEMO", System.Data.OleDb.OleDbType.LongVarWChar, 120, "MEMO"), New System.Data.OleDb.OleDbParameter("YER", System.Data.OleDb.OleDbType.VarChar, 6, "YER"), New System.Data.OleDb.OleDbParameter("DAT01", System.Data.OleDb.OleDbType.[Currency], 8, "DAT01"), New System.Data.OleDb.OleDbParameter("DAT02", System.Data.OleDb.OleDbType.[Currency], 8, "DAT02"), New System.Data.OleDb.OleDbParameter("DAT03", System.Data.OleDb.OleDbType.[Currency], 8, "DAT03"), New System.Data.OleDb.OleDbParameter("DAT04", System.Data.OleDb.OleDbType.[Currency], 8, "DAT04"), New System.Data.OleDb.OleDbParameter("DAT11", System.Data.OleDb.OleDbType.[Currency], 8, "DAT11"), New System.Data.OleDb.OleDbParameter("DAT12", System.Data.OleDb.OleDbType.[Currency], 8, "DAT12"), New System.Data.OleDb.OleDbParameter("DAT13", System.Data.OleDb.OleDbType.[Currency], 8, "DAT13"), New System.Data.OleDb.OleDbParameter("DAT14", System.Data.OleDb.OleDbType.[Currency], 8, "DAT14"), New System.Data.OleDb.OleDbParameter("DAT21", System.Data.OleDb.OleDbType.[Currency], 8, "DAT21"), New System.Data.OleDb.OleDbParameter("DAT22", System.Data.OleDb.OleDbType.[Currency], 8, "DAT22"), New System.Data.OleDb.OleDbParameter("DAT23", System.Data.OleDb.OleDbType.[Currency], 8, "DAT23"), New System.Data.OleDb.OleDbParameter("DAT24", System.Data.OleDb.OleDbType.[Currency], 8, "DAT24"), New System.Data.OleDb.OleDbParameter("DAT31", System.Data.OleDb.OleDbType.[Currency], 8, "DAT31"), New System.Data.OleDb.OleDbParameter("DAT32", System.Data.OleDb.OleDbType.[Currency], 8, "DAT32"), New System.Data.OleDb.OleDbParameter("DAT33", System.Data.OleDb.OleDbType.[Currency], 8, "DAT33"), New System.Data.OleDb.OleDbParameter("DAT34", System.Data.OleDb.OleDbType.[Currency], 8, "DAT34"), New System.Data.OleDb.OleDbParameter("TMP1", System.Data.OleDb.OleDbType.[Currency], 8, "TMP1"), New System.Data.OleDb.OleDbParameter("TMP2", System.Data.OleDb.OleDbType.[Currency], 8, "TMP2"), New System.Data.OleDb.OleDbParameter("TMP3", System.Data.OleDb.OleDbType.[Currency], 8, "TMP3"), New System.Data.OleDb.OleDbParameter("TMP4", System.Data.OleDb.OleDbType.[Currency], 8, "TMP4"), New System.Data.OleDb.OleDbParameter("TMP5", System.Data.OleDb.OleDbType.[Currency], 8, "TMP5"), New System.Data.OleDb.OleDbParameter("CRTGH", System.Data.OleDb.OleDbType.VarChar, 20, "CRTGH"), New System.Data.OleDb.OleDbParameter("CRTNAM", System.Data.OleDb.OleDbType.LongVarWChar, 30, "CRTNAM"), New System.Data.OleDb.OleDbParameter("CRTDAT", System.Data.OleDb.OleDbType.VarChar, 20, "CRTDAT"), New System.Data.OleDb.OleDbParameter("SHGH", System.Data.OleDb.OleDbType.VarChar, 20, "SHGH"), New System.Data.OleDb.OleDbParameter("SHNAM", System.Data.OleDb.OleDbType.LongVarWChar, 30, "SHNAM"), New System.Data.OleDb.OleDbParameter("SHDAT", System.Data.OleDb.OleDbType.VarChar, 20, "SHDAT"), New System.Data.OleDb.OleDbParameter("EXP1", System.Data.OleDb.OleDbType.VarChar, 20, "EXP1"), New System.Data.OleDb.OleDbParameter("EXP2", System.Data.OleDb.OleDbType.LongVarWChar, 50, "EXP2"), New System.Data.OleDb.OleDbParameter("EXP3", System.Data.OleDb.OleDbType.BigInt, 8, "EXP3"), New System.Data.OleDb.OleDbParameter("PX1", System.Data.OleDb.OleDbType.VarChar, 20, "PX1"), New System.Data.OleDb.OleDbParameter("PX2", System.Data.OleDb.OleDbType.VarChar, 20, "PX2"), New System.Data.OleDb.OleDbParameter("PX3", System.Data.OleDb.OleDbType.VarChar, 20, "PX3"), New System.Data.OleDb.OleDbParameter("PX4", System.Data.OleDb.OleDbType.VarChar, 20, "PX4"), New System.Data.OleDb.OleDbParameter("PX5", System.Data.OleDb.OleDbType.VarChar, 20, "PX5"), New System.Data.OleDb.OleDbParameter("DAT01N", System.Data.OleDb.OleDbType.[Currency], 8, "DAT01N"), New System.Data.OleDb.OleDbParameter("DAT02N", System.Data.OleDb.OleDbType.[Currency], 8, "DAT02N"), New System.Data.OleDb.OleDbParameter("DAT03N", System.Data.OleDb.OleDbType.[Currency], 8, "DAT03N"), New System.Data.OleDb.OleDbParameter("DAT04N", System.Data.OleDb.OleDbType.[Currency], 8, "DAT04N"), New System.Data.OleDb.OleDbParameter("DAT05N", System.Data.OleDb.OleDbType.[Currency], 8, "DAT05N"), New System.Data.OleDb.OleDbParameter("PXID1", System.Data.OleDb.OleDbType.BigInt, 8, "PXID1"), New System.Data.OleDb.OleDbParameter("PXID2", System.Data.OleDb.OleDbType.BigInt, 8, "PXID2"), New System.Data.OleDb.OleDbParameter("PXID3", System.Data.OleDb.OleDbType.BigInt, 8, "PXID3"), New System.Data.OleDb.OleDbParameter("PXID4", System.Data.OleDb.OleDbType.BigInt, 8, "PXID4"), New System.Data.OleDb.OleDbParameter("PXID5", System.Data.OleDb.OleDbType.BigInt, 8, "PXID5"), New System.Data.OleDb.OleDbParameter("TXT01N", System.Data.OleDb.OleDbType.VarChar, 10, "TXT01N"), New System.Data.OleDb.OleDbParameter("TXT02N", System.Data.OleDb.OleDbType.VarChar, 10, "TXT02N"), New System.Data.OleDb.OleDbParameter("TXT03N", System.Data.OleDb.OleDbType.VarChar, 10, "TXT03N"), New System.Data.OleDb.OleDbParameter("TXT04N", System.Data.OleDb.OleDbType.VarChar, 10, "TXT04N"), New System.Data.OleDb.OleDbParameter("TXT05N", System.Data.OleDb.OleDbType.VarChar, 10, "TXT05N"), New System.Data.OleDb.OleDbParameter("DAT05", System.Data.OleDb.OleDbType.[Currency], 8, "DAT05"), New System.Data.OleDb.OleDbParameter("DAT06", System.Data.OleDb.OleDbType.[Currency], 8, "DAT06"), New System.Data.OleDb.OleDbParameter("DAT15", System.Data.OleDb.OleDbType.[Currency], 8, "DAT15"), New System.Data.OleDb.OleDbParameter("DAT16", System.Data.OleDb.OleDbType.[Currency], 8, "DAT16"), New System.Data.OleDb.OleDbParameter("DAT25", System.Data.OleDb.OleDbType.[Currency], 8, "DAT25"), New System.Data.OleDb.OleDbParameter("DAT26", System.Data.OleDb.OleDbType.[Currency], 8, "DAT26"), New System.Data.OleDb.OleDbParameter("DAT35", System.Data.OleDb.OleDbType.[Currency], 8, "DAT35"), New System.Data.OleDb.OleDbParameter("DAT36", System.Data.OleDb.OleDbType.[Currency], 8, "DAT36"), New System.Data.OleDb.OleDbParameter("DAT06N", System.Data.OleDb.OleDbType.[Currency], 8, "DAT06N"), New System.Data.OleDb.OleDbParameter("DAT07N", System.Data.OleDb.OleDbType.[Currency], 8, "DAT07N")})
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
        Me.updCommand.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("SYSBH", System.Data.OleDb.OleDbType.BigInt, 8, "SYSBH"), New System.Data.OleDb.OleDbParameter("TYPID", System.Data.OleDb.OleDbType.BigInt, 8, "TYPID"), New System.Data.OleDb.OleDbParameter("TYPBH", System.Data.OleDb.OleDbType.VarChar, 20, "TYPBH"), New System.Data.OleDb.OleDbParameter("TYPNAM", System.Data.OleDb.OleDbType.LongVarWChar, 30, "TYPNAM"), New System.Data.OleDb.OleDbParameter("KMBH", System.Data.OleDb.OleDbType.VarChar, 20, "KMBH"), New System.Data.OleDb.OleDbParameter("EASYCODE", System.Data.OleDb.OleDbType.VarChar, 20, "EASYCODE"), New System.Data.OleDb.OleDbParameter("KMMC", System.Data.OleDb.OleDbType.LongVarWChar, 50, "KMMC"), New System.Data.OleDb.OleDbParameter("YEFX", System.Data.OleDb.OleDbType.LongVarWChar, 2, "YEFX"), New System.Data.OleDb.OleDbParameter("JDBH", System.Data.OleDb.OleDbType.Integer, 4, "JDBH"), New System.Data.OleDb.OleDbParameter("HSWB", System.Data.OleDb.OleDbType.VarChar, 10, "HSWB"), New System.Data.OleDb.OleDbParameter("HSWBMC", System.Data.OleDb.OleDbType.LongVarWChar, 10, "HSWBMC"), New System.Data.OleDb.OleDbParameter("ISQMTH", System.Data.OleDb.OleDbType.Boolean, 1, "ISQMTH"), New System.Data.OleDb.OleDbParameter("ISWLHS", System.Data.OleDb.OleDbType.Boolean, 1, "ISWLHS"), New System.Data.OleDb.OleDbParameter("ISSJHS", System.Data.OleDb.OleDbType.Boolean, 1, "ISSJHS"), New System.Data.OleDb.OleDbParameter("ISXJKM", System.Data.OleDb.OleDbType.Boolean, 1, "ISXJKM"), New System.Data.OleDb.OleDbParameter("ISYHKM", System.Data.OleDb.OleDbType.Boolean, 1, "ISYHKM"), New System.Data.OleDb.OleDbParameter("ISRJZ", System.Data.OleDb.OleDbType.Boolean, 1, "ISRJZ"), New System.Data.OleDb.OleDbParameter("ISDJXJ", System.Data.OleDb.OleDbType.Boolean, 1, "ISDJXJ"), New System.Data.OleDb.OleDbParameter("DWZ", System.Data.OleDb.OleDbType.LongVarWChar, 10, "DWZ"), New System.Data.OleDb.OleDbParameter("DWZDW", System.Data.OleDb.OleDbType.LongVarWChar, 10, "DWZDW"), New System.Data.OleDb.OleDbParameter("DWRATE", System.Data.OleDb.OleDbType.Numeric, 6, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "DWRATE", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("ISKHWL", System.Data.OleDb.OleDbType.Boolean, 1, "ISKHWL"), New System.Data.OleDb.OleDbParameter("ISGYSWL", System.Data.OleDb.OleDbType.Boolean, 1, "ISGYSWL"), New System.Data.OleDb.OleDbParameter("ISBMWL", System.Data.OleDb.OleDbType.Boolean, 1, "ISBMWL"), New System.Data.OleDb.OleDbParameter("ISRYWL", System.Data.OleDb.OleDbType.Boolean, 1, "ISRYWL"), New System.Data.OleDb.OleDbParameter("ISWLWL", System.Data.OleDb.OleDbType.Boolean, 1, "ISWLWL"), New System.Data.OleDb.OleDbParameter("ISCKWL", System.Data.OleDb.OleDbType.Boolean, 1, "ISCKWL"), New System.Data.OleDb.OleDbParameter("ISXJLL", System.Data.OleDb.OleDbType.Boolean, 1, "ISXJLL"), New System.Data.OleDb.OleDbParameter("QTHSXM", System.Data.OleDb.OleDbType.LongVarWChar, 30, "QTHSXM"), New System.Data.OleDb.OleDbParameter("MEMO", System.Data.OleDb.OleDbType.LongVarWChar, 120, "MEMO"), New System.Data.OleDb.OleDbParameter("YER", System.Data.OleDb.OleDbType.VarChar, 6, "YER"), New System.Data.OleDb.OleDbParameter("DAT01", System.Data.OleDb.OleDbType.[Currency], 8, "DAT01"), New System.Data.OleDb.OleDbParameter("DAT02", System.Data.OleDb.OleDbType.[Currency], 8, "DAT02"), New System.Data.OleDb.OleDbParameter("DAT03", System.Data.OleDb.OleDbType.[Currency], 8, "DAT03"), New System.Data.OleDb.OleDbParameter("DAT04", System.Data.OleDb.OleDbType.[Currency], 8, "DAT04"), New System.Data.OleDb.OleDbParameter("DAT11", System.Data.OleDb.OleDbType.[Currency], 8, "DAT11"), New System.Data.OleDb.OleDbParameter("DAT12", System.Data.OleDb.OleDbType.[Currency], 8, "DAT12"), New System.Data.OleDb.OleDbParameter("DAT13", System.Data.OleDb.OleDbType.[Currency], 8, "DAT13"), New System.Data.OleDb.OleDbParameter("DAT14", System.Data.OleDb.OleDbType.[Currency], 8, "DAT14"), New System.Data.OleDb.OleDbParameter("DAT21", System.Data.OleDb.OleDbType.[Currency], 8, "DAT21"), New System.Data.OleDb.OleDbParameter("DAT22", System.Data.OleDb.OleDbType.[Currency], 8, "DAT22"), New System.Data.OleDb.OleDbParameter("DAT23", System.Data.OleDb.OleDbType.[Currency], 8, "DAT23"), New System.Data.OleDb.OleDbParameter("DAT24", System.Data.OleDb.OleDbType.[Currency], 8, "DAT24"), New System.Data.OleDb.OleDbParameter("DAT31", System.Data.OleDb.OleDbType.[Currency], 8, "DAT31"), New System.Data.OleDb.OleDbParameter("DAT32", System.Data.OleDb.OleDbType.[Currency], 8, "DAT32"), New System.Data.OleDb.OleDbParameter("DAT33", System.Data.OleDb.OleDbType.[Currency], 8, "DAT33"), New System.Data.OleDb.OleDbParameter("DAT34", System.Data.OleDb.OleDbType.[Currency], 8, "DAT34"), New System.Data.OleDb.OleDbParameter("TMP2", System.Data.OleDb.OleDbType.[Currency], 8, "TMP2"), New System.Data.OleDb.OleDbParameter("TMP3", System.Data.OleDb.OleDbType.[Currency], 8, "TMP3"), New System.Data.OleDb.OleDbParameter("TMP4", System.Data.OleDb.OleDbType.[Currency], 8, "TMP4"), New System.Data.OleDb.OleDbParameter("TMP5", System.Data.OleDb.OleDbType.[Currency], 8, "TMP5"), New System.Data.OleDb.OleDbParameter("CRTGH", System.Data.OleDb.OleDbType.VarChar, 20, "CRTGH"), New System.Data.OleDb.OleDbParameter("CRTNAM", System.Data.OleDb.OleDbType.LongVarWChar, 30, "CRTNAM"), New System.Data.OleDb.OleDbParameter("CRTDAT", System.Data.OleDb.OleDbType.VarChar, 20, "CRTDAT"), New System.Data.OleDb.OleDbParameter("SHGH", System.Data.OleDb.OleDbType.VarChar, 20, "SHGH"), New System.Data.OleDb.OleDbParameter("SHNAM", System.Data.OleDb.OleDbType.LongVarWChar, 30, "SHNAM"), New System.Data.OleDb.OleDbParameter("SHDAT", System.Data.OleDb.OleDbType.VarChar, 20, "SHDAT"), New System.Data.OleDb.OleDbParameter("EXP1", System.Data.OleDb.OleDbType.VarChar, 20, "EXP1"), New System.Data.OleDb.OleDbParameter("EXP2", System.Data.OleDb.OleDbType.LongVarWChar, 50, "EXP2"), New System.Data.OleDb.OleDbParameter("EXP3", System.Data.OleDb.OleDbType.BigInt, 8, "EXP3"), New System.Data.OleDb.OleDbParameter("PX1", System.Data.OleDb.OleDbType.VarChar, 20, "PX1"), New System.Data.OleDb.OleDbParameter("PX2", System.Data.OleDb.OleDbType.VarChar, 20, "PX2"), New System.Data.OleDb.OleDbParameter("PX3", System.Data.OleDb.OleDbType.VarChar, 20, "PX3"), New System.Data.OleDb.OleDbParameter("PX4", System.Data.OleDb.OleDbType.VarChar, 20, "PX4"), New System.Data.OleDb.OleDbParameter("PX5", System.Data.OleDb.OleDbType.VarChar, 20, "PX5"), New System.Data.OleDb.OleDbParameter("DAT01N", System.Data.OleDb.OleDbType.[Currency], 8, "DAT01N"), New System.Data.OleDb.OleDbParameter("DAT02N", System.Data.OleDb.OleDbType.[Currency], 8, "DAT02N"), New System.Data.OleDb.OleDbParameter("DAT03N", System.Data.OleDb.OleDbType.[Currency], 8, "DAT03N"), New System.Data.OleDb.OleDbParameter("DAT04N", System.Data.OleDb.OleDbType.[Currency], 8, "DAT04N"), New System.Data.OleDb.OleDbParameter("DAT05N", System.Data.OleDb.OleDbType.[Currency], 8, "DAT05N"), New System.Data.OleDb.OleDbParameter("PXID1", System.Data.OleDb.OleDbType.BigInt, 8, "PXID1"), New System.Data.OleDb.OleDbParameter("PXID2", System.Data.OleDb.OleDbType.BigInt, 8, "PXID2"), New System.Data.OleDb.OleDbParameter("PXID3", System.Data.OleDb.OleDbType.BigInt, 8, "PXID3"), New System.Data.OleDb.OleDbParameter("PXID4", System.Data.OleDb.OleDbType.BigInt, 8, "PXID4"), New System.Data.OleDb.OleDbParameter("PXID5", System.Data.OleDb.OleDbType.BigInt, 8, "PXID5"), New System.Data.OleDb.OleDbParameter("TXT01N", System.Data.OleDb.OleDbType.VarChar, 10, "TXT01N"), New System.Data.OleDb.OleDbParameter("TXT02N", System.Data.OleDb.OleDbType.VarChar, 10, "TXT02N"), New System.Data.OleDb.OleDbParameter("TXT03N", System.Data.OleDb.OleDbType.VarChar, 10, "TXT03N"), New System.Data.OleDb.OleDbParameter("TXT04N", System.Data.OleDb.OleDbType.VarChar, 10, "TXT04N"), New System.Data.OleDb.OleDbParameter("TXT05N", System.Data.OleDb.OleDbType.VarChar, 10, "TXT05N"), New System.Data.OleDb.OleDbParameter("DAT05", System.Data.OleDb.OleDbType.[Currency], 8, "DAT05"), New System.Data.OleDb.OleDbParameter("DAT06", System.Data.OleDb.OleDbType.[Currency], 8, "DAT06"), New System.Data.OleDb.OleDbParameter("DAT15", System.Data.OleDb.OleDbType.[Currency], 8, "DAT15"), New System.Data.OleDb.OleDbParameter("DAT16", System.Data.OleDb.OleDbType.[Currency], 8, "DAT16"), New System.Data.OleDb.OleDbParameter("DAT25", System.Data.OleDb.OleDbType.[Currency], 8, "DAT25"), New System.Data.OleDb.OleDbParameter("DAT26", System.Data.OleDb.OleDbType.[Currency], 8, "DAT26"), New System.Data.OleDb.OleDbParameter("DAT35", System.Data.OleDb.OleDbType.[Currency], 8, "DAT35"), New System.Data.OleDb.OleDbParameter("DAT36", System.Data.OleDb.OleDbType.[Currency], 8, "DAT36"), New System.Data.OleDb.OleDbParameter("TMP1", System.Data.OleDb.OleDbType.[Currency], 8, "TMP1"), New System.Data.OleDb.OleDbParameter("DAT06N", System.Data.OleDb.OleDbType.[Currency], 8, "DAT06N"), New System.Data.OleDb.OleDbParameter("DAT07N", System.Data.OleDb.OleDbType.[Currency], 8, "DAT07N"), New System.Data.OleDb.OleDbParameter("Original_SYSBH", System.Data.OleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SYSBH", System.Data.DataRowVersion.Original, Nothing)})
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(326, 73)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(100, 21)
        Me.TextBox3.TabIndex = 27
        '
        'DsMain
        '
        Me.DsMain.DataSetName = "dsMain"
        Me.DsMain.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'DetailTabs
        '
        Me.DetailTabs.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.DetailTabs.Controls.Add(Me.tabData)
        Me.DetailTabs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DetailTabs.Location = New System.Drawing.Point(3, 55)
        Me.DetailTabs.Name = "tcDet"
        Me.DetailTabs.SelectedIndex = 0
        Me.DetailTabs.Size = New System.Drawing.Size(545, 185)
        Me.DetailTabs.TabIndex = 113
        '
        'tabData
        '
        Me.tabData.Controls.Add(Me.btnXsj)
        Me.tabData.Controls.Add(Me.Label22)
        Me.tabData.Controls.Add(Me.txtEXP2)
        Me.tabData.Controls.Add(Me.txtEXP1)
        Me.tabData.Controls.Add(Me.Label10)
        Me.tabData.Controls.Add(Me.txtEXP3)
        Me.tabData.Controls.Add(Me.Label20)
        Me.tabData.Controls.Add(Me.Label17)
        Me.tabData.Controls.Add(Me.btnDelrow)
        Me.tabData.Controls.Add(Me.cmbTYPNAM)
        Me.tabData.Controls.Add(Me.Label12)
        Me.tabData.Controls.Add(Me.Label19)
        Me.tabData.Controls.Add(Me.btnTwo)
        Me.tabData.Controls.Add(Me.btnPerson)
        Me.tabData.Controls.Add(Me.btnDept)
        Me.tabData.Controls.Add(Me.dgvMain)
        Me.tabData.Controls.Add(Me.Label16)
        Me.tabData.Controls.Add(Me.Label15)
        Me.tabData.Controls.Add(Me.Label14)
        Me.tabData.Controls.Add(Me.txtDAT05)
        Me.tabData.Controls.Add(Me.Label13)
        Me.tabData.Controls.Add(Me.txtDAT02)
        Me.tabData.Controls.Add(Me.txtDAT01)
        Me.tabData.Controls.Add(Me.Label11)
        Me.tabData.Controls.Add(Me.cmbTYPID)
        Me.tabData.Controls.Add(Me.TypeCodeCombo)
        Me.tabData.Controls.Add(Me.QualityMethodCheck)
        Me.tabData.Controls.Add(Me.txtMEMO)
        Me.tabData.Controls.Add(Me.Label9)
        Me.tabData.Controls.Add(Me.txtTYPID)
        Me.tabData.Controls.Add(Me.txtTYPBH)
        Me.tabData.Controls.Add(Me.XjllCheckBox)
        Me.tabData.Controls.Add(Me.chkISCKWL)
        Me.tabData.Controls.Add(Me.WlwlCheckBox)
        Me.tabData.Controls.Add(Me.GyswlCheckBox)
        Me.tabData.Controls.Add(Me.RywlCheckBox)
        Me.tabData.Controls.Add(Me.BmwlCheckBox)
        Me.tabData.Controls.Add(Me.KhwlCheckBox)
        Me.tabData.Controls.Add(Me.ControlMethodCombo)
        Me.tabData.Controls.Add(Me.Label8)
        Me.tabData.Controls.Add(Me.WlhsCheckBox)
        Me.tabData.Controls.Add(Me.DjxjCheckBox)
        Me.tabData.Controls.Add(Me.RjzCheckBox)
        Me.tabData.Controls.Add(Me.YhkmCheckBox)
        Me.tabData.Controls.Add(Me.XjkmCheckBox)
        Me.tabData.Controls.Add(Me.SjhsCheckBox)
        Me.tabData.Controls.Add(Me.AdditionalTextBox)
        Me.tabData.Controls.Add(Me.BudgetPeriodCombo)
        Me.tabData.Controls.Add(Me.BudgetMethodCombo)
        Me.tabData.Controls.Add(Me.BudgetPeriodNameCombo)
        Me.tabData.Controls.Add(Me.BalanceDirectionCombo)
        Me.tabData.Controls.Add(Me.txtDWRATE)
        Me.tabData.Controls.Add(Me.txtEASYCODE)
        Me.tabData.Controls.Add(Me.SubjectNameBox)
        Me.tabData.Controls.Add(Me.SubjectCodeText)
        Me.tabData.Controls.Add(Me.Label7)
        Me.tabData.Controls.Add(Me.Label6)
        Me.tabData.Controls.Add(Me.Label4)
        Me.tabData.Controls.Add(Me.Label3)
        Me.tabData.Controls.Add(Me.Label2)
        Me.tabData.Controls.Add(Me.Label1)
        Me.tabData.Controls.Add(Me.Label5)
        Me.tabData.Controls.Add(Me.ProgressCodeCombo)
        Me.tabData.Location = New System.Drawing.Point(4, 4)
        Me.tabData.Name = "tabData"
        Me.tabData.Padding = New System.Windows.Forms.Padding(3)
        Me.tabData.Size = New System.Drawing.Size(537, 158)
        Me.tabData.TabIndex = 0
        Me.tabData.Text = "预算科目"
        Me.tabData.UseVisualStyleBackColor = True
        '
        'btnXsj
        '
        Me.btnXsj.Location = New System.Drawing.Point(427, 35)
        Me.btnXsj.Name = "btnXsj"
        Me.btnXsj.Size = New System.Drawing.Size(77, 25)
        Me.btnXsj.TabIndex = 249
        Me.btnXsj.Text = "选择上级"
        Me.btnXsj.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label22.ForeColor = System.Drawing.Color.DarkRed
        Me.Label22.Location = New System.Drawing.Point(9, 75)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(485, 12)
        Me.Label22.TabIndex = 248
        Me.Label22.Text = "不能充当上级科目(除非将其预算清除，因为上级科目的预算额会由下级科目自动向上汇总)"
        '
        'txtEXP2
        '
        Me.txtEXP2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEXP2.Location = New System.Drawing.Point(190, 36)
        Me.txtEXP2.Name = "txtEXP2"
        Me.txtEXP2.ReadOnly = True
        Me.txtEXP2.Size = New System.Drawing.Size(236, 23)
        Me.txtEXP2.TabIndex = 200
        Me.txtEXP2.TabStop = False
        Me.txtEXP2.Tag = "EXP2"
        '
        'txtEXP1
        '
        Me.txtEXP1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEXP1.Location = New System.Drawing.Point(81, 36)
        Me.txtEXP1.Name = "txtEXP1"
        Me.txtEXP1.Size = New System.Drawing.Size(110, 23)
        Me.txtEXP1.TabIndex = 9
        Me.txtEXP1.Tag = "EXP1"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 39)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 14)
        Me.Label10.TabIndex = 179
        Me.Label10.Text = "上级科目*"
        '
        'txtEXP3
        '
        Me.txtEXP3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEXP3.Location = New System.Drawing.Point(471, 36)
        Me.txtEXP3.Name = "txtEXP3"
        Me.txtEXP3.ReadOnly = True
        Me.txtEXP3.Size = New System.Drawing.Size(31, 23)
        Me.txtEXP3.TabIndex = 201
        Me.txtEXP3.TabStop = False
        Me.txtEXP3.Tag = "EXP3"
        Me.txtEXP3.Text = "0"
        Me.txtEXP3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEXP3.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label20.ForeColor = System.Drawing.Color.DarkRed
        Me.Label20.Location = New System.Drawing.Point(9, 61)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(497, 12)
        Me.Label20.TabIndex = 247
        Me.Label20.Text = "可以双击[上级科目]栏位选择上级科目,特别提醒:已经在下表格中初始化预算内容的费用科目"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("宋体", 10.0!)
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(23, 362)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(868, 14)
        Me.Label17.TabIndex = 246
        Me.Label17.Text = "提醒:上级科目不要初始化预算，其预算额由下级科目的预算自动汇总.另外在初始化预算或改动资料以后不要忘记点击[存储]按钮及时保存!"
        '
        'btnDelrow
        '
        Me.btnDelrow.Location = New System.Drawing.Point(804, 333)
        Me.btnDelrow.Name = "btnDelrow"
        Me.btnDelrow.Size = New System.Drawing.Size(102, 27)
        Me.btnDelrow.TabIndex = 244
        Me.btnDelrow.Text = "删除表格行&Z"
        Me.btnDelrow.UseVisualStyleBackColor = True
        '
        'cmbTYPNAM
        '
        Me.cmbTYPNAM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTYPNAM.FormattingEnabled = True
        Me.cmbTYPNAM.Location = New System.Drawing.Point(334, 36)
        Me.cmbTYPNAM.Name = "cmbTYPNAM"
        Me.cmbTYPNAM.Size = New System.Drawing.Size(110, 22)
        Me.cmbTYPNAM.TabIndex = 3
        Me.cmbTYPNAM.TabStop = False
        Me.cmbTYPNAM.Tag = "TYPNAM"
        Me.cmbTYPNAM.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label12.ForeColor = System.Drawing.Color.DarkRed
        Me.Label12.Location = New System.Drawing.Point(14, 392)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(755, 12)
        Me.Label12.TabIndex = 243
        Me.Label12.Text = "2、会计期间: 通常以自然月进行划分;会计期间在月末结转后会转入下一会计期间,而预算期间在月末结转时同时进行结算才会转入新的预算期"
        Me.Label12.Visible = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.DarkRed
        Me.Label19.Location = New System.Drawing.Point(511, 64)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(70, 14)
        Me.Label19.TabIndex = 242
        Me.Label19.Text = "预算总额:"
        '
        'btnTwo
        '
        Me.btnTwo.Location = New System.Drawing.Point(336, 333)
        Me.btnTwo.Name = "btnTwo"
        Me.btnTwo.Size = New System.Drawing.Size(122, 26)
        Me.btnTwo.TabIndex = 239
        Me.btnTwo.Text = "初始化单个预算"
        Me.btnTwo.UseVisualStyleBackColor = True
        '
        'btnPerson
        '
        Me.btnPerson.Location = New System.Drawing.Point(173, 333)
        Me.btnPerson.Name = "btnPerson"
        Me.btnPerson.Size = New System.Drawing.Size(148, 26)
        Me.btnPerson.TabIndex = 238
        Me.btnPerson.Text = "批量初始化个人预算"
        Me.btnPerson.UseVisualStyleBackColor = True
        '
        'btnDept
        '
        Me.btnDept.Location = New System.Drawing.Point(11, 333)
        Me.btnDept.Name = "btnDept"
        Me.btnDept.Size = New System.Drawing.Size(149, 26)
        Me.btnDept.TabIndex = 237
        Me.btnDept.Text = "批量初始化部门预算"
        Me.btnDept.UseVisualStyleBackColor = True
        '
        'dgvMain
        '
        Me.dgvMain.AllowUserToAddRows = False
        Me.dgvMain.AutoGenerateColumns = False
        Me.dgvMain.BackgroundColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.dgvMain.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvMain.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMain.DataSource = Me.DsMain
        Me.dgvMain.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvMain.Location = New System.Drawing.Point(6, 91)
        Me.dgvMain.Name = "dgvMain"
        Me.dgvMain.RowHeadersWidth = 36
        Me.dgvMain.RowTemplate.Height = 23
        Me.dgvMain.Size = New System.Drawing.Size(904, 236)
        Me.dgvMain.TabIndex = 236
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label16.ForeColor = System.Drawing.Color.DarkRed
        Me.Label16.Location = New System.Drawing.Point(14, 379)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(851, 12)
        Me.Label16.TabIndex = 235
        Me.Label16.Text = "1、预算期间=2011 表示2011年度预算;预算期间=20111 表示2011年1季度预算;预算期间=201101 表示2011年1月预算;年度、季度、月度分别以四、五、六位表示"
        Me.Label16.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label15.ForeColor = System.Drawing.Color.DarkRed
        Me.Label15.Location = New System.Drawing.Point(14, 407)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(677, 12)
        Me.Label15.TabIndex = 234
        Me.Label15.Text = "4、增量预算法: 以基期成本费用水平为基础，结合预算账期的业务量以及有关降低成本的措施，通过调整原有预算额进行编制;"
        Me.Label15.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label14.ForeColor = System.Drawing.Color.DarkRed
        Me.Label14.Location = New System.Drawing.Point(14, 393)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(485, 12)
        Me.Label14.TabIndex = 233
        Me.Label14.Text = "3、零基预算法: 以零为基础编制计划和预算，主要用于管理费用、销售费用等预算的编制;"
        Me.Label14.Visible = False
        '
        'txtDAT05
        '
        Me.txtDAT05.ForeColor = System.Drawing.Color.Black
        Me.txtDAT05.Location = New System.Drawing.Point(587, 126)
        Me.txtDAT05.Name = "txtDAT05"
        Me.txtDAT05.Size = New System.Drawing.Size(152, 23)
        Me.txtDAT05.TabIndex = 231
        Me.txtDAT05.TabStop = False
        Me.txtDAT05.Tag = "DAT05"
        Me.txtDAT05.Text = "0"
        Me.txtDAT05.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDAT05.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(511, 130)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(70, 14)
        Me.Label13.TabIndex = 232
        Me.Label13.Text = "期初原币:"
        Me.Label13.Visible = False
        '
        'txtDAT02
        '
        Me.txtDAT02.Enabled = False
        Me.txtDAT02.ForeColor = System.Drawing.Color.Maroon
        Me.txtDAT02.Location = New System.Drawing.Point(587, 59)
        Me.txtDAT02.Name = "txtDAT02"
        Me.txtDAT02.Size = New System.Drawing.Size(152, 23)
        Me.txtDAT02.TabIndex = 24
        Me.txtDAT02.TabStop = False
        Me.txtDAT02.Tag = "DAT02"
        Me.txtDAT02.Text = "0"
        Me.txtDAT02.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDAT01
        '
        Me.txtDAT01.ForeColor = System.Drawing.Color.Black
        Me.txtDAT01.Location = New System.Drawing.Point(81, 125)
        Me.txtDAT01.Name = "txtDAT01"
        Me.txtDAT01.Size = New System.Drawing.Size(156, 23)
        Me.txtDAT01.TabIndex = 23
        Me.txtDAT01.TabStop = False
        Me.txtDAT01.Tag = "DAT01"
        Me.txtDAT01.Text = "0"
        Me.txtDAT01.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDAT01.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(5, 130)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(70, 14)
        Me.Label11.TabIndex = 203
        Me.Label11.Text = "期初数量:"
        Me.Label11.Visible = False
        '
        'cmbTYPID
        '
        Me.cmbTYPID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTYPID.FormattingEnabled = True
        Me.cmbTYPID.Location = New System.Drawing.Point(81, 199)
        Me.cmbTYPID.Name = "cmbTYPID"
        Me.cmbTYPID.Size = New System.Drawing.Size(56, 22)
        Me.cmbTYPID.TabIndex = 175
        Me.cmbTYPID.TabStop = False
        Me.cmbTYPID.Tag = ""
        Me.cmbTYPID.Visible = False
        '
        'TypeCodeCombo
        '
        Me.TypeCodeCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TypeCodeCombo.FormattingEnabled = True
        Me.TypeCodeCombo.Location = New System.Drawing.Point(81, 171)
        Me.TypeCodeCombo.Name = "cmbTYPBH"
        Me.TypeCodeCombo.Size = New System.Drawing.Size(56, 22)
        Me.TypeCodeCombo.TabIndex = 174
        Me.TypeCodeCombo.TabStop = False
        Me.TypeCodeCombo.Tag = ""
        Me.TypeCodeCombo.Visible = False
        '
        'QualityMethodCheck
        '
        Me.QualityMethodCheck.AutoSize = True
        Me.QualityMethodCheck.Location = New System.Drawing.Point(631, 210)
        Me.QualityMethodCheck.Name = "chkISQMTH"
        Me.QualityMethodCheck.Size = New System.Drawing.Size(82, 18)
        Me.QualityMethodCheck.TabIndex = 22
        Me.QualityMethodCheck.Tag = "ISQMTH"
        Me.QualityMethodCheck.Text = "期末调汇"
        Me.QualityMethodCheck.UseVisualStyleBackColor = True
        Me.QualityMethodCheck.Visible = False
        '
        'txtMEMO
        '
        Me.txtMEMO.Location = New System.Drawing.Point(81, 282)
        Me.txtMEMO.Name = "txtMEMO"
        Me.txtMEMO.ReadOnly = True
        Me.txtMEMO.Size = New System.Drawing.Size(659, 23)
        Me.txtMEMO.TabIndex = 230
        Me.txtMEMO.TabStop = False
        Me.txtMEMO.Tag = "MEMO"
        Me.txtMEMO.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(5, 286)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(70, 14)
        Me.Label9.TabIndex = 173
        Me.Label9.Text = "项目全名:"
        Me.Label9.Visible = False
        '
        'txtTYPID
        '
        Me.txtTYPID.Enabled = False
        Me.txtTYPID.Location = New System.Drawing.Point(488, 36)
        Me.txtTYPID.Name = "txtTYPID"
        Me.txtTYPID.Size = New System.Drawing.Size(17, 23)
        Me.txtTYPID.TabIndex = 170
        Me.txtTYPID.TabStop = False
        Me.txtTYPID.Tag = "TYPID"
        Me.txtTYPID.Text = "0"
        Me.txtTYPID.Visible = False
        '
        'txtTYPBH
        '
        Me.txtTYPBH.Enabled = False
        Me.txtTYPBH.Location = New System.Drawing.Point(443, 36)
        Me.txtTYPBH.Name = "txtTYPBH"
        Me.txtTYPBH.ReadOnly = True
        Me.txtTYPBH.Size = New System.Drawing.Size(47, 23)
        Me.txtTYPBH.TabIndex = 169
        Me.txtTYPBH.TabStop = False
        Me.txtTYPBH.Tag = "TYPBH"
        Me.txtTYPBH.Visible = False
        '
        'XjllCheckBox
        '
        Me.XjllCheckBox.AutoSize = True
        Me.XjllCheckBox.Location = New System.Drawing.Point(631, 186)
        Me.XjllCheckBox.Name = "chkISXJLL"
        Me.XjllCheckBox.Size = New System.Drawing.Size(110, 18)
        Me.XjllCheckBox.TabIndex = 21
        Me.XjllCheckBox.Tag = "ISXJLL"
        Me.XjllCheckBox.Text = "现金流量项目"
        Me.XjllCheckBox.UseVisualStyleBackColor = True
        Me.XjllCheckBox.Visible = False
        '
        'chkISCKWL
        '
        Me.chkISCKWL.AutoSize = True
        Me.chkISCKWL.Location = New System.Drawing.Point(471, 258)
        Me.chkISCKWL.Name = "chkISCKWL"
        Me.chkISCKWL.Size = New System.Drawing.Size(82, 18)
        Me.chkISCKWL.TabIndex = 20
        Me.chkISCKWL.Tag = "ISCKWL"
        Me.chkISCKWL.Text = "仓库核算"
        Me.chkISCKWL.UseVisualStyleBackColor = True
        Me.chkISCKWL.Visible = False
        '
        'WlwlCheckBox
        '
        Me.WlwlCheckBox.AutoSize = True
        Me.WlwlCheckBox.Location = New System.Drawing.Point(471, 234)
        Me.WlwlCheckBox.Name = "chkISWLWL"
        Me.WlwlCheckBox.Size = New System.Drawing.Size(82, 18)
        Me.WlwlCheckBox.TabIndex = 19
        Me.WlwlCheckBox.Tag = "ISWLWL"
        Me.WlwlCheckBox.Text = "物料核算"
        Me.WlwlCheckBox.UseVisualStyleBackColor = True
        Me.WlwlCheckBox.Visible = False
        '
        'GyswlCheckBox
        '
        Me.GyswlCheckBox.AutoSize = True
        Me.GyswlCheckBox.Location = New System.Drawing.Point(471, 210)
        Me.GyswlCheckBox.Name = "chkISGYSWL"
        Me.GyswlCheckBox.Size = New System.Drawing.Size(82, 18)
        Me.GyswlCheckBox.TabIndex = 18
        Me.GyswlCheckBox.Tag = "ISGYSWL"
        Me.GyswlCheckBox.Text = "供商核算"
        Me.GyswlCheckBox.UseVisualStyleBackColor = True
        Me.GyswlCheckBox.Visible = False
        '
        'RywlCheckBox
        '
        Me.RywlCheckBox.AutoSize = True
        Me.RywlCheckBox.Location = New System.Drawing.Point(383, 258)
        Me.RywlCheckBox.Name = "chkISRYWL"
        Me.RywlCheckBox.Size = New System.Drawing.Size(82, 18)
        Me.RywlCheckBox.TabIndex = 17
        Me.RywlCheckBox.Tag = "ISRYWL"
        Me.RywlCheckBox.Text = "人员往来"
        Me.RywlCheckBox.UseVisualStyleBackColor = True
        Me.RywlCheckBox.Visible = False
        '
        'BmwlCheckBox
        '
        Me.BmwlCheckBox.AutoSize = True
        Me.BmwlCheckBox.Location = New System.Drawing.Point(383, 234)
        Me.BmwlCheckBox.Name = "chkISBMWL"
        Me.BmwlCheckBox.Size = New System.Drawing.Size(82, 18)
        Me.BmwlCheckBox.TabIndex = 16
        Me.BmwlCheckBox.Tag = "ISBMWL"
        Me.BmwlCheckBox.Text = "部门往来"
        Me.BmwlCheckBox.UseVisualStyleBackColor = True
        Me.BmwlCheckBox.Visible = False
        '
        'KhwlCheckBox
        '
        Me.KhwlCheckBox.AutoSize = True
        Me.KhwlCheckBox.Location = New System.Drawing.Point(383, 210)
        Me.KhwlCheckBox.Name = "chkISKHWL"
        Me.KhwlCheckBox.Size = New System.Drawing.Size(82, 18)
        Me.KhwlCheckBox.TabIndex = 15
        Me.KhwlCheckBox.Tag = "ISKHWL"
        Me.KhwlCheckBox.Text = "客户往来"
        Me.KhwlCheckBox.UseVisualStyleBackColor = True
        Me.KhwlCheckBox.Visible = False
        '
        'ControlMethodCombo
        '
        Me.ControlMethodCombo.AutoCompleteCustomSource.AddRange(New String() {"文盲", "小学", "初中", "高中", "中专", "大专", "本科", "硕士", "博士"})
        Me.ControlMethodCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ControlMethodCombo.FormattingEnabled = True
        Me.ControlMethodCombo.Items.AddRange(New Object() {"文盲", "小学", "初中", "高中", "中专", "大专", "本科", "硕士", "博士"})
        Me.ControlMethodCombo.Location = New System.Drawing.Point(587, 34)
        Me.ControlMethodCombo.Name = "cmbQTHSXM"
        Me.ControlMethodCombo.Size = New System.Drawing.Size(153, 22)
        Me.ControlMethodCombo.TabIndex = 8
        Me.ControlMethodCombo.Tag = "QTHSXM"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(511, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(70, 14)
        Me.Label8.TabIndex = 161
        Me.Label8.Text = "预算控制:"
        '
        'WlhsCheckBox
        '
        Me.WlhsCheckBox.AutoSize = True
        Me.WlhsCheckBox.Location = New System.Drawing.Point(383, 186)
        Me.WlhsCheckBox.Name = "chkISWLHS"
        Me.WlhsCheckBox.Size = New System.Drawing.Size(110, 18)
        Me.WlhsCheckBox.TabIndex = 14
        Me.WlhsCheckBox.Tag = "ISWLHS"
        Me.WlhsCheckBox.Text = "业务往来核算"
        Me.WlhsCheckBox.UseVisualStyleBackColor = True
        Me.WlhsCheckBox.Visible = False
        '
        'DjxjCheckBox
        '
        Me.DjxjCheckBox.AutoSize = True
        Me.DjxjCheckBox.Location = New System.Drawing.Point(201, 258)
        Me.DjxjCheckBox.Name = "chkISDJXJ"
        Me.DjxjCheckBox.Size = New System.Drawing.Size(96, 18)
        Me.DjxjCheckBox.TabIndex = 13
        Me.DjxjCheckBox.Tag = "ISDJXJ"
        Me.DjxjCheckBox.Text = "现金等价物"
        Me.DjxjCheckBox.UseVisualStyleBackColor = True
        Me.DjxjCheckBox.Visible = False
        '
        'RjzCheckBox
        '
        Me.RjzCheckBox.AutoSize = True
        Me.RjzCheckBox.Location = New System.Drawing.Point(201, 234)
        Me.RjzCheckBox.Name = "chkISRJZ"
        Me.RjzCheckBox.Size = New System.Drawing.Size(82, 18)
        Me.RjzCheckBox.TabIndex = 12
        Me.RjzCheckBox.Tag = "ISRJZ"
        Me.RjzCheckBox.Text = "出日记帐"
        Me.RjzCheckBox.UseVisualStyleBackColor = True
        Me.RjzCheckBox.Visible = False
        '
        'YhkmCheckBox
        '
        Me.YhkmCheckBox.AutoSize = True
        Me.YhkmCheckBox.Location = New System.Drawing.Point(201, 210)
        Me.YhkmCheckBox.Name = "chkISYHKM"
        Me.YhkmCheckBox.Size = New System.Drawing.Size(82, 18)
        Me.YhkmCheckBox.TabIndex = 11
        Me.YhkmCheckBox.Tag = "ISYHKM"
        Me.YhkmCheckBox.Text = "银行科目"
        Me.YhkmCheckBox.UseVisualStyleBackColor = True
        Me.YhkmCheckBox.Visible = False
        '
        'XjkmCheckBox
        '
        Me.XjkmCheckBox.AutoSize = True
        Me.XjkmCheckBox.Location = New System.Drawing.Point(201, 186)
        Me.XjkmCheckBox.Name = "chkISXJKM"
        Me.XjkmCheckBox.Size = New System.Drawing.Size(82, 18)
        Me.XjkmCheckBox.TabIndex = 10
        Me.XjkmCheckBox.Tag = "ISXJKM"
        Me.XjkmCheckBox.Text = "现金科目"
        Me.XjkmCheckBox.UseVisualStyleBackColor = True
        Me.XjkmCheckBox.Visible = False
        '
        'SjhsCheckBox
        '
        Me.SjhsCheckBox.AutoSize = True
        Me.SjhsCheckBox.Location = New System.Drawing.Point(630, 234)
        Me.SjhsCheckBox.Name = "chkISSJHS"
        Me.SjhsCheckBox.Size = New System.Drawing.Size(138, 18)
        Me.SjhsCheckBox.TabIndex = 6
        Me.SjhsCheckBox.Tag = "ISSJHS"
        Me.SjhsCheckBox.Text = "数量金额辅助核算"
        Me.SjhsCheckBox.UseVisualStyleBackColor = True
        Me.SjhsCheckBox.Visible = False
        '
        'AdditionalTextBox
        '
        Me.AdditionalTextBox.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.AdditionalTextBox.Location = New System.Drawing.Point(443, 61)
        Me.AdditionalTextBox.Name = "txtDWZDW"
        Me.AdditionalTextBox.Size = New System.Drawing.Size(46, 22)
        Me.AdditionalTextBox.TabIndex = 153
        Me.AdditionalTextBox.TabStop = False
        Me.AdditionalTextBox.Tag = "DWZDW"
        Me.AdditionalTextBox.Visible = False
        '
        'BudgetPeriodCombo
        '
        Me.BudgetPeriodCombo.AutoCompleteCustomSource.AddRange(New String() {"在职", "离职"})
        Me.BudgetPeriodCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BudgetPeriodCombo.Enabled = False
        Me.BudgetPeriodCombo.FormattingEnabled = True
        Me.BudgetPeriodCombo.Items.AddRange(New Object() {"在职", "离职"})
        Me.BudgetPeriodCombo.Location = New System.Drawing.Point(665, 9)
        Me.BudgetPeriodCombo.Name = "cmbHSWB"
        Me.BudgetPeriodCombo.Size = New System.Drawing.Size(75, 22)
        Me.BudgetPeriodCombo.TabIndex = 149
        Me.BudgetPeriodCombo.TabStop = False
        Me.BudgetPeriodCombo.Tag = "HSWB"
        '
        'BudgetMethodCombo
        '
        Me.BudgetMethodCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BudgetMethodCombo.FormattingEnabled = True
        Me.BudgetMethodCombo.Location = New System.Drawing.Point(334, 61)
        Me.BudgetMethodCombo.Name = "cmbDWZ"
        Me.BudgetMethodCombo.Size = New System.Drawing.Size(110, 22)
        Me.BudgetMethodCombo.TabIndex = 7
        Me.BudgetMethodCombo.TabStop = False
        Me.BudgetMethodCombo.Tag = "DWZ"
        Me.BudgetMethodCombo.Visible = False
        '
        'BudgetPeriodNameCombo
        '
        Me.BudgetPeriodNameCombo.AutoCompleteCustomSource.AddRange(New String() {"文盲", "小学", "初中", "高中", "中专", "大专", "本科", "硕士", "博士"})
        Me.BudgetPeriodNameCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BudgetPeriodNameCombo.FormattingEnabled = True
        Me.BudgetPeriodNameCombo.Items.AddRange(New Object() {"文盲", "小学", "初中", "高中", "中专", "大专", "本科", "硕士", "博士"})
        Me.BudgetPeriodNameCombo.Location = New System.Drawing.Point(587, 9)
        Me.BudgetPeriodNameCombo.Name = "cmbHSWBMC"
        Me.BudgetPeriodNameCombo.Size = New System.Drawing.Size(79, 22)
        Me.BudgetPeriodNameCombo.TabIndex = 5
        Me.BudgetPeriodNameCombo.Tag = "HSWBMC"
        '
        'BalanceDirectionCombo
        '
        Me.BalanceDirectionCombo.AutoCompleteCustomSource.AddRange(New String() {"安徽", "澳门", "北京", "重庆", "福建", "贵州", "广西", "广东", "甘肃", "海南", "湖南", "湖北", "河南", "河北", "黑龙江", "江西", "江苏", "吉林", "宁夏", "山东", "辽宁", "四川", "青海", "云南", "内蒙古", "陕西", "天津", "山西", "新疆", "西藏", "浙江", "上海", "香港", "台湾"})
        Me.BalanceDirectionCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BalanceDirectionCombo.Enabled = False
        Me.BalanceDirectionCombo.FormattingEnabled = True
        Me.BalanceDirectionCombo.Items.AddRange(New Object() {"借方", "贷方"})
        Me.BalanceDirectionCombo.Location = New System.Drawing.Point(337, 36)
        Me.BalanceDirectionCombo.Name = "cmbYEFX"
        Me.BalanceDirectionCombo.Size = New System.Drawing.Size(96, 22)
        Me.BalanceDirectionCombo.TabIndex = 4
        Me.BalanceDirectionCombo.Tag = "YEFX"
        Me.BalanceDirectionCombo.Visible = False
        '
        'txtDWRATE
        '
        Me.txtDWRATE.Enabled = False
        Me.txtDWRATE.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.txtDWRATE.Location = New System.Drawing.Point(457, 61)
        Me.txtDWRATE.Name = "txtDWRATE"
        Me.txtDWRATE.Size = New System.Drawing.Size(46, 22)
        Me.txtDWRATE.TabIndex = 140
        Me.txtDWRATE.TabStop = False
        Me.txtDWRATE.Tag = "DWRATE"
        Me.txtDWRATE.Text = "1"
        Me.txtDWRATE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDWRATE.Visible = False
        '
        'txtEASYCODE
        '
        Me.txtEASYCODE.Location = New System.Drawing.Point(832, 12)
        Me.txtEASYCODE.Name = "txtEASYCODE"
        Me.txtEASYCODE.Size = New System.Drawing.Size(10, 23)
        Me.txtEASYCODE.TabIndex = 2
        Me.txtEASYCODE.TabStop = False
        Me.txtEASYCODE.Tag = "EASYCODE"
        Me.txtEASYCODE.Visible = False
        '
        'SubjectNameBox
        '
        Me.SubjectNameBox.Location = New System.Drawing.Point(334, 10)
        Me.SubjectNameBox.Name = "txtKMMC"
        Me.SubjectNameBox.Size = New System.Drawing.Size(155, 23)
        Me.SubjectNameBox.TabIndex = 1
        Me.SubjectNameBox.Tag = "KMMC"
        '
        'SubjectCodeText
        '
        Me.SubjectCodeText.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.SubjectCodeText.Location = New System.Drawing.Point(81, 10)
        Me.SubjectCodeText.Name = "txtKMBH"
        Me.SubjectCodeText.Size = New System.Drawing.Size(156, 23)
        Me.SubjectCodeText.TabIndex = 0
        Me.SubjectCodeText.Tag = "KMBH"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(259, 67)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 14)
        Me.Label7.TabIndex = 128
        Me.Label7.Text = "预算方法:"
        Me.Label7.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(511, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 14)
        Me.Label6.TabIndex = 126
        Me.Label6.Text = "预算类别:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(259, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 14)
        Me.Label4.TabIndex = 121
        Me.Label4.Text = "预算类别:"
        Me.Label4.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(756, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 14)
        Me.Label3.TabIndex = 120
        Me.Label3.Text = "助 记 码:"
        Me.Label3.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(260, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 14)
        Me.Label2.TabIndex = 117
        Me.Label2.Text = "费用科目:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 14)
        Me.Label1.TabIndex = 116
        Me.Label1.Text = "科目代码:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(262, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 14)
        Me.Label5.TabIndex = 124
        Me.Label5.Text = "余额方向:"
        Me.Label5.Visible = False
        '
        'ProgressCodeCombo
        '
        Me.ProgressCodeCombo.AutoCompleteCustomSource.AddRange(New String() {"在职", "离职"})
        Me.ProgressCodeCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ProgressCodeCombo.Enabled = False
        Me.ProgressCodeCombo.FormattingEnabled = True
        Me.ProgressCodeCombo.Items.AddRange(New Object() {"在职", "离职"})
        Me.ProgressCodeCombo.Location = New System.Drawing.Point(432, 36)
        Me.ProgressCodeCombo.Name = "cmbJDBH"
        Me.ProgressCodeCombo.Size = New System.Drawing.Size(59, 22)
        Me.ProgressCodeCombo.TabIndex = 171
        Me.ProgressCodeCombo.TabStop = False
        Me.ProgressCodeCombo.Tag = "JDBH"
        Me.ProgressCodeCombo.Visible = False
        '
        'tvData
        '
        Me.tvData.Dock = System.Windows.Forms.DockStyle.Left
        Me.tvData.Font = New System.Drawing.Font("宋体", 12.0!)
        Me.tvData.ForeColor = System.Drawing.Color.Blue
        Me.tvData.FullRowSelect = True
        Me.tvData.HideSelection = False
        Me.tvData.ImageIndex = 0
        Me.tvData.ImageList = Me.Icons
        Me.tvData.Indent = 30
        Me.tvData.ItemHeight = 30
        Me.tvData.Location = New System.Drawing.Point(3, 3)
        Me.tvData.Name = "tvData"
        Me.tvData.SelectedImageIndex = 0
        Me.tvData.ShowRootLines = False
        Me.tvData.Size = New System.Drawing.Size(214, 293)
        Me.tvData.TabIndex = 3
        Me.tvData.Visible = False
        '
        'Icons
        '
        Me.Icons.ImageStream = CType(resources.GetObject("img.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Icons.TransparentColor = System.Drawing.Color.Black
        Me.Icons.Images.SetKeyName(0, "one.ico")
        Me.Icons.Images.SetKeyName(1, "second.ico")
        Me.Icons.Images.SetKeyName(2, "third.ico")
        Me.Icons.Images.SetKeyName(3, "four.ico")
        '
        'chkView
        '
        Me.chkView.AutoSize = True
        Me.chkView.Location = New System.Drawing.Point(8, 8)
        Me.chkView.Name = "chkView"
        Me.chkView.Size = New System.Drawing.Size(54, 18)
        Me.chkView.TabIndex = 67
        Me.chkView.Text = "视图"
        Me.chkView.UseVisualStyleBackColor = True
        '
        'pnlCheck
        '
        Me.pnlCheck.BackColor = System.Drawing.Color.White
        Me.pnlCheck.Controls.Add(Me.ReviewPicture)
        Me.pnlCheck.Controls.Add(Me.Label18)
        Me.pnlCheck.Controls.Add(Me.txtSHGH)
        Me.pnlCheck.Controls.Add(Me.txtSHDAT)
        Me.pnlCheck.Controls.Add(Me.txtSHNAM)
        Me.pnlCheck.Controls.Add(Me.Label21)
        Me.pnlCheck.Controls.Add(Me.Label26)
        Me.pnlCheck.Controls.Add(Me.Label34)
        Me.pnlCheck.Controls.Add(Me.TextBox38)
        Me.pnlCheck.Controls.Add(Me.TextBox36)
        Me.pnlCheck.Controls.Add(Me.TextBox37)
        Me.pnlCheck.Controls.Add(Me.Label37)
        Me.pnlCheck.Controls.Add(Me.ReviewStatusText)
        Me.pnlCheck.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlCheck.Location = New System.Drawing.Point(3, 240)
        Me.pnlCheck.Name = "pnlCheck"
        Me.pnlCheck.Size = New System.Drawing.Size(545, 87)
        Me.pnlCheck.TabIndex = 121
        '
        'ReviewPicture
        '
        Me.ReviewPicture.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ReviewPicture.Location = New System.Drawing.Point(307, 53)
        Me.ReviewPicture.Name = "picSH"
        Me.ReviewPicture.Size = New System.Drawing.Size(156, 24)
        Me.ReviewPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ReviewPicture.TabIndex = 208
        Me.ReviewPicture.TabStop = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.Blue
        Me.Label18.Location = New System.Drawing.Point(239, 14)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(70, 14)
        Me.Label18.TabIndex = 207
        Me.Label18.Text = "发布用户:"
        '
        'txtSHGH
        '
        Me.txtSHGH.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtSHGH.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSHGH.ForeColor = System.Drawing.Color.Blue
        Me.txtSHGH.Location = New System.Drawing.Point(308, 14)
        Me.txtSHGH.Name = "txtSHGH"
        Me.txtSHGH.ReadOnly = True
        Me.txtSHGH.Size = New System.Drawing.Size(65, 16)
        Me.txtSHGH.TabIndex = 206
        Me.txtSHGH.TabStop = False
        Me.txtSHGH.Tag = "SHGH"
        Me.txtSHGH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSHDAT
        '
        Me.txtSHDAT.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtSHDAT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSHDAT.ForeColor = System.Drawing.Color.Blue
        Me.txtSHDAT.Location = New System.Drawing.Point(308, 35)
        Me.txtSHDAT.Name = "txtSHDAT"
        Me.txtSHDAT.ReadOnly = True
        Me.txtSHDAT.Size = New System.Drawing.Size(152, 16)
        Me.txtSHDAT.TabIndex = 205
        Me.txtSHDAT.TabStop = False
        Me.txtSHDAT.Tag = "SHDAT"
        Me.txtSHDAT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSHNAM
        '
        Me.txtSHNAM.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtSHNAM.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSHNAM.ForeColor = System.Drawing.Color.Blue
        Me.txtSHNAM.Location = New System.Drawing.Point(379, 14)
        Me.txtSHNAM.Name = "txtSHNAM"
        Me.txtSHNAM.ReadOnly = True
        Me.txtSHNAM.Size = New System.Drawing.Size(81, 16)
        Me.txtSHNAM.TabIndex = 204
        Me.txtSHNAM.TabStop = False
        Me.txtSHNAM.Tag = "SHNAM"
        Me.txtSHNAM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.Blue
        Me.Label21.Location = New System.Drawing.Point(239, 34)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(70, 14)
        Me.Label21.TabIndex = 203
        Me.Label21.Text = "发布日期:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.Blue
        Me.Label26.Location = New System.Drawing.Point(239, 56)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(70, 14)
        Me.Label26.TabIndex = 202
        Me.Label26.Text = "发布状态:"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.Color.Blue
        Me.Label34.Location = New System.Drawing.Point(11, 13)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(70, 14)
        Me.Label34.TabIndex = 201
        Me.Label34.Text = "创建用户:"
        '
        'TextBox38
        '
        Me.TextBox38.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TextBox38.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox38.ForeColor = System.Drawing.Color.Blue
        Me.TextBox38.Location = New System.Drawing.Point(81, 14)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.ReadOnly = True
        Me.TextBox38.Size = New System.Drawing.Size(60, 16)
        Me.TextBox38.TabIndex = 200
        Me.TextBox38.TabStop = False
        Me.TextBox38.Tag = "CRTGH"
        Me.TextBox38.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox36
        '
        Me.TextBox36.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TextBox36.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox36.ForeColor = System.Drawing.Color.Blue
        Me.TextBox36.Location = New System.Drawing.Point(81, 34)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.ReadOnly = True
        Me.TextBox36.Size = New System.Drawing.Size(137, 16)
        Me.TextBox36.TabIndex = 199
        Me.TextBox36.TabStop = False
        Me.TextBox36.Tag = "CRTDAT"
        Me.TextBox36.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox37
        '
        Me.TextBox37.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TextBox37.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox37.ForeColor = System.Drawing.Color.Blue
        Me.TextBox37.Location = New System.Drawing.Point(147, 14)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.ReadOnly = True
        Me.TextBox37.Size = New System.Drawing.Size(72, 16)
        Me.TextBox37.TabIndex = 198
        Me.TextBox37.TabStop = False
        Me.TextBox37.Tag = "CRTNAM"
        Me.TextBox37.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.ForeColor = System.Drawing.Color.Blue
        Me.Label37.Location = New System.Drawing.Point(12, 32)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(70, 14)
        Me.Label37.TabIndex = 197
        Me.Label37.Text = "创建日期:"
        '
        'ReviewStatusText
        '
        Me.ReviewStatusText.BackColor = System.Drawing.SystemColors.HighlightText
        Me.ReviewStatusText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ReviewStatusText.ForeColor = System.Drawing.Color.Blue
        Me.ReviewStatusText.Location = New System.Drawing.Point(311, 57)
        Me.ReviewStatusText.Name = "txtSHZT"
        Me.ReviewStatusText.ReadOnly = True
        Me.ReviewStatusText.Size = New System.Drawing.Size(152, 16)
        Me.ReviewStatusText.TabIndex = 209
        Me.ReviewStatusText.TabStop = False
        Me.ReviewStatusText.Tag = "SHZT"
        Me.ReviewStatusText.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'adpMain
        '
        Me.adpMain.DeleteCommand = Me.OleDbCommand1
        Me.adpMain.FillLoadOption = System.Data.LoadOption.OverwriteChanges
        Me.adpMain.InsertCommand = Me.OleDbCommand2
        Me.adpMain.SelectCommand = Me.OleDbCommand3
        Me.adpMain.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "TBSYSTYP", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("BH", "BH"), New System.Data.Common.DataColumnMapping("KIND", "KIND"), New System.Data.Common.DataColumnMapping("VAL", "VAL"), New System.Data.Common.DataColumnMapping("MEMO", "MEMO")})})
        Me.adpMain.UpdateCommand = Me.OleDbCommand4
        '
        'OleDbCommand1
        '
        Me.OleDbCommand1.CommandText = "DELETE FROM TBYSSYSXM" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE     (SYSBH = ?)"
        Me.OleDbCommand1.CommandTimeout = 0
        Me.OleDbCommand1.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("SYSBH", System.Data.OleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SYSBH", System.Data.DataRowVersion.Original, Nothing)})
        '
        'OleDbCommand2
        '
        Me.OleDbCommand2.CommandText = resources.GetString("OleDbCommand2.CommandText")
        Me.OleDbCommand2.CommandTimeout = 0
        Me.OleDbCommand2.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("TYPID", System.Data.OleDb.OleDbType.BigInt, 8, "TYPID"), New System.Data.OleDb.OleDbParameter("TYPBH", System.Data.OleDb.OleDbType.VarChar, 20, "TYPBH"), New System.Data.OleDb.OleDbParameter("TYPNAM", System.Data.OleDb.OleDbType.LongVarWChar, 30, "TYPNAM"), New System.Data.OleDb.OleDbParameter("KMBH", System.Data.OleDb.OleDbType.VarChar, 20, "KMBH"), New System.Data.OleDb.OleDbParameter("EASYCODE", System.Data.OleDb.OleDbType.LongVarWChar, 30, "EASYCODE"), New System.Data.OleDb.OleDbParameter("KMMC", System.Data.OleDb.OleDbType.LongVarWChar, 50, "KMMC"), New System.Data.OleDb.OleDbParameter("YEFX", System.Data.OleDb.OleDbType.LongVarWChar, 2, "YEFX"), New System.Data.OleDb.OleDbParameter("JDBH", System.Data.OleDb.OleDbType.Integer, 4, "JDBH"), New System.Data.OleDb.OleDbParameter("HSWB", System.Data.OleDb.OleDbType.VarChar, 10, "HSWB"), New System.Data.OleDb.OleDbParameter("HSWBMC", System.Data.OleDb.OleDbType.LongVarWChar, 10, "HSWBMC"), New System.Data.OleDb.OleDbParameter("ISQMTH", System.Data.OleDb.OleDbType.Boolean, 1, "ISQMTH"), New System.Data.OleDb.OleDbParameter("ISWLHS", System.Data.OleDb.OleDbType.Boolean, 1, "ISWLHS"), New System.Data.OleDb.OleDbParameter("ISSJHS", System.Data.OleDb.OleDbType.Boolean, 1, "ISSJHS"), New System.Data.OleDb.OleDbParameter("ISXJKM", System.Data.OleDb.OleDbType.Boolean, 1, "ISXJKM"), New System.Data.OleDb.OleDbParameter("ISYHKM", System.Data.OleDb.OleDbType.Boolean, 1, "ISYHKM"), New System.Data.OleDb.OleDbParameter("ISRJZ", System.Data.OleDb.OleDbType.Boolean, 1, "ISRJZ"), New System.Data.OleDb.OleDbParameter("ISDJXJ", System.Data.OleDb.OleDbType.Boolean, 1, "ISDJXJ"), New System.Data.OleDb.OleDbParameter("DWZ", System.Data.OleDb.OleDbType.LongVarWChar, 10, "DWZ"), New System.Data.OleDb.OleDbParameter("DWZDW", System.Data.OleDb.OleDbType.LongVarWChar, 10, "DWZDW"), New System.Data.OleDb.OleDbParameter("DWRATE", System.Data.OleDb.OleDbType.Numeric, 6, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "DWRATE", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("ISKHWL", System.Data.OleDb.OleDbType.Boolean, 1, "ISKHWL"), New System.Data.OleDb.OleDbParameter("ISGYSWL", System.Data.OleDb.OleDbType.Boolean, 1, "ISGYSWL"), New System.Data.OleDb.OleDbParameter("ISBMWL", System.Data.OleDb.OleDbType.Boolean, 1, "ISBMWL"), New System.Data.OleDb.OleDbParameter("ISRYWL", System.Data.OleDb.OleDbType.Boolean, 1, "ISRYWL"), New System.Data.OleDb.OleDbParameter("ISWLWL", System.Data.OleDb.OleDbType.Boolean, 1, "ISWLWL"), New System.Data.OleDb.OleDbParameter("ISCKWL", System.Data.OleDb.OleDbType.Boolean, 1, "ISCKWL"), New System.Data.OleDb.OleDbParameter("ISXJLL", System.Data.OleDb.OleDbType.Boolean, 1, "ISXJLL"), New System.Data.OleDb.OleDbParameter("QTHSXM", System.Data.OleDb.OleDbType.LongVarWChar, 30, "QTHSXM"), New System.Data.OleDb.OleDbParameter("MEMO", System.Data.OleDb.OleDbType.LongVarWChar, 120, "MEMO"), New System.Data.OleDb.OleDbParameter("YER", System.Data.OleDb.OleDbType.[Char], 6, "YER"), New System.Data.OleDb.OleDbParameter("DAT01", System.Data.OleDb.OleDbType.[Currency], 8, "DAT01"), New System.Data.OleDb.OleDbParameter("DAT02", System.Data.OleDb.OleDbType.[Currency], 8, "DAT02"), New System.Data.OleDb.OleDbParameter("DAT03", System.Data.OleDb.OleDbType.[Currency], 8, "DAT03"), New System.Data.OleDb.OleDbParameter("DAT04", System.Data.OleDb.OleDbType.[Currency], 8, "DAT04"), New System.Data.OleDb.OleDbParameter("DAT11", System.Data.OleDb.OleDbType.[Currency], 8, "DAT11"), New System.Data.OleDb.OleDbParameter("DAT12", System.Data.OleDb.OleDbType.[Currency], 8, "DAT12"), New System.Data.OleDb.OleDbParameter("DAT13", System.Data.OleDb.OleDbType.[Currency], 8, "DAT13"), New System.Data.OleDb.OleDbParameter("DAT14", System.Data.OleDb.OleDbType.[Currency], 8, "DAT14"), New System.Data.OleDb.OleDbParameter("DAT21", System.Data.OleDb.OleDbType.[Currency], 8, "DAT21"), New System.Data.OleDb.OleDbParameter("DAT22", System.Data.OleDb.OleDbType.[Currency], 8, "DAT22"), New System.Data.OleDb.OleDbParameter("DAT23", System.Data.OleDb.OleDbType.[Currency], 8, "DAT23"), New System.Data.OleDb.OleDbParameter("DAT24", System.Data.OleDb.OleDbType.[Currency], 8, "DAT24"), New System.Data.OleDb.OleDbParameter("DAT31", System.Data.OleDb.OleDbType.[Currency], 8, "DAT31"), New System.Data.OleDb.OleDbParameter("DAT32", System.Data.OleDb.OleDbType.[Currency], 8, "DAT32"), New System.Data.OleDb.OleDbParameter("DAT33", System.Data.OleDb.OleDbType.[Currency], 8, "DAT33"), New System.Data.OleDb.OleDbParameter("DAT34", System.Data.OleDb.OleDbType.[Currency], 8, "DAT34"), New System.Data.OleDb.OleDbParameter("TMP1", System.Data.OleDb.OleDbType.[Currency], 8, "TMP1"), New System.Data.OleDb.OleDbParameter("TMP2", System.Data.OleDb.OleDbType.[Currency], 8, "TMP2"), New System.Data.OleDb.OleDbParameter("TMP3", System.Data.OleDb.OleDbType.[Currency], 8, "TMP3"), New System.Data.OleDb.OleDbParameter("TMP4", System.Data.OleDb.OleDbType.[Currency], 8, "TMP4"), New System.Data.OleDb.OleDbParameter("TMP5", System.Data.OleDb.OleDbType.[Currency], 8, "TMP5"), New System.Data.OleDb.OleDbParameter("CRTGH", System.Data.OleDb.OleDbType.VarChar, 20, "CRTGH"), New System.Data.OleDb.OleDbParameter("CRTNAM", System.Data.OleDb.OleDbType.LongVarWChar, 30, "CRTNAM"), New System.Data.OleDb.OleDbParameter("CRTDAT", System.Data.OleDb.OleDbType.VarChar, 20, "CRTDAT"), New System.Data.OleDb.OleDbParameter("SHGH", System.Data.OleDb.OleDbType.VarChar, 20, "SHGH"), New System.Data.OleDb.OleDbParameter("SHNAM", System.Data.OleDb.OleDbType.LongVarWChar, 30, "SHNAM"), New System.Data.OleDb.OleDbParameter("SHDAT", System.Data.OleDb.OleDbType.VarChar, 20, "SHDAT"), New System.Data.OleDb.OleDbParameter("EXP1", System.Data.OleDb.OleDbType.VarChar, 20, "EXP1"), New System.Data.OleDb.OleDbParameter("EXP2", System.Data.OleDb.OleDbType.LongVarWChar, 50, "EXP2"), New System.Data.OleDb.OleDbParameter("EXP3", System.Data.OleDb.OleDbType.BigInt, 8, "EXP3"), New System.Data.OleDb.OleDbParameter("SHJG", System.Data.OleDb.OleDbType.Boolean, 1, "SHJG"), New System.Data.OleDb.OleDbParameter("PX1", System.Data.OleDb.OleDbType.VarChar, 20, "PX1"), New System.Data.OleDb.OleDbParameter("PX2", System.Data.OleDb.OleDbType.VarChar, 20, "PX2"), New System.Data.OleDb.OleDbParameter("PX3", System.Data.OleDb.OleDbType.VarChar, 20, "PX3"), New System.Data.OleDb.OleDbParameter("PX4", System.Data.OleDb.OleDbType.VarChar, 20, "PX4"), New System.Data.OleDb.OleDbParameter("PX5", System.Data.OleDb.OleDbType.VarChar, 20, "PX5"), New System.Data.OleDb.OleDbParameter("DAT01N", System.Data.OleDb.OleDbType.[Currency], 8, "DAT01N"), New System.Data.OleDb.OleDbParameter("DAT02N", System.Data.OleDb.OleDbType.[Currency], 8, "DAT02N"), New System.Data.OleDb.OleDbParameter("DAT03N", System.Data.OleDb.OleDbType.[Currency], 8, "DAT03N"), New System.Data.OleDb.OleDbParameter("DAT04N", System.Data.OleDb.OleDbType.[Currency], 8, "DAT04N"), New System.Data.OleDb.OleDbParameter("DAT05N", System.Data.OleDb.OleDbType.[Currency], 8, "DAT05N"), New System.Data.OleDb.OleDbParameter("PXID1", System.Data.OleDb.OleDbType.BigInt, 8, "PXID1"), New System.Data.OleDb.OleDbParameter("PXID2", System.Data.OleDb.OleDbType.BigInt, 8, "PXID2"), New System.Data.OleDb.OleDbParameter("PXID3", System.Data.OleDb.OleDbType.BigInt, 8, "PXID3"), New System.Data.OleDb.OleDbParameter("PXID4", System.Data.OleDb.OleDbType.BigInt, 8, "PXID4"), New System.Data.OleDb.OleDbParameter("PXID5", System.Data.OleDb.OleDbType.BigInt, 8, "PXID5"), New System.Data.OleDb.OleDbParameter("TXT01N", System.Data.OleDb.OleDbType.VarChar, 10, "TXT01N"), New System.Data.OleDb.OleDbParameter("TXT02N", System.Data.OleDb.OleDbType.VarChar, 10, "TXT02N"), New System.Data.OleDb.OleDbParameter("TXT03N", System.Data.OleDb.OleDbType.VarChar, 10, "TXT03N"), New System.Data.OleDb.OleDbParameter("TXT04N", System.Data.OleDb.OleDbType.VarChar, 10, "TXT04N"), New System.Data.OleDb.OleDbParameter("TXT05N", System.Data.OleDb.OleDbType.VarChar, 10, "TXT05N"), New System.Data.OleDb.OleDbParameter("DAT05", System.Data.OleDb.OleDbType.[Currency], 8, "DAT05"), New System.Data.OleDb.OleDbParameter("DAT06", System.Data.OleDb.OleDbType.[Currency], 8, "DAT06"), New System.Data.OleDb.OleDbParameter("DAT15", System.Data.OleDb.OleDbType.[Currency], 8, "DAT15"), New System.Data.OleDb.OleDbParameter("DAT16", System.Data.OleDb.OleDbType.[Currency], 8, "DAT16"), New System.Data.OleDb.OleDbParameter("DAT25", System.Data.OleDb.OleDbType.[Currency], 8, "DAT25"), New System.Data.OleDb.OleDbParameter("DAT26", System.Data.OleDb.OleDbType.[Currency], 8, "DAT26"), New System.Data.OleDb.OleDbParameter("DAT35", System.Data.OleDb.OleDbType.[Currency], 8, "DAT35"), New System.Data.OleDb.OleDbParameter("DAT36", System.Data.OleDb.OleDbType.[Currency], 8, "DAT36"), New System.Data.OleDb.OleDbParameter("DAT06N", System.Data.OleDb.OleDbType.VarChar, 20, "DAT06N"), New System.Data.OleDb.OleDbParameter("DAT07N", System.Data.OleDb.OleDbType.BigInt, 8, "DAT07N"), New System.Data.OleDb.OleDbParameter("SHZT", System.Data.OleDb.OleDbType.LongVarWChar, 20, "SHZT")})
        '
        'OleDbCommand3
        '
        Me.OleDbCommand3.CommandText = resources.GetString("OleDbCommand3.CommandText")
        Me.OleDbCommand3.CommandTimeout = 0
        '
        'OleDbCommand4
        '
        Me.OleDbCommand4.CommandText = resources.GetString("OleDbCommand4.CommandText")
        Me.OleDbCommand4.CommandTimeout = 0
        Me.OleDbCommand4.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("TYPID", System.Data.OleDb.OleDbType.BigInt, 8, "TYPID"), New System.Data.OleDb.OleDbParameter("TYPBH", System.Data.OleDb.OleDbType.VarChar, 20, "TYPBH"), New System.Data.OleDb.OleDbParameter("TYPNAM", System.Data.OleDb.OleDbType.LongVarWChar, 30, "TYPNAM"), New System.Data.OleDb.OleDbParameter("KMBH", System.Data.OleDb.OleDbType.VarChar, 20, "KMBH"), New System.Data.OleDb.OleDbParameter("EASYCODE", System.Data.OleDb.OleDbType.LongVarWChar, 30, "EASYCODE"), New System.Data.OleDb.OleDbParameter("KMMC", System.Data.OleDb.OleDbType.LongVarWChar, 50, "KMMC"), New System.Data.OleDb.OleDbParameter("YEFX", System.Data.OleDb.OleDbType.LongVarWChar, 2, "YEFX"), New System.Data.OleDb.OleDbParameter("JDBH", System.Data.OleDb.OleDbType.Integer, 4, "JDBH"), New System.Data.OleDb.OleDbParameter("HSWB", System.Data.OleDb.OleDbType.VarChar, 10, "HSWB"), New System.Data.OleDb.OleDbParameter("HSWBMC", System.Data.OleDb.OleDbType.LongVarWChar, 10, "HSWBMC"), New System.Data.OleDb.OleDbParameter("ISQMTH", System.Data.OleDb.OleDbType.Boolean, 1, "ISQMTH"), New System.Data.OleDb.OleDbParameter("ISWLHS", System.Data.OleDb.OleDbType.Boolean, 1, "ISWLHS"), New System.Data.OleDb.OleDbParameter("ISSJHS", System.Data.OleDb.OleDbType.Boolean, 1, "ISSJHS"), New System.Data.OleDb.OleDbParameter("ISXJKM", System.Data.OleDb.OleDbType.Boolean, 1, "ISXJKM"), New System.Data.OleDb.OleDbParameter("ISYHKM", System.Data.OleDb.OleDbType.Boolean, 1, "ISYHKM"), New System.Data.OleDb.OleDbParameter("ISRJZ", System.Data.OleDb.OleDbType.Boolean, 1, "ISRJZ"), New System.Data.OleDb.OleDbParameter("ISDJXJ", System.Data.OleDb.OleDbType.Boolean, 1, "ISDJXJ"), New System.Data.OleDb.OleDbParameter("DWZ", System.Data.OleDb.OleDbType.LongVarWChar, 10, "DWZ"), New System.Data.OleDb.OleDbParameter("DWZDW", System.Data.OleDb.OleDbType.LongVarWChar, 10, "DWZDW"), New System.Data.OleDb.OleDbParameter("DWRATE", System.Data.OleDb.OleDbType.Numeric, 6, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "DWRATE", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("ISKHWL", System.Data.OleDb.OleDbType.Boolean, 1, "ISKHWL"), New System.Data.OleDb.OleDbParameter("ISGYSWL", System.Data.OleDb.OleDbType.Boolean, 1, "ISGYSWL"), New System.Data.OleDb.OleDbParameter("ISBMWL", System.Data.OleDb.OleDbType.Boolean, 1, "ISBMWL"), New System.Data.OleDb.OleDbParameter("ISRYWL", System.Data.OleDb.OleDbType.Boolean, 1, "ISRYWL"), New System.Data.OleDb.OleDbParameter("ISWLWL", System.Data.OleDb.OleDbType.Boolean, 1, "ISWLWL"), New System.Data.OleDb.OleDbParameter("ISCKWL", System.Data.OleDb.OleDbType.Boolean, 1, "ISCKWL"), New System.Data.OleDb.OleDbParameter("ISXJLL", System.Data.OleDb.OleDbType.Boolean, 1, "ISXJLL"), New System.Data.OleDb.OleDbParameter("QTHSXM", System.Data.OleDb.OleDbType.LongVarWChar, 30, "QTHSXM"), New System.Data.OleDb.OleDbParameter("MEMO", System.Data.OleDb.OleDbType.LongVarWChar, 120, "MEMO"), New System.Data.OleDb.OleDbParameter("YER", System.Data.OleDb.OleDbType.[Char], 6, "YER"), New System.Data.OleDb.OleDbParameter("DAT01", System.Data.OleDb.OleDbType.[Currency], 8, "DAT01"), New System.Data.OleDb.OleDbParameter("DAT02", System.Data.OleDb.OleDbType.[Currency], 8, "DAT02"), New System.Data.OleDb.OleDbParameter("DAT03", System.Data.OleDb.OleDbType.[Currency], 8, "DAT03"), New System.Data.OleDb.OleDbParameter("DAT04", System.Data.OleDb.OleDbType.[Currency], 8, "DAT04"), New System.Data.OleDb.OleDbParameter("DAT11", System.Data.OleDb.OleDbType.[Currency], 8, "DAT11"), New System.Data.OleDb.OleDbParameter("DAT12", System.Data.OleDb.OleDbType.[Currency], 8, "DAT12"), New System.Data.OleDb.OleDbParameter("DAT13", System.Data.OleDb.OleDbType.[Currency], 8, "DAT13"), New System.Data.OleDb.OleDbParameter("DAT14", System.Data.OleDb.OleDbType.[Currency], 8, "DAT14"), New System.Data.OleDb.OleDbParameter("DAT21", System.Data.OleDb.OleDbType.[Currency], 8, "DAT21"), New System.Data.OleDb.OleDbParameter("DAT22", System.Data.OleDb.OleDbType.[Currency], 8, "DAT22"), New System.Data.OleDb.OleDbParameter("DAT23", System.Data.OleDb.OleDbType.[Currency], 8, "DAT23"), New System.Data.OleDb.OleDbParameter("DAT24", System.Data.OleDb.OleDbType.[Currency], 8, "DAT24"), New System.Data.OleDb.OleDbParameter("DAT31", System.Data.OleDb.OleDbType.[Currency], 8, "DAT31"), New System.Data.OleDb.OleDbParameter("DAT32", System.Data.OleDb.OleDbType.[Currency], 8, "DAT32"), New System.Data.OleDb.OleDbParameter("DAT33", System.Data.OleDb.OleDbType.[Currency], 8, "DAT33"), New System.Data.OleDb.OleDbParameter("DAT34", System.Data.OleDb.OleDbType.[Currency], 8, "DAT34"), New System.Data.OleDb.OleDbParameter("TMP2", System.Data.OleDb.OleDbType.[Currency], 8, "TMP2"), New System.Data.OleDb.OleDbParameter("TMP3", System.Data.OleDb.OleDbType.[Currency], 8, "TMP3"), New System.Data.OleDb.OleDbParameter("TMP4", System.Data.OleDb.OleDbType.[Currency], 8, "TMP4"), New System.Data.OleDb.OleDbParameter("TMP5", System.Data.OleDb.OleDbType.[Currency], 8, "TMP5"), New System.Data.OleDb.OleDbParameter("CRTGH", System.Data.OleDb.OleDbType.VarChar, 20, "CRTGH"), New System.Data.OleDb.OleDbParameter("CRTNAM", System.Data.OleDb.OleDbType.LongVarWChar, 30, "CRTNAM"), New System.Data.OleDb.OleDbParameter("CRTDAT", System.Data.OleDb.OleDbType.VarChar, 20, "CRTDAT"), New System.Data.OleDb.OleDbParameter("SHGH", System.Data.OleDb.OleDbType.VarChar, 20, "SHGH"), New System.Data.OleDb.OleDbParameter("SHNAM", System.Data.OleDb.OleDbType.LongVarWChar, 30, "SHNAM"), New System.Data.OleDb.OleDbParameter("SHDAT", System.Data.OleDb.OleDbType.VarChar, 20, "SHDAT"), New System.Data.OleDb.OleDbParameter("SHJG", System.Data.OleDb.OleDbType.Boolean, 1, "SHJG"), New System.Data.OleDb.OleDbParameter("EXP1", System.Data.OleDb.OleDbType.VarChar, 20, "EXP1"), New System.Data.OleDb.OleDbParameter("EXP2", System.Data.OleDb.OleDbType.LongVarWChar, 50, "EXP2"), New System.Data.OleDb.OleDbParameter("EXP3", System.Data.OleDb.OleDbType.BigInt, 8, "EXP3"), New System.Data.OleDb.OleDbParameter("PX1", System.Data.OleDb.OleDbType.VarChar, 20, "PX1"), New System.Data.OleDb.OleDbParameter("PX2", System.Data.OleDb.OleDbType.VarChar, 20, "PX2"), New System.Data.OleDb.OleDbParameter("PX3", System.Data.OleDb.OleDbType.VarChar, 20, "PX3"), New System.Data.OleDb.OleDbParameter("PX4", System.Data.OleDb.OleDbType.VarChar, 20, "PX4"), New System.Data.OleDb.OleDbParameter("PX5", System.Data.OleDb.OleDbType.VarChar, 20, "PX5"), New System.Data.OleDb.OleDbParameter("DAT01N", System.Data.OleDb.OleDbType.[Currency], 8, "DAT01N"), New System.Data.OleDb.OleDbParameter("DAT02N", System.Data.OleDb.OleDbType.[Currency], 8, "DAT02N"), New System.Data.OleDb.OleDbParameter("DAT03N", System.Data.OleDb.OleDbType.[Currency], 8, "DAT03N"), New System.Data.OleDb.OleDbParameter("DAT04N", System.Data.OleDb.OleDbType.[Currency], 8, "DAT04N"), New System.Data.OleDb.OleDbParameter("DAT05N", System.Data.OleDb.OleDbType.[Currency], 8, "DAT05N"), New System.Data.OleDb.OleDbParameter("PXID1", System.Data.OleDb.OleDbType.BigInt, 8, "PXID1"), New System.Data.OleDb.OleDbParameter("PXID2", System.Data.OleDb.OleDbType.BigInt, 8, "PXID2"), New System.Data.OleDb.OleDbParameter("PXID3", System.Data.OleDb.OleDbType.BigInt, 8, "PXID3"), New System.Data.OleDb.OleDbParameter("PXID4", System.Data.OleDb.OleDbType.BigInt, 8, "PXID4"), New System.Data.OleDb.OleDbParameter("PXID5", System.Data.OleDb.OleDbType.BigInt, 8, "PXID5"), New System.Data.OleDb.OleDbParameter("TXT01N", System.Data.OleDb.OleDbType.VarChar, 10, "TXT01N"), New System.Data.OleDb.OleDbParameter("TXT02N", System.Data.OleDb.OleDbType.VarChar, 10, "TXT02N"), New System.Data.OleDb.OleDbParameter("TXT03N", System.Data.OleDb.OleDbType.VarChar, 10, "TXT03N"), New System.Data.OleDb.OleDbParameter("TXT04N", System.Data.OleDb.OleDbType.VarChar, 10, "TXT04N"), New System.Data.OleDb.OleDbParameter("TXT05N", System.Data.OleDb.OleDbType.VarChar, 10, "TXT05N"), New System.Data.OleDb.OleDbParameter("DAT05", System.Data.OleDb.OleDbType.[Currency], 8, "DAT05"), New System.Data.OleDb.OleDbParameter("DAT06", System.Data.OleDb.OleDbType.[Currency], 8, "DAT06"), New System.Data.OleDb.OleDbParameter("DAT15", System.Data.OleDb.OleDbType.[Currency], 8, "DAT15"), New System.Data.OleDb.OleDbParameter("DAT16", System.Data.OleDb.OleDbType.[Currency], 8, "DAT16"), New System.Data.OleDb.OleDbParameter("DAT25", System.Data.OleDb.OleDbType.[Currency], 8, "DAT25"), New System.Data.OleDb.OleDbParameter("DAT26", System.Data.OleDb.OleDbType.[Currency], 8, "DAT26"), New System.Data.OleDb.OleDbParameter("DAT35", System.Data.OleDb.OleDbType.[Currency], 8, "DAT35"), New System.Data.OleDb.OleDbParameter("DAT36", System.Data.OleDb.OleDbType.[Currency], 8, "DAT36"), New System.Data.OleDb.OleDbParameter("TMP1", System.Data.OleDb.OleDbType.[Currency], 8, "TMP1"), New System.Data.OleDb.OleDbParameter("DAT06N", System.Data.OleDb.OleDbType.VarChar, 20, "DAT06N"), New System.Data.OleDb.OleDbParameter("DAT07N", System.Data.OleDb.OleDbType.BigInt, 8, "DAT07N"), New System.Data.OleDb.OleDbParameter("SHZT", System.Data.OleDb.OleDbType.LongVarWChar, 20, "SHZT"), New System.Data.OleDb.OleDbParameter("Original_SYSBH", System.Data.OleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SYSBH", System.Data.DataRowVersion.Original, Nothing)})
        '
        'BudgetSubjectForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.ClientSize = New System.Drawing.Size(559, 362)
        Me.Name = "ufrmyssyskm"
        Me.tcMain.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.tabPage1.ResumeLayout(False)
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlBottom.PerformLayout()
        CType(Me.DsMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DetailTabs.ResumeLayout(False)
        Me.tabData.ResumeLayout(False)
        Me.tabData.PerformLayout()
        CType(Me.dgvMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCheck.ResumeLayout(False)
        Me.pnlCheck.PerformLayout()
        CType(Me.ReviewPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ufrmYsgroup
    Inherits MicoLibrary.ufrmCommon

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ufrmYsgroup))
        Me.pnlTop = New System.Windows.Forms.Panel()
        Me.btnCount = New System.Windows.Forms.Button()
        Me.pnlClient = New System.Windows.Forms.Panel()
        Me.dgvView = New ufrmRepOne.RowMergeView()
        Me.CategoryColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BudgetObjectColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CurrentBudgetColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CurrentAdjustColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CurrentExpenseColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CurrentPendingColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CurrentBalanceColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PriorBudgetColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PriorAdjustColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PriorExpenseColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PriorBalanceColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SamePeriodBudgetColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SamePeriodAdjustColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SamePeriodExpenseColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SamePeriodBalanceColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.adtMain = New System.Data.OleDb.OleDbDataAdapter()
        Me.OleDbCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.DsMain = New RALBETRA.dsLibrary()
        Me.pnlTop.SuspendLayout()
        Me.pnlClient.SuspendLayout()
        CType(Me.dgvView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBottom.SuspendLayout()
        CType(Me.DsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.btnCount)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(905, 54)
        Me.pnlTop.TabIndex = 0
        '
        'btnCount
        '
        Me.btnCount.Location = New System.Drawing.Point(747, 5)
        Me.btnCount.Name = "btnCount"
        Me.btnCount.Size = New System.Drawing.Size(75, 39)
        Me.btnCount.TabIndex = 5
        Me.btnCount.Text = "关闭"
        Me.btnCount.UseVisualStyleBackColor = True
        '
        'pnlClient
        '
        Me.pnlClient.Controls.Add(Me.dgvView)
        Me.pnlClient.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlClient.Location = New System.Drawing.Point(0, 54)
        Me.pnlClient.Name = "pnlClient"
        Me.pnlClient.Size = New System.Drawing.Size(905, 369)
        Me.pnlClient.TabIndex = 1
        '
        'dgvView
        '
        Me.dgvView.AllowUserToAddRows = False
        Me.dgvView.AllowUserToOrderColumns = True
        Me.dgvView.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CategoryColumn, Me.BudgetObjectColumn, Me.CurrentBudgetColumn, Me.CurrentAdjustColumn, Me.CurrentExpenseColumn, Me.CurrentPendingColumn, Me.CurrentBalanceColumn, Me.PriorBudgetColumn, Me.PriorAdjustColumn, Me.PriorExpenseColumn, Me.PriorBalanceColumn, Me.SamePeriodBudgetColumn, Me.SamePeriodAdjustColumn, Me.SamePeriodExpenseColumn, Me.SamePeriodBalanceColumn})
        Me.dgvView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvView.isMergeModel = False
        Me.dgvView.Location = New System.Drawing.Point(0, 0)
        Me.dgvView.MergeColumnNames = CType(resources.GetObject("dgvView.MergeColumnNames"), System.Collections.Generic.List(Of String))
        Me.dgvView.Name = "dgvView"
        Me.dgvView.RowTemplate.Height = 23
        Me.dgvView.ShowCellToolTips = False
        Me.dgvView.Size = New System.Drawing.Size(905, 369)
        Me.dgvView.TabIndex = 3
        '
        'CategoryColumn
        '
        Me.CategoryColumn.DataPropertyName = "KM"
        Me.CategoryColumn.Frozen = True
        Me.CategoryColumn.HeaderText = "分类"
        Me.CategoryColumn.Name = "col1"
        Me.CategoryColumn.ReadOnly = True
        Me.CategoryColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'BudgetObjectColumn
        '
        Me.BudgetObjectColumn.DataPropertyName = "KMMC"
        Me.BudgetObjectColumn.Frozen = True
        Me.BudgetObjectColumn.HeaderText = "预算对象"
        Me.BudgetObjectColumn.Name = "col2"
        Me.BudgetObjectColumn.ReadOnly = True
        Me.BudgetObjectColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'CurrentBudgetColumn
        '
        Me.CurrentBudgetColumn.DataPropertyName = "DAT02"
        Me.CurrentBudgetColumn.HeaderText = "本期预算"
        Me.CurrentBudgetColumn.Name = "col3"
        Me.CurrentBudgetColumn.ReadOnly = True
        '
        'CurrentAdjustColumn
        '
        Me.CurrentAdjustColumn.DataPropertyName = "DAT11"
        Me.CurrentAdjustColumn.HeaderText = "本期调整"
        Me.CurrentAdjustColumn.Name = "col4"
        Me.CurrentAdjustColumn.ReadOnly = True
        Me.CurrentAdjustColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'CurrentExpenseColumn
        '
        Me.CurrentExpenseColumn.DataPropertyName = "DAT12"
        Me.CurrentExpenseColumn.HeaderText = "本期报销"
        Me.CurrentExpenseColumn.Name = "col5"
        Me.CurrentExpenseColumn.ReadOnly = True
        Me.CurrentExpenseColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'CurrentPendingColumn
        '
        Me.CurrentPendingColumn.DataPropertyName = "WGZJE"
        Me.CurrentPendingColumn.HeaderText = "本期待报销"
        Me.CurrentPendingColumn.Name = "dat6"
        Me.CurrentPendingColumn.ReadOnly = True
        Me.CurrentPendingColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'CurrentBalanceColumn
        '
        Me.CurrentBalanceColumn.DataPropertyName = "DAT92"
        Me.CurrentBalanceColumn.HeaderText = "本期余额"
        Me.CurrentBalanceColumn.Name = "col7"
        Me.CurrentBalanceColumn.ReadOnly = True
        Me.CurrentBalanceColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'PriorBudgetColumn
        '
        Me.PriorBudgetColumn.DataPropertyName = "DAT01"
        Me.PriorBudgetColumn.HeaderText = "上期预算"
        Me.PriorBudgetColumn.Name = "col8"
        Me.PriorBudgetColumn.ReadOnly = True
        Me.PriorBudgetColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'PriorAdjustColumn
        '
        Me.PriorAdjustColumn.DataPropertyName = "DAT13"
        Me.PriorAdjustColumn.HeaderText = "上期调整"
        Me.PriorAdjustColumn.Name = "col9"
        Me.PriorAdjustColumn.ReadOnly = True
        Me.PriorAdjustColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'PriorExpenseColumn
        '
        Me.PriorExpenseColumn.DataPropertyName = "DAT14"
        Me.PriorExpenseColumn.HeaderText = "上期报销"
        Me.PriorExpenseColumn.Name = "col10"
        Me.PriorExpenseColumn.ReadOnly = True
        Me.PriorExpenseColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'PriorBalanceColumn
        '
        Me.PriorBalanceColumn.DataPropertyName = "DAT91"
        Me.PriorBalanceColumn.HeaderText = "上期余额"
        Me.PriorBalanceColumn.Name = "col11"
        Me.PriorBalanceColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'SamePeriodBudgetColumn
        '
        Me.SamePeriodBudgetColumn.DataPropertyName = "DAT05"
        Me.SamePeriodBudgetColumn.HeaderText = "同期预算"
        Me.SamePeriodBudgetColumn.Name = "col12"
        Me.SamePeriodBudgetColumn.ReadOnly = True
        Me.SamePeriodBudgetColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'SamePeriodAdjustColumn
        '
        Me.SamePeriodAdjustColumn.DataPropertyName = "DAT15"
        Me.SamePeriodAdjustColumn.HeaderText = "同期调整"
        Me.SamePeriodAdjustColumn.Name = "col13"
        Me.SamePeriodAdjustColumn.ReadOnly = True
        Me.SamePeriodAdjustColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'SamePeriodExpenseColumn
        '
        Me.SamePeriodExpenseColumn.DataPropertyName = "DAT16"
        Me.SamePeriodExpenseColumn.HeaderText = "同期报销"
        Me.SamePeriodExpenseColumn.Name = "col14"
        Me.SamePeriodExpenseColumn.ReadOnly = True
        Me.SamePeriodExpenseColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'SamePeriodBalanceColumn
        '
        Me.SamePeriodBalanceColumn.DataPropertyName = "DAT93"
        Me.SamePeriodBalanceColumn.HeaderText = "同期余额"
        Me.SamePeriodBalanceColumn.Name = "col15"
        Me.SamePeriodBalanceColumn.ReadOnly = True
        Me.SamePeriodBalanceColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.Label2)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 423)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(905, 40)
        Me.pnlBottom.TabIndex = 2
        Me.pnlBottom.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Crimson
        Me.Label2.Location = New System.Drawing.Point(17, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(735, 14)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "备注、在上面统计分组中选择[费用类]，在统计期间选择月份后查询，可以明确当期折旧额的分摊账户(借方会计科目)"
        '
        'adtMain
        '
        Me.adtMain.FillLoadOption = System.Data.LoadOption.OverwriteChanges
        Me.adtMain.SelectCommand = Me.OleDbCommand1
        Me.adtMain.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "TBSYSTYP", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("BH", "BH"), New System.Data.Common.DataColumnMapping("KIND", "KIND"), New System.Data.Common.DataColumnMapping("VAL", "VAL"), New System.Data.Common.DataColumnMapping("MEMO", "MEMO")})})
        '
        'OleDbCommand1
        '
        Me.OleDbCommand1.CommandTimeout = 0
        '
        'DsMain
        '
        Me.DsMain.DataSetName = "dsMain"
        Me.DsMain.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ufrmYsgroup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.ClientSize = New System.Drawing.Size(905, 463)
        Me.Controls.Add(Me.pnlClient)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.pnlBottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "ufrmYsgroup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.pnlTop.ResumeLayout(False)
        Me.pnlClient.ResumeLayout(False)
        CType(Me.dgvView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlBottom.PerformLayout()
        CType(Me.DsMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents pnlClient As System.Windows.Forms.Panel
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Protected Friend dgvView As RALBETRA.ufrmRepOne.RowMergeView
    Friend WithEvents btnCount As System.Windows.Forms.Button
    Friend WithEvents adtMain As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents DsMain As RALBETRA.dsLibrary
    Friend WithEvents OleDbCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CategoryColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BudgetObjectColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CurrentBudgetColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CurrentAdjustColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CurrentExpenseColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CurrentPendingColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CurrentBalanceColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PriorBudgetColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PriorAdjustColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PriorExpenseColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PriorBalanceColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SamePeriodBudgetColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SamePeriodAdjustColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SamePeriodExpenseColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SamePeriodBalanceColumn As System.Windows.Forms.DataGridViewTextBoxColumn
End Class

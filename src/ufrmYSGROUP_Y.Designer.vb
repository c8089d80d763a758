<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ufrmYsgroup_Y
    Inherits MicoLibrary.ufrmCommon

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ufrmYsgroup_Y))
        Me.pnlTop = New System.Windows.Forms.Panel()
        Me.btnCount = New System.Windows.Forms.Button()
        Me.pnlClient = New System.Windows.Forms.Panel()
        Me.dgvView = New ufrmRepOne.RowMergeView()
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.adtMain = New System.Data.OleDb.OleDbDataAdapter()
        Me.OleDbCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.DsMain = New RALBETRA.dsLibrary()
        Me.CategoryColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BudgetObjectColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CurrentMonthColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PreviousMonthColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SameMonthLastYearColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MonthOverMonthColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.YearOverYearColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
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
        Me.pnlTop.Size = New System.Drawing.Size(761, 54)
        Me.pnlTop.TabIndex = 0
        '
        'btnCount
        '
        Me.btnCount.Location = New System.Drawing.Point(655, 9)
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
        Me.pnlClient.Size = New System.Drawing.Size(761, 369)
        Me.pnlClient.TabIndex = 1
        '
        'dgvView
        '
        Me.dgvView.AllowUserToAddRows = False
        Me.dgvView.AllowUserToOrderColumns = True
        Me.dgvView.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CategoryColumn, Me.BudgetObjectColumn, Me.CurrentMonthColumn, Me.PreviousMonthColumn, Me.SameMonthLastYearColumn, Me.MonthOverMonthColumn, Me.YearOverYearColumn})
        Me.dgvView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvView.isMergeModel = False
        Me.dgvView.Location = New System.Drawing.Point(0, 0)
        Me.dgvView.MergeColumnNames = CType(resources.GetObject("dgvView.MergeColumnNames"), System.Collections.Generic.List(Of String))
        Me.dgvView.Name = "dgvView"
        Me.dgvView.RowTemplate.Height = 23
        Me.dgvView.ShowCellToolTips = False
        Me.dgvView.Size = New System.Drawing.Size(761, 369)
        Me.dgvView.TabIndex = 3
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.Label2)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 423)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(761, 40)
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
        'CurrentMonthColumn
        '
        Me.CurrentMonthColumn.DataPropertyName = "DAT31"
        Me.CurrentMonthColumn.HeaderText = "本月报销"
        Me.CurrentMonthColumn.Name = "col3"
        Me.CurrentMonthColumn.ReadOnly = True
        '
        'PreviousMonthColumn
        '
        Me.PreviousMonthColumn.DataPropertyName = "DAT32"
        Me.PreviousMonthColumn.HeaderText = "上月报销"
        Me.PreviousMonthColumn.Name = "col4"
        Me.PreviousMonthColumn.ReadOnly = True
        Me.PreviousMonthColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'SameMonthLastYearColumn
        '
        Me.SameMonthLastYearColumn.DataPropertyName = "DAT33"
        Me.SameMonthLastYearColumn.HeaderText = "同月报销"
        Me.SameMonthLastYearColumn.Name = "col5"
        Me.SameMonthLastYearColumn.ReadOnly = True
        Me.SameMonthLastYearColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'MonthOverMonthColumn
        '
        Me.MonthOverMonthColumn.DataPropertyName = "DATH"
        Me.MonthOverMonthColumn.HeaderText = "环比%"
        Me.MonthOverMonthColumn.Name = "dat6"
        Me.MonthOverMonthColumn.ReadOnly = True
        Me.MonthOverMonthColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'YearOverYearColumn
        '
        Me.YearOverYearColumn.DataPropertyName = "DATT"
        Me.YearOverYearColumn.HeaderText = "同比%"
        Me.YearOverYearColumn.Name = "col7"
        Me.YearOverYearColumn.ReadOnly = True
        Me.YearOverYearColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'ufrmYsgroup_Y
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.ClientSize = New System.Drawing.Size(761, 463)
        Me.Controls.Add(Me.pnlClient)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.pnlBottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "ufrmYsgroup_Y"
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
    Protected Friend dgvView As ufrmRepOne.RowMergeView
    Friend WithEvents btnCount As System.Windows.Forms.Button
    Friend WithEvents adtMain As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents DsMain As RALBETRA.dsLibrary
    Friend WithEvents OleDbCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CategoryColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BudgetObjectColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CurrentMonthColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PreviousMonthColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SameMonthLastYearColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MonthOverMonthColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YearOverYearColumn As System.Windows.Forms.DataGridViewTextBoxColumn
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BudgetBatchInitForm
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
        Me.pnlTop = New System.Windows.Forms.Panel()
        Me.lbTitle = New System.Windows.Forms.Label()
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.DepartmentEmployeeBox = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSav = New System.Windows.Forms.Button()
        Me.pnlClient = New System.Windows.Forms.Panel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.SpendingPrincipleCombo = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ControlMethodCombo = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtYSJE = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtYSBM = New System.Windows.Forms.TextBox()
        Me.txtYSKM = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pnlTop.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        Me.pnlClient.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.lbTitle)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(454, 43)
        Me.pnlTop.TabIndex = 1
        '
        'lbTitle
        '
        Me.lbTitle.AutoSize = True
        Me.lbTitle.Font = New System.Drawing.Font("宋体", 12.0!)
        Me.lbTitle.Location = New System.Drawing.Point(136, 14)
        Me.lbTitle.Name = "lbTitle"
        Me.lbTitle.Size = New System.Drawing.Size(152, 16)
        Me.lbTitle.TabIndex = 1
        Me.lbTitle.Text = "批量初始化部门预算"
        Me.lbTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlBottom
        '
        Me.pnlBottom.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlBottom.Controls.Add(Me.DepartmentEmployeeBox)
        Me.pnlBottom.Controls.Add(Me.Label1)
        Me.pnlBottom.Controls.Add(Me.btnCancel)
        Me.pnlBottom.Controls.Add(Me.btnSav)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 192)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(454, 37)
        Me.pnlBottom.TabIndex = 2
        '
        'DepartmentEmployeeBox
        '
        Me.DepartmentEmployeeBox.Location = New System.Drawing.Point(108, 6)
        Me.DepartmentEmployeeBox.Name = "DepartmentEmployeeBox"
        Me.DepartmentEmployeeBox.ReadOnly = True
        Me.DepartmentEmployeeBox.Size = New System.Drawing.Size(100, 23)
        Me.DepartmentEmployeeBox.TabIndex = 12
        Me.DepartmentEmployeeBox.TabStop = False
        Me.DepartmentEmployeeBox.Tag = "0"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 14)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "默认挑选范围*"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Location = New System.Drawing.Point(347, 6)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(76, 25)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "退出"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSav
        '
        Me.btnSav.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSav.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSav.Location = New System.Drawing.Point(235, 6)
        Me.btnSav.Name = "btnSav"
        Me.btnSav.Size = New System.Drawing.Size(106, 25)
        Me.btnSav.TabIndex = 0
        Me.btnSav.Text = "保存"
        Me.btnSav.UseVisualStyleBackColor = True
        '
        'pnlClient
        '
        Me.pnlClient.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlClient.Controls.Add(Me.Label13)
        Me.pnlClient.Controls.Add(Me.Label14)
        Me.pnlClient.Controls.Add(Me.Label12)
        Me.pnlClient.Controls.Add(Me.Label11)
        Me.pnlClient.Controls.Add(Me.Label9)
        Me.pnlClient.Controls.Add(Me.Label10)
        Me.pnlClient.Controls.Add(Me.Label8)
        Me.pnlClient.Controls.Add(Me.SpendingPrincipleCombo)
        Me.pnlClient.Controls.Add(Me.Label7)
        Me.pnlClient.Controls.Add(Me.Label6)
        Me.pnlClient.Controls.Add(Me.ControlMethodCombo)
        Me.pnlClient.Controls.Add(Me.Label5)
        Me.pnlClient.Controls.Add(Me.txtYSJE)
        Me.pnlClient.Controls.Add(Me.Label4)
        Me.pnlClient.Controls.Add(Me.txtYSBM)
        Me.pnlClient.Controls.Add(Me.txtYSKM)
        Me.pnlClient.Controls.Add(Me.Label3)
        Me.pnlClient.Controls.Add(Me.Label2)
        Me.pnlClient.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlClient.Location = New System.Drawing.Point(0, 43)
        Me.pnlClient.Name = "pnlClient"
        Me.pnlClient.Size = New System.Drawing.Size(454, 149)
        Me.pnlClient.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label13.ForeColor = System.Drawing.Color.IndianRed
        Me.Label13.Location = New System.Drawing.Point(285, 126)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(131, 12)
        Me.Label13.TabIndex = 17
        Me.Label13.Text = "用不得超过总预算的10%"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label14.ForeColor = System.Drawing.Color.IndianRed
        Me.Label14.Location = New System.Drawing.Point(214, 114)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(233, 12)
        Me.Label14.TabIndex = 16
        Me.Label14.Text = "遵守10%原则:即最后三个月每个月预算的使"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label12.ForeColor = System.Drawing.Color.IndianRed
        Me.Label12.Location = New System.Drawing.Point(286, 99)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(71, 12)
        Me.Label12.TabIndex = 15
        Me.Label12.Text = "总预算的55%"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label11.ForeColor = System.Drawing.Color.IndianRed
        Me.Label11.Location = New System.Drawing.Point(215, 87)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(233, 12)
        Me.Label11.TabIndex = 14
        Me.Label11.Text = "遵守55%原则:即下半年预算的使用不得超过"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label9.ForeColor = System.Drawing.Color.IndianRed
        Me.Label9.Location = New System.Drawing.Point(291, 71)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(161, 12)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "因为预算尚未用完而突击使用"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label10.ForeColor = System.Drawing.Color.IndianRed
        Me.Label10.Location = New System.Drawing.Point(213, 57)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(239, 12)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "预算支出原则:用于控制预算责任单位在期末"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label8.ForeColor = System.Drawing.Color.IndianRed
        Me.Label8.Location = New System.Drawing.Point(291, 28)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(125, 12)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "和剩余预算的对比验证"
        '
        'SpendingPrincipleCombo
        '
        Me.SpendingPrincipleCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SpendingPrincipleCombo.FormattingEnabled = True
        Me.SpendingPrincipleCombo.Location = New System.Drawing.Point(108, 91)
        Me.SpendingPrincipleCombo.Name = "SpendingPrincipleCombo"
        Me.SpendingPrincipleCombo.Size = New System.Drawing.Size(101, 22)
        Me.SpendingPrincipleCombo.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 121)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(98, 14)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "预算控制方式:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label6.ForeColor = System.Drawing.Color.IndianRed
        Me.Label6.Location = New System.Drawing.Point(214, 13)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(227, 12)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "预算控制方式:用于费用报销时对报销金额"
        '
        'ControlMethodCombo
        '
        Me.ControlMethodCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ControlMethodCombo.FormattingEnabled = True
        Me.ControlMethodCombo.Location = New System.Drawing.Point(108, 117)
        Me.ControlMethodCombo.Name = "ControlMethodCombo"
        Me.ControlMethodCombo.Size = New System.Drawing.Size(101, 22)
        Me.ControlMethodCombo.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 95)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(98, 14)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "预算支出原则:"
        '
        'txtYSJE
        '
        Me.txtYSJE.Location = New System.Drawing.Point(108, 64)
        Me.txtYSJE.Name = "txtYSJE"
        Me.txtYSJE.Size = New System.Drawing.Size(100, 23)
        Me.txtYSJE.TabIndex = 0
        Me.txtYSJE.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 69)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(98, 14)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "默认预算金额:"
        '
        'txtYSBM
        '
        Me.txtYSBM.Enabled = False
        Me.txtYSBM.ForeColor = System.Drawing.Color.DodgerBlue
        Me.txtYSBM.Location = New System.Drawing.Point(108, 37)
        Me.txtYSBM.Name = "txtYSBM"
        Me.txtYSBM.Size = New System.Drawing.Size(100, 23)
        Me.txtYSBM.TabIndex = 3
        Me.txtYSBM.TabStop = False
        Me.txtYSBM.Text = "全体部门"
        '
        'txtYSKM
        '
        Me.txtYSKM.Location = New System.Drawing.Point(108, 10)
        Me.txtYSKM.Name = "txtYSKM"
        Me.txtYSKM.ReadOnly = True
        Me.txtYSKM.Size = New System.Drawing.Size(100, 23)
        Me.txtYSKM.TabIndex = 2
        Me.txtYSKM.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(36, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 14)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "预算对象:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(36, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 14)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "预算科目:"
        '
        'BudgetBatchInitForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.ClientSize = New System.Drawing.Size(454, 229)
        Me.Controls.Add(Me.pnlClient)
        Me.Controls.Add(Me.pnlBottom)
        Me.Controls.Add(Me.pnlTop)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BudgetBatchInitForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlBottom.PerformLayout()
        Me.pnlClient.ResumeLayout(False)
        Me.pnlClient.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents lbTitle As System.Windows.Forms.Label
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSav As System.Windows.Forms.Button
    Friend WithEvents pnlClient As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents SpendingPrincipleCombo As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ControlMethodCombo As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtYSJE As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtYSBM As System.Windows.Forms.TextBox
    Friend WithEvents txtYSKM As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DepartmentEmployeeBox As System.Windows.Forms.TextBox
End Class

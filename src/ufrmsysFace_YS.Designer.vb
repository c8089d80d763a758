<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ufrmsysFace_YS
    Inherits RALBETRA.ufrmBlank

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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ufrmsysFace_YS))
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.pnlClient = New System.Windows.Forms.Panel()
        Me.lvReport = New System.Windows.Forms.ListView()
        Me.col1 = New System.Windows.Forms.ColumnHeader()
        Me.col2 = New System.Windows.Forms.ColumnHeader()
        Me.col3 = New System.Windows.Forms.ColumnHeader()
        Me.col4 = New System.Windows.Forms.ColumnHeader()
        Me.col5 = New System.Windows.Forms.ColumnHeader()
        Me.col6 = New System.Windows.Forms.ColumnHeader()
        Me.col7 = New System.Windows.Forms.ColumnHeader()
        Me.btnSwich = New System.Windows.Forms.Button()
        Me.btnLck = New System.Windows.Forms.Button()
        Me.btnModpwd = New System.Windows.Forms.Button()
        Me.btnCCSQD = New System.Windows.Forms.Button()
        Me.btn61_BF = New System.Windows.Forms.Button()
        Me.btn43_YSTZ = New System.Windows.Forms.Button()
        Me.imgBig = New System.Windows.Forms.ImageList(Me.components)
        Me.btn42_YMJZ = New System.Windows.Forms.Button()
        Me.btn41_BXD = New System.Windows.Forms.Button()
        Me.btn32_YSBZ = New System.Windows.Forms.Button()
        Me.btn31_KM = New System.Windows.Forms.Button()
        Me.btn22_RY = New System.Windows.Forms.Button()
        Me.btn21_BM = New System.Windows.Forms.Button()
        Me.btn12_YSCS = New System.Windows.Forms.Button()
        Me.btn11_CSH = New System.Windows.Forms.Button()
        Me.btn_1CS = New System.Windows.Forms.Button()
        Me.btn_1QQ = New System.Windows.Forms.Button()
        Me.btn_1LRF = New System.Windows.Forms.Button()
        Me.btn_1JC = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlMain.SuspendLayout()
        Me.pnlClient.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.Controls.Add(Me.pnlClient)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(1028, 746)
        Me.pnlMain.TabIndex = 1
        '
        'pnlClient
        '
        Me.pnlClient.BackgroundImage = CType(resources.GetObject("pnlClient.BackgroundImage"), System.Drawing.Image)
        Me.pnlClient.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlClient.Controls.Add(Me.Label1)
        Me.pnlClient.Controls.Add(Me.lvReport)
        Me.pnlClient.Controls.Add(Me.btnSwich)
        Me.pnlClient.Controls.Add(Me.btnLck)
        Me.pnlClient.Controls.Add(Me.btnModpwd)
        Me.pnlClient.Controls.Add(Me.btnCCSQD)
        Me.pnlClient.Controls.Add(Me.btn61_BF)
        Me.pnlClient.Controls.Add(Me.btn43_YSTZ)
        Me.pnlClient.Controls.Add(Me.btn42_YMJZ)
        Me.pnlClient.Controls.Add(Me.btn41_BXD)
        Me.pnlClient.Controls.Add(Me.btn32_YSBZ)
        Me.pnlClient.Controls.Add(Me.btn31_KM)
        Me.pnlClient.Controls.Add(Me.btn22_RY)
        Me.pnlClient.Controls.Add(Me.btn21_BM)
        Me.pnlClient.Controls.Add(Me.btn12_YSCS)
        Me.pnlClient.Controls.Add(Me.btn11_CSH)
        Me.pnlClient.Controls.Add(Me.btn_1CS)
        Me.pnlClient.Controls.Add(Me.btn_1QQ)
        Me.pnlClient.Controls.Add(Me.btn_1LRF)
        Me.pnlClient.Controls.Add(Me.btn_1JC)
        Me.pnlClient.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlClient.Location = New System.Drawing.Point(0, 0)
        Me.pnlClient.Name = "pnlClient"
        Me.pnlClient.Size = New System.Drawing.Size(1028, 746)
        Me.pnlClient.TabIndex = 7
        '
        'lvReport
        '
        Me.lvReport.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.col1, Me.col2, Me.col3, Me.col4, Me.col5, Me.col6, Me.col7})
        Me.lvReport.Font = New System.Drawing.Font("宋体", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(135, Byte))
        Me.lvReport.FullRowSelect = True
        Me.lvReport.GridLines = True
        Me.lvReport.Location = New System.Drawing.Point(37, 362)
        Me.lvReport.MultiSelect = False
        Me.lvReport.Name = "lvReport"
        Me.lvReport.Size = New System.Drawing.Size(683, 264)
        Me.lvReport.TabIndex = 30
        Me.lvReport.UseCompatibleStateImageBehavior = False
        Me.lvReport.View = System.Windows.Forms.View.Details
        '
        'col1
        '
        Me.col1.Text = "序号"
        Me.col1.Width = 45
        '
        'col2
        '
        Me.col2.Text = "查询/报表名称"
        Me.col2.Width = 120
        '
        'col3
        '
        Me.col3.Text = "注释"
        Me.col3.Width = 295
        '
        'col4
        '
        Me.col4.Text = "属性"
        '
        'col5
        '
        Me.col5.Text = "操作"
        '
        'col6
        '
        Me.col6.Text = "更新日期"
        Me.col6.Width = 98
        '
        'col7
        '
        Me.col7.Text = "Event"
        Me.col7.Width = 0
        '
        'btnSwich
        '
        Me.btnSwich.BackColor = System.Drawing.Color.Transparent
        Me.btnSwich.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSwich.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSwich.FlatAppearance.BorderSize = 0
        Me.btnSwich.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSwich.Font = New System.Drawing.Font("宋体", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnSwich.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnSwich.ImageIndex = 0
        Me.btnSwich.Location = New System.Drawing.Point(20, 0)
        Me.btnSwich.Name = "btnSwich"
        Me.btnSwich.Size = New System.Drawing.Size(96, 61)
        Me.btnSwich.TabIndex = 29
        Me.btnSwich.TabStop = False
        Me.btnSwich.Text = "切换用户"
        Me.btnSwich.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.btnSwich.UseVisualStyleBackColor = False
        '
        'btnLck
        '
        Me.btnLck.BackColor = System.Drawing.Color.Transparent
        Me.btnLck.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnLck.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLck.FlatAppearance.BorderSize = 0
        Me.btnLck.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLck.Font = New System.Drawing.Font("宋体", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnLck.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnLck.ImageIndex = 0
        Me.btnLck.Location = New System.Drawing.Point(122, 0)
        Me.btnLck.Name = "btnLck"
        Me.btnLck.Size = New System.Drawing.Size(96, 61)
        Me.btnLck.TabIndex = 28
        Me.btnLck.TabStop = False
        Me.btnLck.Text = "锁定屏幕"
        Me.btnLck.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.btnLck.UseVisualStyleBackColor = False
        '
        'btnModpwd
        '
        Me.btnModpwd.BackColor = System.Drawing.Color.Transparent
        Me.btnModpwd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnModpwd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnModpwd.FlatAppearance.BorderSize = 0
        Me.btnModpwd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnModpwd.Font = New System.Drawing.Font("宋体", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnModpwd.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnModpwd.ImageIndex = 0
        Me.btnModpwd.Location = New System.Drawing.Point(224, 0)
        Me.btnModpwd.Name = "btnModpwd"
        Me.btnModpwd.Size = New System.Drawing.Size(96, 61)
        Me.btnModpwd.TabIndex = 27
        Me.btnModpwd.TabStop = False
        Me.btnModpwd.Text = "修改密码"
        Me.btnModpwd.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.btnModpwd.UseVisualStyleBackColor = False
        '
        'btnCCSQD
        '
        Me.btnCCSQD.BackColor = System.Drawing.Color.White
        Me.btnCCSQD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCCSQD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCCSQD.FlatAppearance.BorderSize = 0
        Me.btnCCSQD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCCSQD.Font = New System.Drawing.Font("宋体", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnCCSQD.ForeColor = System.Drawing.Color.Blue
        Me.btnCCSQD.Image = CType(resources.GetObject("btnCCSQD.Image"), System.Drawing.Image)
        Me.btnCCSQD.Location = New System.Drawing.Point(833, 586)
        Me.btnCCSQD.Name = "btnCCSQD"
        Me.btnCCSQD.Size = New System.Drawing.Size(96, 64)
        Me.btnCCSQD.TabIndex = 24
        Me.btnCCSQD.TabStop = False
        Me.btnCCSQD.Tag = "170130"
        Me.btnCCSQD.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.btnCCSQD.UseVisualStyleBackColor = False
        Me.btnCCSQD.Visible = False
        '
        'btn61_BF
        '
        Me.btn61_BF.BackColor = System.Drawing.Color.Transparent
        Me.btn61_BF.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn61_BF.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn61_BF.FlatAppearance.BorderSize = 0
        Me.btn61_BF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn61_BF.Font = New System.Drawing.Font("宋体", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btn61_BF.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn61_BF.ImageIndex = 0
        Me.btn61_BF.Location = New System.Drawing.Point(326, 0)
        Me.btn61_BF.Name = "btn61_BF"
        Me.btn61_BF.Size = New System.Drawing.Size(96, 61)
        Me.btn61_BF.TabIndex = 23
        Me.btn61_BF.TabStop = False
        Me.btn61_BF.Text = "备份与恢复"
        Me.btn61_BF.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.btn61_BF.UseVisualStyleBackColor = False
        '
        'btn43_YSTZ
        '
        Me.btn43_YSTZ.BackColor = System.Drawing.Color.White
        Me.btn43_YSTZ.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn43_YSTZ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn43_YSTZ.FlatAppearance.BorderSize = 0
        Me.btn43_YSTZ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn43_YSTZ.Font = New System.Drawing.Font("宋体", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btn43_YSTZ.ForeColor = System.Drawing.Color.Blue
        Me.btn43_YSTZ.ImageIndex = 9
        Me.btn43_YSTZ.ImageList = Me.imgBig
        Me.btn43_YSTZ.Location = New System.Drawing.Point(624, 234)
        Me.btn43_YSTZ.Name = "btn43_YSTZ"
        Me.btn43_YSTZ.Size = New System.Drawing.Size(96, 64)
        Me.btn43_YSTZ.TabIndex = 18
        Me.btn43_YSTZ.TabStop = False
        Me.btn43_YSTZ.Tag = "250022"
        Me.btn43_YSTZ.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.btn43_YSTZ.UseVisualStyleBackColor = False
        '
        'imgBig
        '
        Me.imgBig.ImageStream = CType(resources.GetObject("imgBig.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgBig.TransparentColor = System.Drawing.Color.Red
        Me.imgBig.Images.SetKeyName(0, "ICON11.png")
        Me.imgBig.Images.SetKeyName(1, "btn11.jpg")
        Me.imgBig.Images.SetKeyName(2, "btn12.jpg")
        Me.imgBig.Images.SetKeyName(3, "btn21.jpg")
        Me.imgBig.Images.SetKeyName(4, "btn22.jpg")
        Me.imgBig.Images.SetKeyName(5, "btn31.jpg")
        Me.imgBig.Images.SetKeyName(6, "btn32.jpg")
        Me.imgBig.Images.SetKeyName(7, "btn41.jpg")
        Me.imgBig.Images.SetKeyName(8, "btn42.jpg")
        Me.imgBig.Images.SetKeyName(9, "btn43.jpg")
        Me.imgBig.Images.SetKeyName(10, "btn51.jpg")
        Me.imgBig.Images.SetKeyName(11, "btn52.jpg")
        Me.imgBig.Images.SetKeyName(12, "btn53.jpg")
        Me.imgBig.Images.SetKeyName(13, "btn61.jpg")
        '
        'btn42_YMJZ
        '
        Me.btn42_YMJZ.BackColor = System.Drawing.Color.White
        Me.btn42_YMJZ.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn42_YMJZ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn42_YMJZ.FlatAppearance.BorderSize = 0
        Me.btn42_YMJZ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn42_YMJZ.Font = New System.Drawing.Font("宋体", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btn42_YMJZ.ForeColor = System.Drawing.Color.Blue
        Me.btn42_YMJZ.ImageIndex = 8
        Me.btn42_YMJZ.ImageList = Me.imgBig
        Me.btn42_YMJZ.Location = New System.Drawing.Point(472, 234)
        Me.btn42_YMJZ.Name = "btn42_YMJZ"
        Me.btn42_YMJZ.Size = New System.Drawing.Size(96, 64)
        Me.btn42_YMJZ.TabIndex = 17
        Me.btn42_YMJZ.TabStop = False
        Me.btn42_YMJZ.Tag = "250023"
        Me.btn42_YMJZ.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.btn42_YMJZ.UseVisualStyleBackColor = False
        '
        'btn41_BXD
        '
        Me.btn41_BXD.BackColor = System.Drawing.Color.White
        Me.btn41_BXD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn41_BXD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn41_BXD.FlatAppearance.BorderSize = 0
        Me.btn41_BXD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn41_BXD.Font = New System.Drawing.Font("宋体", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btn41_BXD.ForeColor = System.Drawing.Color.Blue
        Me.btn41_BXD.ImageIndex = 7
        Me.btn41_BXD.ImageList = Me.imgBig
        Me.btn41_BXD.Location = New System.Drawing.Point(316, 234)
        Me.btn41_BXD.Name = "btn41_BXD"
        Me.btn41_BXD.Size = New System.Drawing.Size(96, 64)
        Me.btn41_BXD.TabIndex = 16
        Me.btn41_BXD.TabStop = False
        Me.btn41_BXD.Tag = "250021"
        Me.btn41_BXD.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.btn41_BXD.UseVisualStyleBackColor = False
        '
        'btn32_YSBZ
        '
        Me.btn32_YSBZ.BackColor = System.Drawing.Color.White
        Me.btn32_YSBZ.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn32_YSBZ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn32_YSBZ.FlatAppearance.BorderSize = 0
        Me.btn32_YSBZ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn32_YSBZ.Font = New System.Drawing.Font("宋体", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btn32_YSBZ.ForeColor = System.Drawing.Color.Blue
        Me.btn32_YSBZ.ImageIndex = 6
        Me.btn32_YSBZ.ImageList = Me.imgBig
        Me.btn32_YSBZ.Location = New System.Drawing.Point(167, 234)
        Me.btn32_YSBZ.Name = "btn32_YSBZ"
        Me.btn32_YSBZ.Size = New System.Drawing.Size(96, 64)
        Me.btn32_YSBZ.TabIndex = 15
        Me.btn32_YSBZ.TabStop = False
        Me.btn32_YSBZ.Tag = "250030"
        Me.btn32_YSBZ.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.btn32_YSBZ.UseVisualStyleBackColor = False
        '
        'btn31_KM
        '
        Me.btn31_KM.BackColor = System.Drawing.Color.White
        Me.btn31_KM.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn31_KM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn31_KM.FlatAppearance.BorderSize = 0
        Me.btn31_KM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn31_KM.Font = New System.Drawing.Font("宋体", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btn31_KM.ForeColor = System.Drawing.Color.Blue
        Me.btn31_KM.ImageIndex = 5
        Me.btn31_KM.ImageList = Me.imgBig
        Me.btn31_KM.Location = New System.Drawing.Point(20, 234)
        Me.btn31_KM.Name = "btn31_KM"
        Me.btn31_KM.Size = New System.Drawing.Size(96, 64)
        Me.btn31_KM.TabIndex = 14
        Me.btn31_KM.TabStop = False
        Me.btn31_KM.Tag = "250020"
        Me.btn31_KM.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.btn31_KM.UseVisualStyleBackColor = False
        '
        'btn22_RY
        '
        Me.btn22_RY.BackColor = System.Drawing.Color.White
        Me.btn22_RY.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn22_RY.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn22_RY.FlatAppearance.BorderSize = 0
        Me.btn22_RY.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn22_RY.Font = New System.Drawing.Font("宋体", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btn22_RY.ForeColor = System.Drawing.Color.Blue
        Me.btn22_RY.ImageIndex = 4
        Me.btn22_RY.ImageList = Me.imgBig
        Me.btn22_RY.Location = New System.Drawing.Point(472, 128)
        Me.btn22_RY.Name = "btn22_RY"
        Me.btn22_RY.Size = New System.Drawing.Size(96, 64)
        Me.btn22_RY.TabIndex = 12
        Me.btn22_RY.TabStop = False
        Me.btn22_RY.Tag = "170101"
        Me.btn22_RY.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.btn22_RY.UseVisualStyleBackColor = False
        '
        'btn21_BM
        '
        Me.btn21_BM.BackColor = System.Drawing.Color.White
        Me.btn21_BM.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn21_BM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn21_BM.FlatAppearance.BorderSize = 0
        Me.btn21_BM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn21_BM.Font = New System.Drawing.Font("宋体", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btn21_BM.ForeColor = System.Drawing.Color.Blue
        Me.btn21_BM.ImageIndex = 3
        Me.btn21_BM.ImageList = Me.imgBig
        Me.btn21_BM.Location = New System.Drawing.Point(316, 128)
        Me.btn21_BM.Name = "btn21_BM"
        Me.btn21_BM.Size = New System.Drawing.Size(96, 64)
        Me.btn21_BM.TabIndex = 11
        Me.btn21_BM.TabStop = False
        Me.btn21_BM.Tag = "170100"
        Me.btn21_BM.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.btn21_BM.UseVisualStyleBackColor = False
        '
        'btn12_YSCS
        '
        Me.btn12_YSCS.BackColor = System.Drawing.Color.White
        Me.btn12_YSCS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn12_YSCS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn12_YSCS.FlatAppearance.BorderSize = 0
        Me.btn12_YSCS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn12_YSCS.Font = New System.Drawing.Font("宋体", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btn12_YSCS.ForeColor = System.Drawing.Color.Blue
        Me.btn12_YSCS.ImageIndex = 2
        Me.btn12_YSCS.ImageList = Me.imgBig
        Me.btn12_YSCS.Location = New System.Drawing.Point(167, 128)
        Me.btn12_YSCS.Name = "btn12_YSCS"
        Me.btn12_YSCS.Size = New System.Drawing.Size(96, 64)
        Me.btn12_YSCS.TabIndex = 10
        Me.btn12_YSCS.TabStop = False
        Me.btn12_YSCS.Tag = "220009"
        Me.btn12_YSCS.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.btn12_YSCS.UseVisualStyleBackColor = False
        '
        'btn11_CSH
        '
        Me.btn11_CSH.BackColor = System.Drawing.Color.White
        Me.btn11_CSH.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn11_CSH.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn11_CSH.FlatAppearance.BorderSize = 0
        Me.btn11_CSH.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn11_CSH.Font = New System.Drawing.Font("宋体", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btn11_CSH.ForeColor = System.Drawing.Color.Blue
        Me.btn11_CSH.ImageIndex = 1
        Me.btn11_CSH.ImageList = Me.imgBig
        Me.btn11_CSH.Location = New System.Drawing.Point(14, 128)
        Me.btn11_CSH.Name = "btn11_CSH"
        Me.btn11_CSH.Size = New System.Drawing.Size(96, 64)
        Me.btn11_CSH.TabIndex = 0
        Me.btn11_CSH.TabStop = False
        Me.btn11_CSH.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.btn11_CSH.UseVisualStyleBackColor = False
        '
        'btn_1CS
        '
        Me.btn_1CS.BackColor = System.Drawing.Color.Transparent
        Me.btn_1CS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_1CS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_1CS.FlatAppearance.BorderSize = 0
        Me.btn_1CS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_1CS.Font = New System.Drawing.Font("宋体", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btn_1CS.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn_1CS.Location = New System.Drawing.Point(888, 0)
        Me.btn_1CS.Name = "btn_1CS"
        Me.btn_1CS.Size = New System.Drawing.Size(84, 61)
        Me.btn_1CS.TabIndex = 9
        Me.btn_1CS.TabStop = False
        Me.btn_1CS.Text = "相关资讯"
        Me.btn_1CS.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_1CS.UseVisualStyleBackColor = False
        '
        'btn_1QQ
        '
        Me.btn_1QQ.BackColor = System.Drawing.Color.Transparent
        Me.btn_1QQ.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_1QQ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_1QQ.FlatAppearance.BorderSize = 0
        Me.btn_1QQ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_1QQ.Font = New System.Drawing.Font("宋体", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btn_1QQ.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn_1QQ.Location = New System.Drawing.Point(799, 0)
        Me.btn_1QQ.Name = "btn_1QQ"
        Me.btn_1QQ.Size = New System.Drawing.Size(85, 61)
        Me.btn_1QQ.TabIndex = 8
        Me.btn_1QQ.TabStop = False
        Me.btn_1QQ.Text = "在线支持"
        Me.btn_1QQ.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_1QQ.UseVisualStyleBackColor = False
        '
        'btn_1LRF
        '
        Me.btn_1LRF.BackColor = System.Drawing.Color.Transparent
        Me.btn_1LRF.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_1LRF.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_1LRF.FlatAppearance.BorderSize = 0
        Me.btn_1LRF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_1LRF.Font = New System.Drawing.Font("宋体", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btn_1LRF.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn_1LRF.Location = New System.Drawing.Point(712, 0)
        Me.btn_1LRF.Name = "btn_1LRF"
        Me.btn_1LRF.Size = New System.Drawing.Size(81, 61)
        Me.btn_1LRF.TabIndex = 7
        Me.btn_1LRF.TabStop = False
        Me.btn_1LRF.Text = "意见反馈"
        Me.btn_1LRF.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_1LRF.UseVisualStyleBackColor = False
        '
        'btn_1JC
        '
        Me.btn_1JC.BackColor = System.Drawing.Color.Transparent
        Me.btn_1JC.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_1JC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_1JC.FlatAppearance.BorderSize = 0
        Me.btn_1JC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_1JC.Font = New System.Drawing.Font("宋体", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btn_1JC.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn_1JC.Location = New System.Drawing.Point(614, 0)
        Me.btn_1JC.Name = "btn_1JC"
        Me.btn_1JC.Size = New System.Drawing.Size(92, 61)
        Me.btn_1JC.TabIndex = 5
        Me.btn_1JC.TabStop = False
        Me.btn_1JC.Text = "教程下载"
        Me.btn_1JC.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_1JC.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(761, 564)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(248, 13)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "若需要出差申请及借款功能,可下载增强版"
        '
        'ufrmsysFace_YS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.pnlMain)
        Me.Name = "ufrmsysFace_YS"
        Me.pnlMain.ResumeLayout(False)
        Me.pnlClient.ResumeLayout(False)
        Me.pnlClient.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents imgBig As System.Windows.Forms.ImageList
    Friend WithEvents pnlClient As System.Windows.Forms.Panel
    Friend WithEvents btn_1JC As System.Windows.Forms.Button
    Friend WithEvents btn_1CS As System.Windows.Forms.Button
    Friend WithEvents btn_1QQ As System.Windows.Forms.Button
    Friend WithEvents btn_1LRF As System.Windows.Forms.Button
    Friend WithEvents btn11_CSH As System.Windows.Forms.Button
    Friend WithEvents btn41_BXD As System.Windows.Forms.Button
    Friend WithEvents btn32_YSBZ As System.Windows.Forms.Button
    Friend WithEvents btn31_KM As System.Windows.Forms.Button
    Friend WithEvents btn22_RY As System.Windows.Forms.Button
    Friend WithEvents btn21_BM As System.Windows.Forms.Button
    Friend WithEvents btn12_YSCS As System.Windows.Forms.Button
    Friend WithEvents btn42_YMJZ As System.Windows.Forms.Button
    Friend WithEvents btn43_YSTZ As System.Windows.Forms.Button
    Friend WithEvents btn61_BF As System.Windows.Forms.Button
    Friend WithEvents btnCCSQD As System.Windows.Forms.Button
    Friend WithEvents btnSwich As System.Windows.Forms.Button
    Friend WithEvents btnLck As System.Windows.Forms.Button
    Friend WithEvents btnModpwd As System.Windows.Forms.Button
    Friend WithEvents lvReport As System.Windows.Forms.ListView
    Friend WithEvents col1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents col2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents col3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents col4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents col5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents col6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents col7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frmmain
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。    
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frmmain))
        Me.OFD1 = New System.Windows.Forms.OpenFileDialog()
        Me.tip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Btnleft = New System.Windows.Forms.Button()
        Me.btnset = New System.Windows.Forms.Button()
        Me.Bn = New System.Windows.Forms.Button()
        Me.btns = New System.Windows.Forms.Button()
        Me.btno = New System.Windows.Forms.Button()
        Me.btnx = New System.Windows.Forms.Button()
        Me.lbl2 = New System.Windows.Forms.Button()
        Me.Tbr1 = New System.Windows.Forms.TrackBar()
        Me.Pal1 = New System.Windows.Forms.Panel()
        Me.btn2 = New System.Windows.Forms.Button()
        Me.Pic1 = New System.Windows.Forms.PictureBox()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.rc = New System.ComponentModel.BackgroundWorker()
        Me.FlSave = New System.ComponentModel.BackgroundWorker()
        Me.cms = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsm1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.美丽的花默认ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.淡雅蓝ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmr1 = New System.Windows.Forms.Timer(Me.components)
        Me.Tmr2 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Notify = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.Context1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.已启用自动升级ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.官方网站ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.官方微博ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.新浪微博ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.腾讯ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.官方论坛ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.赞助DonateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.关于ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Pal2 = New System.Windows.Forms.Panel()
        CType(Me.Tbr1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pal1.SuspendLayout()
        CType(Me.Pic1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cms.SuspendLayout()
        Me.Context1.SuspendLayout()
        Me.Pal2.SuspendLayout()
        Me.SuspendLayout()
        '
        'OFD1
        '
        Me.OFD1.DefaultExt = "jpg"
        Me.OFD1.Filter = resources.GetString("OFD1.Filter")
        '
        'tip
        '
        Me.tip.AutoPopDelay = 5000
        Me.tip.InitialDelay = 500
        Me.tip.ReshowDelay = 100
        Me.tip.ShowAlways = True
        Me.tip.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.tip.ToolTipTitle = "按F1查看帮助。"
        '
        'Btnleft
        '
        Me.Btnleft.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Btnleft.BackColor = System.Drawing.Color.Transparent
        Me.Btnleft.BackgroundImage = CType(resources.GetObject("Btnleft.BackgroundImage"), System.Drawing.Image)
        Me.Btnleft.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Btnleft.FlatAppearance.BorderSize = 0
        Me.Btnleft.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Btnleft.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Btnleft.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btnleft.Location = New System.Drawing.Point(522, 0)
        Me.Btnleft.Margin = New System.Windows.Forms.Padding(0)
        Me.Btnleft.Name = "Btnleft"
        Me.Btnleft.Size = New System.Drawing.Size(78, 66)
        Me.Btnleft.TabIndex = 14
        Me.tip.SetToolTip(Me.Btnleft, "上一张(左箭头、上箭头、Page Up)")
        Me.Btnleft.UseVisualStyleBackColor = False
        '
        'btnset
        '
        Me.btnset.BackColor = System.Drawing.Color.Transparent
        Me.btnset.BackgroundImage = CType(resources.GetObject("btnset.BackgroundImage"), System.Drawing.Image)
        Me.btnset.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnset.FlatAppearance.BorderSize = 0
        Me.btnset.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnset.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnset.Location = New System.Drawing.Point(4, 0)
        Me.btnset.Margin = New System.Windows.Forms.Padding(4, 4, 0, 4)
        Me.btnset.Name = "btnset"
        Me.btnset.Size = New System.Drawing.Size(66, 66)
        Me.btnset.TabIndex = 15
        Me.tip.SetToolTip(Me.btnset, "更多")
        Me.btnset.UseVisualStyleBackColor = False
        '
        'Bn
        '
        Me.Bn.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Bn.BackColor = System.Drawing.Color.Transparent
        Me.Bn.BackgroundImage = CType(resources.GetObject("Bn.BackgroundImage"), System.Drawing.Image)
        Me.Bn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Bn.FlatAppearance.BorderSize = 0
        Me.Bn.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Bn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Bn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Bn.Location = New System.Drawing.Point(600, 0)
        Me.Bn.Margin = New System.Windows.Forms.Padding(0)
        Me.Bn.Name = "Bn"
        Me.Bn.Size = New System.Drawing.Size(78, 66)
        Me.Bn.TabIndex = 12
        Me.tip.SetToolTip(Me.Bn, "下一张(右箭头、下箭头、Page Down)")
        Me.Bn.UseVisualStyleBackColor = False
        '
        'btns
        '
        Me.btns.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btns.BackColor = System.Drawing.Color.Transparent
        Me.btns.BackgroundImage = CType(resources.GetObject("btns.BackgroundImage"), System.Drawing.Image)
        Me.btns.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btns.FlatAppearance.BorderSize = 0
        Me.btns.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btns.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btns.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btns.Location = New System.Drawing.Point(1130, 0)
        Me.btns.Margin = New System.Windows.Forms.Padding(0, 4, 4, 4)
        Me.btns.Name = "btns"
        Me.btns.Size = New System.Drawing.Size(66, 66)
        Me.btns.TabIndex = 10
        Me.tip.SetToolTip(Me.btns, "悬停：智能概览（鸟瞰图）" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "左击：缩放" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "右击：实际大小")
        Me.btns.UseVisualStyleBackColor = False
        '
        'btno
        '
        Me.btno.BackColor = System.Drawing.Color.Transparent
        Me.btno.BackgroundImage = CType(resources.GetObject("btno.BackgroundImage"), System.Drawing.Image)
        Me.btno.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btno.FlatAppearance.BorderSize = 0
        Me.btno.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btno.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btno.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btno.Location = New System.Drawing.Point(70, 0)
        Me.btno.Margin = New System.Windows.Forms.Padding(0)
        Me.btno.Name = "btno"
        Me.btno.Size = New System.Drawing.Size(66, 66)
        Me.btno.TabIndex = 9
        Me.tip.SetToolTip(Me.btno, "打开图片 (Ctrl + O)")
        Me.btno.UseVisualStyleBackColor = False
        '
        'btnx
        '
        Me.btnx.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnx.BackColor = System.Drawing.Color.Transparent
        Me.btnx.BackgroundImage = CType(resources.GetObject("btnx.BackgroundImage"), System.Drawing.Image)
        Me.btnx.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnx.FlatAppearance.BorderSize = 0
        Me.btnx.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnx.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnx.Location = New System.Drawing.Point(1064, 0)
        Me.btnx.Margin = New System.Windows.Forms.Padding(0)
        Me.btnx.Name = "btnx"
        Me.btnx.Size = New System.Drawing.Size(66, 66)
        Me.btnx.TabIndex = 6
        Me.tip.SetToolTip(Me.btnx, "左击：向左旋转90°" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "右击：向右旋转90° ")
        Me.btnx.UseVisualStyleBackColor = False
        '
        'lbl2
        '
        Me.lbl2.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lbl2.AutoEllipsis = True
        Me.lbl2.BackColor = System.Drawing.SystemColors.ControlDark
        Me.lbl2.FlatAppearance.BorderSize = 0
        Me.lbl2.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.ControlDark
        Me.lbl2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl2.Font = New System.Drawing.Font("Microsoft YaHei UI Light", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbl2.ForeColor = System.Drawing.SystemColors.Window
        Me.lbl2.Location = New System.Drawing.Point(548, 419)
        Me.lbl2.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(243, 66)
        Me.lbl2.TabIndex = 16
        Me.lbl2.Text = "长图模式"
        Me.lbl2.UseVisualStyleBackColor = False
        '
        'Tbr1
        '
        Me.Tbr1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Tbr1.AutoSize = False
        Me.Tbr1.LargeChange = 10
        Me.Tbr1.Location = New System.Drawing.Point(1210, 291)
        Me.Tbr1.Margin = New System.Windows.Forms.Padding(4)
        Me.Tbr1.Maximum = 200
        Me.Tbr1.Minimum = 1
        Me.Tbr1.Name = "Tbr1"
        Me.Tbr1.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.Tbr1.Size = New System.Drawing.Size(48, 225)
        Me.Tbr1.TabIndex = 1
        Me.Tbr1.TabStop = False
        Me.Tbr1.TickFrequency = 50
        Me.Tbr1.Value = 100
        Me.Tbr1.Visible = False
        '
        'Pal1
        '
        Me.Pal1.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Pal1.Controls.Add(Me.btn2)
        Me.Pal1.Controls.Add(Me.Pic1)
        Me.Pal1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pal1.Location = New System.Drawing.Point(0, 0)
        Me.Pal1.Margin = New System.Windows.Forms.Padding(4)
        Me.Pal1.Name = "Pal1"
        Me.Pal1.Size = New System.Drawing.Size(1338, 582)
        Me.Pal1.TabIndex = 0
        '
        'btn2
        '
        Me.btn2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn2.Location = New System.Drawing.Point(4, 627)
        Me.btn2.Margin = New System.Windows.Forms.Padding(4)
        Me.btn2.Name = "btn2"
        Me.btn2.Size = New System.Drawing.Size(134, 76)
        Me.btn2.TabIndex = 6
        Me.btn2.Text = "刷新"
        Me.btn2.UseVisualStyleBackColor = True
        Me.btn2.Visible = False
        '
        'Pic1
        '
        Me.Pic1.BackColor = System.Drawing.Color.Transparent
        Me.Pic1.ErrorImage = Nothing
        Me.Pic1.Image = CType(resources.GetObject("Pic1.Image"), System.Drawing.Image)
        Me.Pic1.InitialImage = CType(resources.GetObject("Pic1.InitialImage"), System.Drawing.Image)
        Me.Pic1.Location = New System.Drawing.Point(121, 55)
        Me.Pic1.Margin = New System.Windows.Forms.Padding(4)
        Me.Pic1.Name = "Pic1"
        Me.Pic1.Size = New System.Drawing.Size(1341, 472)
        Me.Pic1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic1.TabIndex = 1
        Me.Pic1.TabStop = False
        '
        'rc
        '
        '
        'FlSave
        '
        '
        'cms
        '
        Me.cms.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cms.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsm1})
        Me.cms.Name = "cms"
        Me.cms.Size = New System.Drawing.Size(166, 34)
        '
        'tsm1
        '
        Me.tsm1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.美丽的花默认ToolStripMenuItem, Me.淡雅蓝ToolStripMenuItem})
        Me.tsm1.Name = "tsm1"
        Me.tsm1.Size = New System.Drawing.Size(165, 30)
        Me.tsm1.Text = "界面风格"
        '
        '美丽的花默认ToolStripMenuItem
        '
        Me.美丽的花默认ToolStripMenuItem.Name = "美丽的花默认ToolStripMenuItem"
        Me.美丽的花默认ToolStripMenuItem.Size = New System.Drawing.Size(237, 30)
        Me.美丽的花默认ToolStripMenuItem.Text = "美丽的花（默认）"
        '
        '淡雅蓝ToolStripMenuItem
        '
        Me.淡雅蓝ToolStripMenuItem.Name = "淡雅蓝ToolStripMenuItem"
        Me.淡雅蓝ToolStripMenuItem.Size = New System.Drawing.Size(237, 30)
        Me.淡雅蓝ToolStripMenuItem.Text = "淡雅蓝"
        '
        'tmr1
        '
        Me.tmr1.Enabled = True
        Me.tmr1.Interval = 6000
        '
        'Tmr2
        '
        Me.Tmr2.Interval = 3
        '
        'Notify
        '
        Me.Notify.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.Notify.Icon = CType(resources.GetObject("Notify.Icon"), System.Drawing.Icon)
        Me.Notify.Text = "Ultra Picture Viewer"
        '
        'Context1
        '
        Me.Context1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.Context1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.已启用自动升级ToolStripMenuItem, Me.官方网站ToolStripMenuItem, Me.官方微博ToolStripMenuItem, Me.官方论坛ToolStripMenuItem, Me.ToolStripSeparator1, Me.赞助DonateToolStripMenuItem, Me.关于ToolStripMenuItem})
        Me.Context1.Name = "Context1"
        Me.Context1.Size = New System.Drawing.Size(544, 190)
        '
        '已启用自动升级ToolStripMenuItem
        '
        Me.已启用自动升级ToolStripMenuItem.Enabled = False
        Me.已启用自动升级ToolStripMenuItem.Name = "已启用自动升级ToolStripMenuItem"
        Me.已启用自动升级ToolStripMenuItem.Size = New System.Drawing.Size(543, 30)
        Me.已启用自动升级ToolStripMenuItem.Text = "当前已是最新版本，关注官方微博可以更快地获得更新！"
        '
        '官方网站ToolStripMenuItem
        '
        Me.官方网站ToolStripMenuItem.Name = "官方网站ToolStripMenuItem"
        Me.官方网站ToolStripMenuItem.Size = New System.Drawing.Size(543, 30)
        Me.官方网站ToolStripMenuItem.Text = "官方网站(&W)"
        '
        '官方微博ToolStripMenuItem
        '
        Me.官方微博ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.新浪微博ToolStripMenuItem, Me.腾讯ToolStripMenuItem})
        Me.官方微博ToolStripMenuItem.Name = "官方微博ToolStripMenuItem"
        Me.官方微博ToolStripMenuItem.Size = New System.Drawing.Size(543, 30)
        Me.官方微博ToolStripMenuItem.Text = "官方微博(&O)"
        '
        '新浪微博ToolStripMenuItem
        '
        Me.新浪微博ToolStripMenuItem.Name = "新浪微博ToolStripMenuItem"
        Me.新浪微博ToolStripMenuItem.Size = New System.Drawing.Size(187, 30)
        Me.新浪微博ToolStripMenuItem.Text = "新浪微博(&S)"
        '
        '腾讯ToolStripMenuItem
        '
        Me.腾讯ToolStripMenuItem.Name = "腾讯ToolStripMenuItem"
        Me.腾讯ToolStripMenuItem.Size = New System.Drawing.Size(187, 30)
        Me.腾讯ToolStripMenuItem.Text = "腾讯微博(&T)"
        '
        '官方论坛ToolStripMenuItem
        '
        Me.官方论坛ToolStripMenuItem.Name = "官方论坛ToolStripMenuItem"
        Me.官方论坛ToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.官方论坛ToolStripMenuItem.Size = New System.Drawing.Size(543, 30)
        Me.官方论坛ToolStripMenuItem.Text = "官方论坛(&F)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(540, 6)
        '
        '赞助DonateToolStripMenuItem
        '
        Me.赞助DonateToolStripMenuItem.Name = "赞助DonateToolStripMenuItem"
        Me.赞助DonateToolStripMenuItem.Size = New System.Drawing.Size(543, 30)
        Me.赞助DonateToolStripMenuItem.Text = "赞助(&D)"
        '
        '关于ToolStripMenuItem
        '
        Me.关于ToolStripMenuItem.Name = "关于ToolStripMenuItem"
        Me.关于ToolStripMenuItem.Size = New System.Drawing.Size(543, 30)
        Me.关于ToolStripMenuItem.Text = "关于 赛科先锋超级看图(&A)"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 2000
        '
        'Pal2
        '
        Me.Pal2.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Pal2.BackColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(27, Byte), Integer))
        Me.Pal2.BackgroundImage = CType(resources.GetObject("Pal2.BackgroundImage"), System.Drawing.Image)
        Me.Pal2.Controls.Add(Me.Btnleft)
        Me.Pal2.Controls.Add(Me.btnset)
        Me.Pal2.Controls.Add(Me.Bn)
        Me.Pal2.Controls.Add(Me.btns)
        Me.Pal2.Controls.Add(Me.btno)
        Me.Pal2.Controls.Add(Me.btnx)
        Me.Pal2.Location = New System.Drawing.Point(69, 516)
        Me.Pal2.Margin = New System.Windows.Forms.Padding(4)
        Me.Pal2.MaximumSize = New System.Drawing.Size(1200, 66)
        Me.Pal2.MinimumSize = New System.Drawing.Size(0, 66)
        Me.Pal2.Name = "Pal2"
        Me.Pal2.Size = New System.Drawing.Size(1200, 66)
        Me.Pal2.TabIndex = 3
        '
        'Frmmain
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1338, 582)
        Me.Controls.Add(Me.Tbr1)
        Me.Controls.Add(Me.lbl2)
        Me.Controls.Add(Me.Pal2)
        Me.Controls.Add(Me.Pal1)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "location", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft YaHei UI", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = False
        Me.Location = My.MySettings.Default.location
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(139, 122)
        Me.Name = "Frmmain"
        Me.Text = "超级看图 极速版 - 请从任意位置拽入图片文件或URL"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.Tbr1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pal1.ResumeLayout(False)
        CType(Me.Pic1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cms.ResumeLayout(False)
        Me.Context1.ResumeLayout(False)
        Me.Pal2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Pal2 As System.Windows.Forms.Panel
    Friend WithEvents Tbr1 As System.Windows.Forms.TrackBar
    Friend WithEvents Pal1 As System.Windows.Forms.Panel
    Friend WithEvents OFD1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents tip As System.Windows.Forms.ToolTip
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents rc As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnx As System.Windows.Forms.Button
    Friend WithEvents FlSave As System.ComponentModel.BackgroundWorker
    Friend WithEvents btno As System.Windows.Forms.Button
    Friend WithEvents btns As System.Windows.Forms.Button
    Friend WithEvents Bn As System.Windows.Forms.Button
    Friend WithEvents cms As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsm1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 美丽的花默认ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 淡雅蓝ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmr1 As System.Windows.Forms.Timer
    Friend WithEvents Tmr2 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Notify As NotifyIcon
    Friend WithEvents btn2 As Button
    Friend WithEvents Btnleft As Button
    Friend WithEvents btnset As Button
    Friend WithEvents lbl2 As Button
    Friend WithEvents Context1 As ContextMenuStrip
    Friend WithEvents 已启用自动升级ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 官方论坛ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents 赞助DonateToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 官方微博ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 腾讯ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 官方网站ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer1 As Timer
    Friend WithEvents 关于ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Pic1 As PictureBox
    Friend WithEvents 新浪微博ToolStripMenuItem As ToolStripMenuItem
End Class

Namespace SQL内存释放器
Partial Class Form1
    Inherits System.Windows.Forms.Form

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.WebBrowser2 = New System.Windows.Forms.WebBrowser()
        Me.版本 = New System.Windows.Forms.Label()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.CheckBox开机启动SQL = New System.Windows.Forms.CheckBox()
        Me.CheckBox开机启动 = New System.Windows.Forms.CheckBox()
        Me.Button停止 = New System.Windows.Forms.Button()
        Me.Button暂停 = New System.Windows.Forms.Button()
        Me.Button启动 = New System.Windows.Forms.Button()
        Me.PictureBox停止 = New System.Windows.Forms.PictureBox()
        Me.PictureBox暂停 = New System.Windows.Forms.PictureBox()
        Me.PictureBox启动 = New System.Windows.Forms.PictureBox()
        Me.Timer检测启动 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox1释放间隔 = New System.Windows.Forms.TextBox()
        Me.ComboBox1版本 = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Labelsql内存 = New System.Windows.Forms.Label()
        Me.ProgressBarsql内存 = New System.Windows.Forms.ProgressBar()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label内存百分比 = New System.Windows.Forms.Label()
        Me.ProgressBar内存管理 = New System.Windows.Forms.ProgressBar()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox释放值 = New System.Windows.Forms.TextBox()
        Me.Button连接SQL = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.底状态 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.底注册码 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.底作者信息 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer释放 = New System.Windows.Forms.Timer(Me.components)
        Me.gg = New System.Windows.Forms.Label()
        Me.TextBox日志 = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Panel1_leftbj = New System.Windows.Forms.Panel()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.显示窗口ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.关闭软件ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer暂停软件 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBox_topleft = New System.Windows.Forms.PictureBox()
        Me.TopMiddle = New System.Windows.Forms.Panel()
        Me.titleico = New System.Windows.Forms.PictureBox()
        Me.formtitle = New System.Windows.Forms.Label()
        Me.PictureBox2_lx = New System.Windows.Forms.PictureBox()
        Me.Minimg = New System.Windows.Forms.PictureBox()
        Me.Maximg = New System.Windows.Forms.PictureBox()
        Me.Closeimg = New System.Windows.Forms.PictureBox()
        Me.PictureBox2_topRight = New System.Windows.Forms.PictureBox()
        Me.Panel1_Rightbj = New System.Windows.Forms.Panel()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox停止, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox暂停, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox启动, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.PictureBox_topleft, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TopMiddle.SuspendLayout()
        CType(Me.titleico, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2_lx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Minimg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Maximg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Closeimg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2_topRight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.WebBrowser2)
        Me.GroupBox1.Controls.Add(Me.版本)
        Me.GroupBox1.Controls.Add(Me.WebBrowser1)
        Me.GroupBox1.Controls.Add(Me.CheckBox开机启动SQL)
        Me.GroupBox1.Controls.Add(Me.CheckBox开机启动)
        Me.GroupBox1.Controls.Add(Me.Button停止)
        Me.GroupBox1.Controls.Add(Me.Button暂停)
        Me.GroupBox1.Controls.Add(Me.Button启动)
        Me.GroupBox1.Controls.Add(Me.PictureBox停止)
        Me.GroupBox1.Controls.Add(Me.PictureBox暂停)
        Me.GroupBox1.Controls.Add(Me.PictureBox启动)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 45)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(252, 97)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "SQL进程控制"
        '
        'WebBrowser2
        '
        Me.WebBrowser2.Location = New System.Drawing.Point(86, 16)
        Me.WebBrowser2.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser2.Name = "WebBrowser2"
        Me.WebBrowser2.Size = New System.Drawing.Size(20, 20)
        Me.WebBrowser2.TabIndex = 17
        Me.WebBrowser2.Visible = False
        '
        '版本
        '
        Me.版本.AutoSize = True
        Me.版本.Location = New System.Drawing.Point(154, 16)
        Me.版本.Name = "版本"
        Me.版本.Size = New System.Drawing.Size(23, 12)
        Me.版本.TabIndex = 7
        Me.版本.Text = "版本"
        Me.版本.Visible = False
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(8, 16)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(20, 23)
        Me.WebBrowser1.TabIndex = 6
        Me.WebBrowser1.Visible = False
        '
        'CheckBox开机启动SQL
        '
        Me.CheckBox开机启动SQL.AutoSize = True
        Me.CheckBox开机启动SQL.Location = New System.Drawing.Point(86, 77)
        Me.CheckBox开机启动SQL.Name = "CheckBox开机启动SQL"
        Me.CheckBox开机启动SQL.Size = New System.Drawing.Size(138, 16)
        Me.CheckBox开机启动SQL.TabIndex = 6
        Me.CheckBox开机启动SQL.Text = "检测SQL服务故障"
        Me.CheckBox开机启动SQL.UseVisualStyleBackColor = True
        '
        'CheckBox开机启动
        '
        Me.CheckBox开机启动.AutoSize = True
        Me.CheckBox开机启动.Location = New System.Drawing.Point(8, 77)
        Me.CheckBox开机启动.Name = "CheckBox开机启动"
        Me.CheckBox开机启动.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox开机启动.TabIndex = 5
        Me.CheckBox开机启动.Text = "开机启动"
        Me.CheckBox开机启动.UseVisualStyleBackColor = True
        '
        'Button停止
        '
        Me.Button停止.Location = New System.Drawing.Point(170, 46)
        Me.Button停止.Name = "Button停止"
        Me.Button停止.Size = New System.Drawing.Size(61, 23)
        Me.Button停止.TabIndex = 4
        Me.Button停止.Text = "停止"
        Me.Button停止.UseVisualStyleBackColor = True
        '
        'Button暂停
        '
        Me.Button暂停.Location = New System.Drawing.Point(89, 46)
        Me.Button暂停.Name = "Button暂停"
        Me.Button暂停.Size = New System.Drawing.Size(62, 23)
        Me.Button暂停.TabIndex = 3
        Me.Button暂停.Text = "暂停"
        Me.Button暂停.UseVisualStyleBackColor = True
        '
        'Button启动
        '
        Me.Button启动.Location = New System.Drawing.Point(8, 46)
        Me.Button启动.Name = "Button启动"
        Me.Button启动.Size = New System.Drawing.Size(69, 23)
        Me.Button启动.TabIndex = 2
        Me.Button启动.Text = "启动"
        Me.Button启动.UseVisualStyleBackColor = True
        '
        'PictureBox停止
        '
        Me.PictureBox停止.Image = Global.My.Resources.Resources.指示灯_亮
        Me.PictureBox停止.Location = New System.Drawing.Point(194, 22)
        Me.PictureBox停止.Name = "PictureBox停止"
        Me.PictureBox停止.Size = New System.Drawing.Size(17, 18)
        Me.PictureBox停止.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox停止.TabIndex = 1
        Me.PictureBox停止.TabStop = False
        '
        'PictureBox暂停
        '
        Me.PictureBox暂停.Image = Global.My.Resources.Resources.指示灯_暂停
        Me.PictureBox暂停.Location = New System.Drawing.Point(112, 22)
        Me.PictureBox暂停.Name = "PictureBox暂停"
        Me.PictureBox暂停.Size = New System.Drawing.Size(18, 17)
        Me.PictureBox暂停.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox暂停.TabIndex = 1
        Me.PictureBox暂停.TabStop = False
        '
        'PictureBox启动
        '
        Me.PictureBox启动.Image = Global.My.Resources.Resources.指示灯_启动
        Me.PictureBox启动.Location = New System.Drawing.Point(36, 22)
        Me.PictureBox启动.Name = "PictureBox启动"
        Me.PictureBox启动.Size = New System.Drawing.Size(19, 17)
        Me.PictureBox启动.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox启动.TabIndex = 1
        Me.PictureBox启动.TabStop = False
        '
        'Timer检测启动
        '
        Me.Timer检测启动.Interval = 300
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.TextBox1释放间隔)
        Me.GroupBox2.Controls.Add(Me.ComboBox1版本)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Controls.Add(Me.Labelsql内存)
        Me.GroupBox2.Controls.Add(Me.ProgressBarsql内存)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label内存百分比)
        Me.GroupBox2.Controls.Add(Me.ProgressBar内存管理)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.TextBox释放值)
        Me.GroupBox2.Controls.Add(Me.Button连接SQL)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 148)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(252, 196)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "SQL内存控制"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(142, 65)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 12)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "秒"
        '
        'TextBox1释放间隔
        '
        Me.TextBox1释放间隔.Location = New System.Drawing.Point(92, 62)
        Me.TextBox1释放间隔.Name = "TextBox1释放间隔"
        Me.TextBox1释放间隔.Size = New System.Drawing.Size(44, 21)
        Me.TextBox1释放间隔.TabIndex = 21
        Me.TextBox1释放间隔.Text = "5"
        '
        'ComboBox1版本
        '
        Me.ComboBox1版本.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1版本.FormattingEnabled = True
        Me.ComboBox1版本.Items.AddRange(New Object() {"2000", "=====   2005以上版本"})
        Me.ComboBox1版本.Location = New System.Drawing.Point(93, 40)
        Me.ComboBox1版本.Name = "ComboBox1版本"
        Me.ComboBox1版本.Size = New System.Drawing.Size(148, 20)
        Me.ComboBox1版本.TabIndex = 18
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(8, 12)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(233, 23)
        Me.Button1.TabIndex = 17
        Me.Button1.Text = "释放SQL服务进程内存"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Labelsql内存
        '
        Me.Labelsql内存.AutoSize = True
        Me.Labelsql内存.BackColor = System.Drawing.Color.Transparent
        Me.Labelsql内存.Font = New System.Drawing.Font("黑体", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Labelsql内存.Location = New System.Drawing.Point(77, 167)
        Me.Labelsql内存.Name = "Labelsql内存"
        Me.Labelsql内存.Size = New System.Drawing.Size(0, 19)
        Me.Labelsql内存.TabIndex = 16
        Me.Labelsql内存.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ProgressBarsql内存
        '
        Me.ProgressBarsql内存.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ProgressBarsql内存.Location = New System.Drawing.Point(8, 164)
        Me.ProgressBarsql内存.Name = "ProgressBarsql内存"
        Me.ProgressBarsql内存.Size = New System.Drawing.Size(233, 23)
        Me.ProgressBarsql内存.TabIndex = 15
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 150)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(125, 12)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "SQL进程内存消耗"
        '
        'Label内存百分比
        '
        Me.Label内存百分比.AutoSize = True
        Me.Label内存百分比.BackColor = System.Drawing.Color.Transparent
        Me.Label内存百分比.Font = New System.Drawing.Font("黑体", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label内存百分比.Location = New System.Drawing.Point(121, 127)
        Me.Label内存百分比.Name = "Label内存百分比"
        Me.Label内存百分比.Size = New System.Drawing.Size(0, 20)
        Me.Label内存百分比.TabIndex = 13
        Me.Label内存百分比.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ProgressBar内存管理
        '
        Me.ProgressBar内存管理.ForeColor = System.Drawing.SystemColors.Desktop
        Me.ProgressBar内存管理.Location = New System.Drawing.Point(8, 125)
        Me.ProgressBar内存管理.Name = "ProgressBar内存管理"
        Me.ProgressBar内存管理.Size = New System.Drawing.Size(233, 23)
        Me.ProgressBar内存管理.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 110)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(143, 12)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "系统内存百分比总控制"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(143, 90)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(17, 12)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "秒"
        '
        'TextBox释放值
        '
        Me.TextBox释放值.Location = New System.Drawing.Point(93, 87)
        Me.TextBox释放值.Name = "TextBox释放值"
        Me.TextBox释放值.Size = New System.Drawing.Size(44, 21)
        Me.TextBox释放值.TabIndex = 9
        Me.TextBox释放值.Text = "5"
        Me.ToolTip1.SetToolTip(Me.TextBox释放值, "设到Sql里的最低内存限")
        '
        'Button连接SQL
        '
        Me.Button连接SQL.Location = New System.Drawing.Point(166, 62)
        Me.Button连接SQL.Name = "Button连接SQL"
        Me.Button连接SQL.Size = New System.Drawing.Size(75, 46)
        Me.Button连接SQL.TabIndex = 4
        Me.Button连接SQL.Text = "连接到SQL"
        Me.Button连接SQL.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 12)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "内存释放间隔："
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(24, 90)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(71, 12)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "释放内存值"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 12)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "SQL版本选择"
        '
        'PictureBox1
        '
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(100, 96)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(233, 83)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 17
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Transparent
        Me.StatusStrip1.BackgroundImage = Global.My.Resources.Resources.头栏背景
        Me.StatusStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.底状态, Me.底注册码, Me.底作者信息})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 379)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(665, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        '底状态
        '
        Me.底状态.ForeColor = System.Drawing.Color.White
        Me.底状态.Name = "底状态"
        Me.底状态.Size = New System.Drawing.Size(35, 17)
        Me.底状态.Text = "状态："
        '
        '底注册码
        '
        Me.底注册码.ForeColor = System.Drawing.Color.White
        Me.底注册码.IsLink = True
        Me.底注册码.LinkColor = System.Drawing.Color.White
        Me.底注册码.Name = "底注册码"
        Me.底注册码.Size = New System.Drawing.Size(47, 17)
        Me.底注册码.Text = "注册码"
        '
        '底作者信息
        '
        Me.底作者信息.ForeColor = System.Drawing.Color.White
        Me.底作者信息.IsLink = True
        Me.底作者信息.LinkColor = System.Drawing.Color.White
        Me.底作者信息.Name = "底作者信息"
        Me.底作者信息.Size = New System.Drawing.Size(253, 17)
        Me.底作者信息.Text = "作者信息：徐州贝尔软件提供技术支持"
        '
        'ToolTip1
        '
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "设置"
        '
        'Timer释放
        '
        Me.Timer释放.Interval = 300000
        '
        'gg
        '
        Me.gg.AutoSize = True
        Me.gg.BackColor = System.Drawing.Color.Transparent
        Me.gg.Location = New System.Drawing.Point(10, 357)
        Me.gg.Name = "gg"
        Me.gg.Size = New System.Drawing.Size(35, 12)
        Me.gg.TabIndex = 4
        Me.gg.Text = "标签3"
        '
        'TextBox日志
        '
        Me.TextBox日志.Location = New System.Drawing.Point(6, 16)
        Me.TextBox日志.Multiline = True
        Me.TextBox日志.Name = "TextBox日志"
        Me.TextBox日志.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox日志.Size = New System.Drawing.Size(374, 277)
        Me.TextBox日志.TabIndex = 14
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.PictureBox1)
        Me.GroupBox3.Controls.Add(Me.TextBox日志)
        Me.GroupBox3.Location = New System.Drawing.Point(270, 45)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(386, 299)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "SQL释放内存日志"
        '
        'Panel1_leftbj
        '
        Me.Panel1_leftbj.BackgroundImage = Global.My.Resources.Resources.背景_匣边
        Me.Panel1_leftbj.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1_leftbj.Location = New System.Drawing.Point(0, 36)
        Me.Panel1_leftbj.Name = "Panel1_leftbj"
        Me.Panel1_leftbj.Size = New System.Drawing.Size(1, 365)
        Me.Panel1_leftbj.TabIndex = 18
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "SQL内存保姆"
        Me.NotifyIcon1.Visible = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.显示窗口ToolStripMenuItem, Me.ToolStripMenuItem1, Me.关闭软件ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(125, 54)
        '
        '显示窗口ToolStripMenuItem
        '
        Me.显示窗口ToolStripMenuItem.Image = Global.My.Resources.Resources.进程
        Me.显示窗口ToolStripMenuItem.Name = "显示窗口ToolStripMenuItem"
        Me.显示窗口ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.显示窗口ToolStripMenuItem.Text = "显示窗口"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(121, 6)
        '
        '关闭软件ToolStripMenuItem
        '
        Me.关闭软件ToolStripMenuItem.Image = Global.My.Resources.Resources.退出
        Me.关闭软件ToolStripMenuItem.Name = "关闭软件ToolStripMenuItem"
        Me.关闭软件ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.关闭软件ToolStripMenuItem.Text = "关闭软件"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'PictureBox_topleft
        '
        Me.PictureBox_topleft.Image = Global.My.Resources.Resources.窗体头_左
        Me.PictureBox_topleft.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox_topleft.Name = "PictureBox_topleft"
        Me.PictureBox_topleft.Size = New System.Drawing.Size(8, 36)
        Me.PictureBox_topleft.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox_topleft.TabIndex = 6
        Me.PictureBox_topleft.TabStop = False
        '
        'TopMiddle
        '
        Me.TopMiddle.BackgroundImage = Global.My.Resources.Resources.窗体头_中
        Me.TopMiddle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TopMiddle.Controls.Add(Me.titleico)
        Me.TopMiddle.Controls.Add(Me.formtitle)
        Me.TopMiddle.Controls.Add(Me.PictureBox2_lx)
        Me.TopMiddle.Controls.Add(Me.Minimg)
        Me.TopMiddle.Controls.Add(Me.Maximg)
        Me.TopMiddle.Controls.Add(Me.Closeimg)
        Me.TopMiddle.Location = New System.Drawing.Point(8, 0)
        Me.TopMiddle.Name = "TopMiddle"
        Me.TopMiddle.Size = New System.Drawing.Size(650, 36)
        Me.TopMiddle.TabIndex = 7
        '
        'titleico
        '
        Me.titleico.BackColor = System.Drawing.Color.Transparent
        Me.titleico.Image = Global.My.Resources.Resources.数据库
        Me.titleico.Location = New System.Drawing.Point(6, 6)
        Me.titleico.Name = "titleico"
        Me.titleico.Size = New System.Drawing.Size(25, 20)
        Me.titleico.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.titleico.TabIndex = 5
        Me.titleico.TabStop = False
        '
        'formtitle
        '
        Me.formtitle.AutoSize = True
        Me.formtitle.BackColor = System.Drawing.Color.Transparent
        Me.formtitle.ForeColor = System.Drawing.Color.White
        Me.formtitle.Location = New System.Drawing.Point(38, 9)
        Me.formtitle.Name = "formtitle"
        Me.formtitle.Size = New System.Drawing.Size(173, 12)
        Me.formtitle.TabIndex = 4
        Me.formtitle.Text = "quarotix SQL内存收割者"
        '
        'PictureBox2_lx
        '
        Me.PictureBox2_lx.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2_lx.Image = Global.My.Resources.Resources.分隔线
        Me.PictureBox2_lx.Location = New System.Drawing.Point(534, 1)
        Me.PictureBox2_lx.Name = "PictureBox2_lx"
        Me.PictureBox2_lx.Size = New System.Drawing.Size(17, 17)
        Me.PictureBox2_lx.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2_lx.TabIndex = 3
        Me.PictureBox2_lx.TabStop = False
        '
        'Minimg
        '
        Me.Minimg.BackColor = System.Drawing.Color.Transparent
        Me.Minimg.Image = Global.My.Resources.Resources.最小化
        Me.Minimg.Location = New System.Drawing.Point(557, 1)
        Me.Minimg.Name = "Minimg"
        Me.Minimg.Size = New System.Drawing.Size(38, 18)
        Me.Minimg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Minimg.TabIndex = 2
        Me.Minimg.TabStop = False
        '
        'Maximg
        '
        Me.Maximg.Image = Global.My.Resources.Resources.关闭_中间
        Me.Maximg.Location = New System.Drawing.Point(435, 5)
        Me.Maximg.Name = "Maximg"
        Me.Maximg.Size = New System.Drawing.Size(32, 18)
        Me.Maximg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Maximg.TabIndex = 1
        Me.Maximg.TabStop = False
        Me.Maximg.Visible = False
        '
        'Closeimg
        '
        Me.Closeimg.BackColor = System.Drawing.Color.Transparent
        Me.Closeimg.Image = Global.My.Resources.Resources.关闭
        Me.Closeimg.Location = New System.Drawing.Point(595, 1)
        Me.Closeimg.Name = "Closeimg"
        Me.Closeimg.Size = New System.Drawing.Size(47, 18)
        Me.Closeimg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Closeimg.TabIndex = 0
        Me.Closeimg.TabStop = False
        '
        'PictureBox2_topRight
        '
        Me.PictureBox2_topRight.Image = Global.My.Resources.Resources.窗体右上_窗体左上
        Me.PictureBox2_topRight.Location = New System.Drawing.Point(657, 0)
        Me.PictureBox2_topRight.Name = "PictureBox2_topRight"
        Me.PictureBox2_topRight.Size = New System.Drawing.Size(8, 36)
        Me.PictureBox2_topRight.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2_topRight.TabIndex = 0
        Me.PictureBox2_topRight.TabStop = False
        '
        'Panel1_Rightbj
        '
        Me.Panel1_Rightbj.BackgroundImage = Global.My.Resources.Resources.背景_匣边
        Me.Panel1_Rightbj.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1_Rightbj.Location = New System.Drawing.Point(664, 36)
        Me.Panel1_Rightbj.Name = "Panel1_Rightbj"
        Me.Panel1_Rightbj.Size = New System.Drawing.Size(1, 365)
        Me.Panel1_Rightbj.TabIndex = 19
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackgroundImage = Global.My.Resources.Resources.背景
        Me.ClientSize = New System.Drawing.Size(665, 401)
        Me.Controls.Add(Me.Panel1_Rightbj)
        Me.Controls.Add(Me.Panel1_leftbj)
        Me.Controls.Add(Me.PictureBox2_topRight)
        Me.Controls.Add(Me.TopMiddle)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.PictureBox_topleft)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.gg)
        Me.Controls.Add(Me.GroupBox1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SQL内存释放器  "
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox停止, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox暂停, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox启动, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.PictureBox_topleft, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TopMiddle.ResumeLayout(False)
        Me.TopMiddle.PerformLayout()
        CType(Me.titleico, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2_lx, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Minimg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Maximg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Closeimg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2_topRight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace

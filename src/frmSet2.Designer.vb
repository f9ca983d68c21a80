Partial Public Class frmSet2
    Inherits System.Windows.Forms.Form
#Region " Windows 窗体设计器生成的代码 "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSet2))
        Me.tabMain = New System.Windows.Forms.TabControl
        Me.tapCS2p = New System.Windows.Forms.TabPage
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.btns2pCancel = New System.Windows.Forms.Button
        Me.btnS2pTJ = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.CheckBox32 = New System.Windows.Forms.CheckBox
        Me.CheckBox11 = New System.Windows.Forms.CheckBox
        Me.CheckBox10 = New System.Windows.Forms.CheckBox
        Me.CheckBox9 = New System.Windows.Forms.CheckBox
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.btnS2pSave = New System.Windows.Forms.Button
        Me.prbSet2 = New System.Windows.Forms.ProgressBar
        Me.tapMem = New System.Windows.Forms.TabPage
        Me.prbCache = New System.Windows.Forms.ProgressBar
        Me.Button1 = New System.Windows.Forms.Button
        Me.butCacheTj = New System.Windows.Forms.Button
        Me.butCacheSave = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.cmbCPU = New System.Windows.Forms.ComboBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.cmbDisk = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.trbIcon = New System.Windows.Forms.TrackBar
        Me.tapY = New System.Windows.Forms.TabPage
        Me.prbYh = New System.Windows.Forms.ProgressBar
        Me.Button3 = New System.Windows.Forms.Button
        Me.butYhTj = New System.Windows.Forms.Button
        Me.butYhSAVE = New System.Windows.Forms.Button
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.CheckBox12 = New System.Windows.Forms.CheckBox
        Me.CheckBox29 = New System.Windows.Forms.CheckBox
        Me.PictureBox10 = New System.Windows.Forms.PictureBox
        Me.CheckBox28 = New System.Windows.Forms.CheckBox
        Me.CheckBox27 = New System.Windows.Forms.CheckBox
        Me.CheckBox26 = New System.Windows.Forms.CheckBox
        Me.CheckBox25 = New System.Windows.Forms.CheckBox
        Me.CheckBox24 = New System.Windows.Forms.CheckBox
        Me.CheckBox23 = New System.Windows.Forms.CheckBox
        Me.CheckBox22 = New System.Windows.Forms.CheckBox
        Me.CheckBox21 = New System.Windows.Forms.CheckBox
        Me.CheckBox20 = New System.Windows.Forms.CheckBox
        Me.CheckBox19 = New System.Windows.Forms.CheckBox
        Me.CheckBox18 = New System.Windows.Forms.CheckBox
        Me.PictureBox9 = New System.Windows.Forms.PictureBox
        Me.tapMM = New System.Windows.Forms.TabPage
        Me.prbMM = New System.Windows.Forms.ProgressBar
        Me.Button2 = New System.Windows.Forms.Button
        Me.butMMtj = New System.Windows.Forms.Button
        Me.butMMsave = New System.Windows.Forms.Button
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.CheckBox30 = New System.Windows.Forms.CheckBox
        Me.CheckBox16 = New System.Windows.Forms.CheckBox
        Me.CheckBox17 = New System.Windows.Forms.CheckBox
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.CheckBox14 = New System.Windows.Forms.CheckBox
        Me.CheckBox13 = New System.Windows.Forms.CheckBox
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.CheckBox15 = New System.Windows.Forms.CheckBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.tapBoot = New System.Windows.Forms.TabPage
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.prbBoot = New System.Windows.Forms.ProgressBar
        Me.Button4 = New System.Windows.Forms.Button
        Me.butBootTJ = New System.Windows.Forms.Button
        Me.butBootSave = New System.Windows.Forms.Button
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel
        Me.PictureBox12 = New System.Windows.Forms.PictureBox
        Me.CheckBox31 = New System.Windows.Forms.CheckBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.trbBoot = New System.Windows.Forms.TrackBar
        Me.PictureBox11 = New System.Windows.Forms.PictureBox
        Me.ilsSet2 = New System.Windows.Forms.ImageList(Me.components)
        Me.tabMain.SuspendLayout()
        Me.tapCS2p.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tapMem.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.trbIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tapY.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.tapMM.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.tapBoot.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        CType(Me.trbBoot, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tapCS2p)
        Me.tabMain.Controls.Add(Me.tapMem)
        Me.tabMain.Controls.Add(Me.tapY)
        Me.tabMain.Controls.Add(Me.tapMM)
        Me.tabMain.Controls.Add(Me.tapBoot)
        Me.tabMain.Font = New System.Drawing.Font("宋体", 9.45!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.tabMain.ImageList = Me.ilsSet2
        Me.tabMain.Location = New System.Drawing.Point(1, 0)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(615, 456)
        Me.tabMain.TabIndex = 0
        '
        'tapCS2p
        '
        Me.tapCS2p.Controls.Add(Me.Label9)
        Me.tapCS2p.Controls.Add(Me.Label8)
        Me.tapCS2p.Controls.Add(Me.btns2pCancel)
        Me.tapCS2p.Controls.Add(Me.btnS2pTJ)
        Me.tapCS2p.Controls.Add(Me.GroupBox2)
        Me.tapCS2p.Controls.Add(Me.GroupBox1)
        Me.tapCS2p.Controls.Add(Me.btnS2pSave)
        Me.tapCS2p.Controls.Add(Me.prbSet2)
        Me.tapCS2p.Font = New System.Drawing.Font("宋体", 9.33!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.tapCS2p.ImageIndex = 0
        Me.tapCS2p.Location = New System.Drawing.Point(4, 23)
        Me.tapCS2p.Name = "tapCS2p"
        Me.tapCS2p.Size = New System.Drawing.Size(607, 429)
        Me.tapCS2p.TabIndex = 0
        Me.tapCS2p.Text = "变服务器为工作站"
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.Color.Gray
        Me.Label9.Location = New System.Drawing.Point(8, 408)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(216, 16)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "手动设置工具V1.20版"
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.Color.Gray
        Me.Label8.Location = New System.Drawing.Point(8, 392)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(216, 16)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "Windows Server 2003设置工具V1.20"
        '
        'btns2pCancel
        '
        Me.btns2pCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btns2pCancel.Location = New System.Drawing.Point(512, 384)
        Me.btns2pCancel.Name = "btns2pCancel"
        Me.btns2pCancel.Size = New System.Drawing.Size(80, 29)
        Me.btns2pCancel.TabIndex = 8
        Me.btns2pCancel.Text = "取消(&C)"
        '
        'btnS2pTJ
        '
        Me.btnS2pTJ.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnS2pTJ.Location = New System.Drawing.Point(408, 384)
        Me.btnS2pTJ.Name = "btnS2pTJ"
        Me.btnS2pTJ.Size = New System.Drawing.Size(80, 29)
        Me.btnS2pTJ.TabIndex = 7
        Me.btnS2pTJ.Text = "推荐设置(&A)"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CheckBox32)
        Me.GroupBox2.Controls.Add(Me.CheckBox11)
        Me.GroupBox2.Controls.Add(Me.CheckBox10)
        Me.GroupBox2.Controls.Add(Me.CheckBox9)
        Me.GroupBox2.Controls.Add(Me.CheckBox8)
        Me.GroupBox2.Controls.Add(Me.CheckBox7)
        Me.GroupBox2.Controls.Add(Me.CheckBox6)
        Me.GroupBox2.Controls.Add(Me.PictureBox2)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Font = New System.Drawing.Font("宋体", 9.45!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 144)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(598, 200)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "系统设置"
        '
        'CheckBox32
        '
        Me.CheckBox32.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox32.Location = New System.Drawing.Point(96, 168)
        Me.CheckBox32.Name = "CheckBox32"
        Me.CheckBox32.Size = New System.Drawing.Size(416, 24)
        Me.CheckBox32.TabIndex = 12
        Me.CheckBox32.Text = "允许在网页中显示GIF动画"
        '
        'CheckBox11
        '
        Me.CheckBox11.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox11.Location = New System.Drawing.Point(96, 144)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(360, 24)
        Me.CheckBox11.TabIndex = 11
        Me.CheckBox11.Text = "完全禁用华生医生调试工具"
        '
        'CheckBox10
        '
        Me.CheckBox10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox10.Location = New System.Drawing.Point(96, 120)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(360, 24)
        Me.CheckBox10.TabIndex = 10
        Me.CheckBox10.Text = "启用桌面主题"
        '
        'CheckBox9
        '
        Me.CheckBox9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox9.Location = New System.Drawing.Point(96, 96)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(360, 24)
        Me.CheckBox9.TabIndex = 9
        Me.CheckBox9.Text = "禁用错误报告"
        '
        'CheckBox8
        '
        Me.CheckBox8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox8.Location = New System.Drawing.Point(96, 72)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(360, 24)
        Me.CheckBox8.TabIndex = 8
        Me.CheckBox8.Text = "禁用永久系统时间戳"
        '
        'CheckBox7
        '
        Me.CheckBox7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox7.Location = New System.Drawing.Point(96, 48)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(360, 24)
        Me.CheckBox7.TabIndex = 7
        Me.CheckBox7.Text = "为前台应用程序分配更多的内存资源"
        '
        'CheckBox6
        '
        Me.CheckBox6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox6.Location = New System.Drawing.Point(96, 24)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(360, 24)
        Me.CheckBox6.TabIndex = 6
        Me.CheckBox6.Text = "为前台应用程序分配更多的处理器资源"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(16, 80)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckBox3)
        Me.GroupBox1.Controls.Add(Me.CheckBox2)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.CheckBox5)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Font = New System.Drawing.Font("宋体", 9.45!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(598, 128)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "启动和关机"
        '
        'CheckBox3
        '
        Me.CheckBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox3.Location = New System.Drawing.Point(96, 72)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(344, 24)
        Me.CheckBox3.TabIndex = 3
        Me.CheckBox3.Text = "关机时不进行事件跟踪"
        '
        'CheckBox2
        '
        Me.CheckBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox2.Location = New System.Drawing.Point(96, 48)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(344, 24)
        Me.CheckBox2.TabIndex = 2
        Me.CheckBox2.Text = "在登录对话框上显示关机按钮"
        '
        'CheckBox1
        '
        Me.CheckBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox1.Location = New System.Drawing.Point(96, 24)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(344, 24)
        Me.CheckBox1.TabIndex = 1
        Me.CheckBox1.Text = "用户登录系统前无须按CTRL+ALT+DEL组合键"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(16, 40)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'CheckBox5
        '
        Me.CheckBox5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox5.Location = New System.Drawing.Point(96, 96)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(360, 24)
        Me.CheckBox5.TabIndex = 5
        Me.CheckBox5.Text = "启动时不显示""管理您的服务器""窗口"
        '
        'btnS2pSave
        '
        Me.btnS2pSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnS2pSave.Location = New System.Drawing.Point(304, 384)
        Me.btnS2pSave.Name = "btnS2pSave"
        Me.btnS2pSave.Size = New System.Drawing.Size(80, 29)
        Me.btnS2pSave.TabIndex = 6
        Me.btnS2pSave.Text = "保存设置(&S)"
        '
        'prbSet2
        '
        Me.prbSet2.Location = New System.Drawing.Point(8, 352)
        Me.prbSet2.Maximum = 1000
        Me.prbSet2.Name = "prbSet2"
        Me.prbSet2.Size = New System.Drawing.Size(592, 23)
        Me.prbSet2.TabIndex = 9
        Me.prbSet2.Visible = False
        '
        'tapMem
        '
        Me.tapMem.Controls.Add(Me.prbCache)
        Me.tapMem.Controls.Add(Me.Button1)
        Me.tapMem.Controls.Add(Me.butCacheTj)
        Me.tapMem.Controls.Add(Me.butCacheSave)
        Me.tapMem.Controls.Add(Me.GroupBox4)
        Me.tapMem.Controls.Add(Me.GroupBox3)
        Me.tapMem.Controls.Add(Me.GroupBox5)
        Me.tapMem.ImageIndex = 1
        Me.tapMem.Location = New System.Drawing.Point(4, 23)
        Me.tapMem.Name = "tapMem"
        Me.tapMem.Size = New System.Drawing.Size(607, 429)
        Me.tapMem.TabIndex = 1
        Me.tapMem.Text = "缓存设置"
        '
        'prbCache
        '
        Me.prbCache.Location = New System.Drawing.Point(8, 384)
        Me.prbCache.Maximum = 1000
        Me.prbCache.Name = "prbCache"
        Me.prbCache.Size = New System.Drawing.Size(288, 23)
        Me.prbCache.TabIndex = 12
        Me.prbCache.Visible = False
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button1.Location = New System.Drawing.Point(512, 384)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 29)
        Me.Button1.TabIndex = 11
        Me.Button1.Text = "取消(&C)"
        '
        'butCacheTj
        '
        Me.butCacheTj.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butCacheTj.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butCacheTj.Location = New System.Drawing.Point(408, 384)
        Me.butCacheTj.Name = "butCacheTj"
        Me.butCacheTj.Size = New System.Drawing.Size(80, 29)
        Me.butCacheTj.TabIndex = 10
        Me.butCacheTj.Text = "推荐设置(&A)"
        '
        'butCacheSave
        '
        Me.butCacheSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butCacheSave.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butCacheSave.Location = New System.Drawing.Point(304, 384)
        Me.butCacheSave.Name = "butCacheSave"
        Me.butCacheSave.Size = New System.Drawing.Size(80, 29)
        Me.butCacheSave.TabIndex = 9
        Me.butCacheSave.Text = "保存设置(&S)"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cmbCPU)
        Me.GroupBox4.Controls.Add(Me.PictureBox4)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.LinkLabel1)
        Me.GroupBox4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox4.Location = New System.Drawing.Point(8, 128)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(592, 120)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "CPU二级缓存设置"
        '
        'cmbCPU
        '
        Me.cmbCPU.Font = New System.Drawing.Font("宋体", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cmbCPU.ForeColor = System.Drawing.Color.RoyalBlue
        Me.cmbCPU.Items.AddRange(New Object() {"64KB(AMD新毒龙、毒龙等)", "128KB(Intel赛扬，Intel P4赛扬AMD闪龙等)", "256KB(Intel P3、P4，赛扬D，图拉丁赛扬，AMD闪龙，雷鸟，K6-3，AthlonXP等)", "512KB(Intel P2、P4，AMD AthlonXP-64，Intel迅驰，AMD巴顿等)", "1024KB(Intel P4，Intel至强，AMD AthlonXP-64等)", "2048KB(Intel迅驰Dothan等)", "系统默认值"})
        Me.cmbCPU.Location = New System.Drawing.Point(72, 88)
        Me.cmbCPU.Name = "cmbCPU"
        Me.cmbCPU.Size = New System.Drawing.Size(512, 21)
        Me.cmbCPU.TabIndex = 4
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(8, 40)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 3
        Me.PictureBox4.TabStop = False
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Font = New System.Drawing.Font("宋体", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label2.Location = New System.Drawing.Point(72, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(512, 40)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "正确的设置CPU二级缓存可以大幅提高系统的性能！请按照您CPU的二级缓存大小进行选择。(请注意CPU二级缓存单位是KB)"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LinkLabel1.Location = New System.Drawing.Point(72, 64)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(392, 23)
        Me.LinkLabel1.TabIndex = 2
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "您可以在网上查询您的CPU二级缓存大小，或者向生产厂家咨询。"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cmbDisk)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.PictureBox3)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox3.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(592, 112)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "磁盘缓存设置"
        '
        'cmbDisk
        '
        Me.cmbDisk.Font = New System.Drawing.Font("宋体", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cmbDisk.ForeColor = System.Drawing.Color.RoyalBlue
        Me.cmbDisk.Items.AddRange(New Object() {"8M(64M内存推荐)", "16M(128M内存推荐)", "24M(196M内存推荐)", "32M(256M内存推荐)", "48M(384M内存推荐)", "64M(512M内存推荐)", "88M(512M内存推荐)", "128M(768M内存以上推荐)", "系统默认值"})
        Me.cmbDisk.Location = New System.Drawing.Point(72, 80)
        Me.cmbDisk.Name = "cmbDisk"
        Me.cmbDisk.Size = New System.Drawing.Size(512, 23)
        Me.cmbDisk.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Font = New System.Drawing.Font("宋体", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label1.Location = New System.Drawing.Point(72, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(512, 48)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "请选择或者输入磁盘缓存的大小。磁盘缓存越大，磁盘的读取和写入性能越高，不过这将占用同等大小的内存资源！如果您不了解如何设置，请点击下面的[推荐]按钮！(请注意磁" & _
        "盘缓存单位是MB)"
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(8, 32)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 0
        Me.PictureBox3.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Controls.Add(Me.PictureBox5)
        Me.GroupBox5.Controls.Add(Me.trbIcon)
        Me.GroupBox5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox5.Location = New System.Drawing.Point(8, 256)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(592, 120)
        Me.GroupBox5.TabIndex = 5
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "桌面图标缓存设置"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("宋体", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(72, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(520, 24)
        Me.Label4.TabIndex = 13
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Font = New System.Drawing.Font("宋体", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label3.Location = New System.Drawing.Point(72, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(520, 24)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "如果您桌面的图标刷新太过频繁，您就可以适当的增加桌面图标缓存。"
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(8, 40)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 1
        Me.PictureBox5.TabStop = False
        '
        'trbIcon
        '
        Me.trbIcon.LargeChange = 1024
        Me.trbIcon.Location = New System.Drawing.Point(64, 72)
        Me.trbIcon.Maximum = 9216
        Me.trbIcon.Name = "trbIcon"
        Me.trbIcon.Size = New System.Drawing.Size(520, 42)
        Me.trbIcon.SmallChange = 1024
        Me.trbIcon.TabIndex = 12
        Me.trbIcon.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.trbIcon.Value = 1024
        '
        'tapY
        '
        Me.tapY.Controls.Add(Me.prbYh)
        Me.tapY.Controls.Add(Me.Button3)
        Me.tapY.Controls.Add(Me.butYhTj)
        Me.tapY.Controls.Add(Me.butYhSAVE)
        Me.tapY.Controls.Add(Me.GroupBox9)
        Me.tapY.ImageIndex = 2
        Me.tapY.Location = New System.Drawing.Point(4, 23)
        Me.tapY.Name = "tapY"
        Me.tapY.Size = New System.Drawing.Size(607, 429)
        Me.tapY.TabIndex = 2
        Me.tapY.Text = "优化设置"
        '
        'prbYh
        '
        Me.prbYh.Location = New System.Drawing.Point(8, 352)
        Me.prbYh.Maximum = 1000
        Me.prbYh.Name = "prbYh"
        Me.prbYh.Size = New System.Drawing.Size(592, 23)
        Me.prbYh.TabIndex = 20
        Me.prbYh.Visible = False
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button3.Location = New System.Drawing.Point(512, 384)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(80, 29)
        Me.Button3.TabIndex = 19
        Me.Button3.Text = "取消(&C)"
        '
        'butYhTj
        '
        Me.butYhTj.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butYhTj.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butYhTj.Location = New System.Drawing.Point(408, 384)
        Me.butYhTj.Name = "butYhTj"
        Me.butYhTj.Size = New System.Drawing.Size(80, 29)
        Me.butYhTj.TabIndex = 18
        Me.butYhTj.Text = "推荐设置(&A)"
        '
        'butYhSAVE
        '
        Me.butYhSAVE.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butYhSAVE.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butYhSAVE.Location = New System.Drawing.Point(304, 384)
        Me.butYhSAVE.Name = "butYhSAVE"
        Me.butYhSAVE.Size = New System.Drawing.Size(80, 29)
        Me.butYhSAVE.TabIndex = 17
        Me.butYhSAVE.Text = "保存设置(&S)"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.CheckBox12)
        Me.GroupBox9.Controls.Add(Me.CheckBox29)
        Me.GroupBox9.Controls.Add(Me.PictureBox10)
        Me.GroupBox9.Controls.Add(Me.CheckBox28)
        Me.GroupBox9.Controls.Add(Me.CheckBox27)
        Me.GroupBox9.Controls.Add(Me.CheckBox26)
        Me.GroupBox9.Controls.Add(Me.CheckBox25)
        Me.GroupBox9.Controls.Add(Me.CheckBox24)
        Me.GroupBox9.Controls.Add(Me.CheckBox23)
        Me.GroupBox9.Controls.Add(Me.CheckBox22)
        Me.GroupBox9.Controls.Add(Me.CheckBox21)
        Me.GroupBox9.Controls.Add(Me.CheckBox20)
        Me.GroupBox9.Controls.Add(Me.CheckBox19)
        Me.GroupBox9.Controls.Add(Me.CheckBox18)
        Me.GroupBox9.Controls.Add(Me.PictureBox9)
        Me.GroupBox9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox9.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(592, 336)
        Me.GroupBox9.TabIndex = 0
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "系统优化设置"
        '
        'CheckBox12
        '
        Me.CheckBox12.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox12.Location = New System.Drawing.Point(96, 304)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(360, 24)
        Me.CheckBox12.TabIndex = 18
        Me.CheckBox12.Text = "禁用磁盘空间不足的提示"
        '
        'CheckBox29
        '
        Me.CheckBox29.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox29.Location = New System.Drawing.Point(96, 280)
        Me.CheckBox29.Name = "CheckBox29"
        Me.CheckBox29.Size = New System.Drawing.Size(408, 24)
        Me.CheckBox29.TabIndex = 17
        Me.CheckBox29.Text = "优化访问网上邻居速度"
        '
        'PictureBox10
        '
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(536, 280)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox10.TabIndex = 16
        Me.PictureBox10.TabStop = False
        '
        'CheckBox28
        '
        Me.CheckBox28.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox28.Location = New System.Drawing.Point(96, 256)
        Me.CheckBox28.Name = "CheckBox28"
        Me.CheckBox28.Size = New System.Drawing.Size(408, 24)
        Me.CheckBox28.TabIndex = 15
        Me.CheckBox28.Text = "加快菜单弹出和显示速度"
        '
        'CheckBox27
        '
        Me.CheckBox27.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox27.Location = New System.Drawing.Point(96, 232)
        Me.CheckBox27.Name = "CheckBox27"
        Me.CheckBox27.Size = New System.Drawing.Size(408, 24)
        Me.CheckBox27.TabIndex = 14
        Me.CheckBox27.Text = "加快窗口显示速度，禁止以动画方式打开"
        '
        'CheckBox26
        '
        Me.CheckBox26.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox26.Location = New System.Drawing.Point(96, 136)
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.Size = New System.Drawing.Size(280, 24)
        Me.CheckBox26.TabIndex = 13
        Me.CheckBox26.Text = "自动关闭停止响应的应用程序"
        '
        'CheckBox25
        '
        Me.CheckBox25.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox25.Location = New System.Drawing.Point(96, 208)
        Me.CheckBox25.Name = "CheckBox25"
        Me.CheckBox25.Size = New System.Drawing.Size(408, 24)
        Me.CheckBox25.TabIndex = 12
        Me.CheckBox25.Text = "不缓存缩略图(不在图片文件夹生成)Thumbs.db文件"
        '
        'CheckBox24
        '
        Me.CheckBox24.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox24.Location = New System.Drawing.Point(96, 184)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Size = New System.Drawing.Size(280, 24)
        Me.CheckBox24.TabIndex = 11
        Me.CheckBox24.Text = "资源管理器崩溃时强迫其重新启动"
        '
        'CheckBox23
        '
        Me.CheckBox23.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox23.Location = New System.Drawing.Point(96, 160)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Size = New System.Drawing.Size(424, 24)
        Me.CheckBox23.TabIndex = 10
        Me.CheckBox23.Text = "缩短关闭系统服务的等待时间"
        '
        'CheckBox22
        '
        Me.CheckBox22.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox22.Location = New System.Drawing.Point(96, 112)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Size = New System.Drawing.Size(400, 24)
        Me.CheckBox22.TabIndex = 9
        Me.CheckBox22.Text = "缩短关闭应用程序出错的等待时间"
        '
        'CheckBox21
        '
        Me.CheckBox21.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox21.Location = New System.Drawing.Point(96, 88)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(344, 24)
        Me.CheckBox21.TabIndex = 8
        Me.CheckBox21.Text = "缩短应用程序出错等待时间"
        '
        'CheckBox20
        '
        Me.CheckBox20.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox20.Location = New System.Drawing.Point(96, 64)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(304, 24)
        Me.CheckBox20.TabIndex = 7
        Me.CheckBox20.Text = "自动从内存中释放无用的动态链接库"
        '
        'CheckBox19
        '
        Me.CheckBox19.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox19.Location = New System.Drawing.Point(96, 40)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(408, 24)
        Me.CheckBox19.TabIndex = 6
        Me.CheckBox19.Text = "开启启动优化功能"
        '
        'CheckBox18
        '
        Me.CheckBox18.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox18.Location = New System.Drawing.Point(96, 16)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(424, 24)
        Me.CheckBox18.TabIndex = 5
        Me.CheckBox18.Text = "禁用NTFS文件系统的""更新上次文件访问时间""功能"
        '
        'PictureBox9
        '
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(16, 152)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox9.TabIndex = 1
        Me.PictureBox9.TabStop = False
        '
        'tapMM
        '
        Me.tapMM.Controls.Add(Me.prbMM)
        Me.tapMM.Controls.Add(Me.Button2)
        Me.tapMM.Controls.Add(Me.butMMtj)
        Me.tapMM.Controls.Add(Me.butMMsave)
        Me.tapMM.Controls.Add(Me.GroupBox8)
        Me.tapMM.Controls.Add(Me.GroupBox7)
        Me.tapMM.Controls.Add(Me.GroupBox6)
        Me.tapMM.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.tapMM.ImageIndex = 5
        Me.tapMM.Location = New System.Drawing.Point(4, 23)
        Me.tapMM.Name = "tapMM"
        Me.tapMM.Size = New System.Drawing.Size(607, 429)
        Me.tapMM.TabIndex = 5
        Me.tapMM.Text = "多媒体设置"
        '
        'prbMM
        '
        Me.prbMM.Location = New System.Drawing.Point(8, 392)
        Me.prbMM.Maximum = 1000
        Me.prbMM.Name = "prbMM"
        Me.prbMM.Size = New System.Drawing.Size(288, 23)
        Me.prbMM.TabIndex = 16
        Me.prbMM.Visible = False
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button2.Location = New System.Drawing.Point(512, 384)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(80, 29)
        Me.Button2.TabIndex = 15
        Me.Button2.Text = "取消(&C)"
        '
        'butMMtj
        '
        Me.butMMtj.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butMMtj.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butMMtj.Location = New System.Drawing.Point(408, 384)
        Me.butMMtj.Name = "butMMtj"
        Me.butMMtj.Size = New System.Drawing.Size(80, 29)
        Me.butMMtj.TabIndex = 14
        Me.butMMtj.Text = "推荐设置(&A)"
        '
        'butMMsave
        '
        Me.butMMsave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butMMsave.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butMMsave.Location = New System.Drawing.Point(304, 384)
        Me.butMMsave.Name = "butMMsave"
        Me.butMMsave.Size = New System.Drawing.Size(80, 29)
        Me.butMMsave.TabIndex = 13
        Me.butMMsave.Text = "保存设置(&S)"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.CheckBox30)
        Me.GroupBox8.Controls.Add(Me.CheckBox16)
        Me.GroupBox8.Controls.Add(Me.CheckBox17)
        Me.GroupBox8.Controls.Add(Me.PictureBox8)
        Me.GroupBox8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox8.Location = New System.Drawing.Point(8, 272)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(592, 104)
        Me.GroupBox8.TabIndex = 2
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "其他多媒体设置"
        '
        'CheckBox30
        '
        Me.CheckBox30.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox30.Location = New System.Drawing.Point(112, 72)
        Me.CheckBox30.Name = "CheckBox30"
        Me.CheckBox30.Size = New System.Drawing.Size(328, 24)
        Me.CheckBox30.TabIndex = 4
        Me.CheckBox30.Text = "启用可移动设备的自动运行功能"
        '
        'CheckBox16
        '
        Me.CheckBox16.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox16.Location = New System.Drawing.Point(112, 24)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(216, 24)
        Me.CheckBox16.TabIndex = 3
        Me.CheckBox16.Text = "启用系统内置的光盘刻录功能"
        '
        'CheckBox17
        '
        Me.CheckBox17.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox17.Location = New System.Drawing.Point(112, 48)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(216, 24)
        Me.CheckBox17.TabIndex = 2
        Me.CheckBox17.Text = "启用光盘自动运行功能"
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(24, 32)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox8.TabIndex = 0
        Me.PictureBox8.TabStop = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.CheckBox14)
        Me.GroupBox7.Controls.Add(Me.CheckBox13)
        Me.GroupBox7.Controls.Add(Me.PictureBox7)
        Me.GroupBox7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox7.Location = New System.Drawing.Point(8, 136)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(592, 120)
        Me.GroupBox7.TabIndex = 1
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "声音设置"
        '
        'CheckBox14
        '
        Me.CheckBox14.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox14.Location = New System.Drawing.Point(112, 32)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(216, 24)
        Me.CheckBox14.TabIndex = 3
        Me.CheckBox14.Text = "开启系统的音频服务"
        '
        'CheckBox13
        '
        Me.CheckBox13.Enabled = False
        Me.CheckBox13.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox13.Location = New System.Drawing.Point(112, 56)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(216, 24)
        Me.CheckBox13.TabIndex = 2
        Me.CheckBox13.Text = "完全启用声卡的硬件加速功能"
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(24, 40)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox7.TabIndex = 0
        Me.PictureBox7.TabStop = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.CheckBox15)
        Me.GroupBox6.Controls.Add(Me.CheckBox4)
        Me.GroupBox6.Controls.Add(Me.PictureBox6)
        Me.GroupBox6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox6.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(592, 112)
        Me.GroupBox6.TabIndex = 0
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "显示设置"
        '
        'CheckBox15
        '
        Me.CheckBox15.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox15.Location = New System.Drawing.Point(112, 56)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(280, 24)
        Me.CheckBox15.TabIndex = 4
        Me.CheckBox15.Text = "为Nvdia显卡的属性面板添加超频选项"
        '
        'CheckBox4
        '
        Me.CheckBox4.Enabled = False
        Me.CheckBox4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox4.Location = New System.Drawing.Point(112, 32)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(320, 24)
        Me.CheckBox4.TabIndex = 2
        Me.CheckBox4.Text = "完全启用显卡的硬件加速功能"
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(24, 32)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox6.TabIndex = 0
        Me.PictureBox6.TabStop = False
        '
        'tapBoot
        '
        Me.tapBoot.Controls.Add(Me.Label10)
        Me.tapBoot.Controls.Add(Me.Label11)
        Me.tapBoot.Controls.Add(Me.prbBoot)
        Me.tapBoot.Controls.Add(Me.Button4)
        Me.tapBoot.Controls.Add(Me.butBootTJ)
        Me.tapBoot.Controls.Add(Me.butBootSave)
        Me.tapBoot.Controls.Add(Me.GroupBox11)
        Me.tapBoot.Controls.Add(Me.GroupBox10)
        Me.tapBoot.ImageIndex = 4
        Me.tapBoot.Location = New System.Drawing.Point(4, 23)
        Me.tapBoot.Name = "tapBoot"
        Me.tapBoot.Size = New System.Drawing.Size(607, 429)
        Me.tapBoot.TabIndex = 4
        Me.tapBoot.Text = "启动设置"
        '
        'Label10
        '
        Me.Label10.ForeColor = System.Drawing.Color.Gray
        Me.Label10.Location = New System.Drawing.Point(8, 408)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(216, 16)
        Me.Label10.TabIndex = 25
        Me.Label10.Text = "手动设置工具V1.20版"
        '
        'Label11
        '
        Me.Label11.ForeColor = System.Drawing.Color.Gray
        Me.Label11.Location = New System.Drawing.Point(8, 392)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(216, 16)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "Windows Server 2003设置工具V1.20"
        '
        'prbBoot
        '
        Me.prbBoot.Location = New System.Drawing.Point(8, 352)
        Me.prbBoot.Maximum = 1000
        Me.prbBoot.Name = "prbBoot"
        Me.prbBoot.Size = New System.Drawing.Size(592, 23)
        Me.prbBoot.TabIndex = 23
        Me.prbBoot.Visible = False
        '
        'Button4
        '
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button4.Location = New System.Drawing.Point(512, 384)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(80, 29)
        Me.Button4.TabIndex = 22
        Me.Button4.Text = "取消(&C)"
        '
        'butBootTJ
        '
        Me.butBootTJ.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butBootTJ.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butBootTJ.Location = New System.Drawing.Point(408, 384)
        Me.butBootTJ.Name = "butBootTJ"
        Me.butBootTJ.Size = New System.Drawing.Size(80, 29)
        Me.butBootTJ.TabIndex = 21
        Me.butBootTJ.Text = "推荐设置(&A)"
        '
        'butBootSave
        '
        Me.butBootSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butBootSave.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butBootSave.Location = New System.Drawing.Point(304, 384)
        Me.butBootSave.Name = "butBootSave"
        Me.butBootSave.Size = New System.Drawing.Size(80, 29)
        Me.butBootSave.TabIndex = 20
        Me.butBootSave.Text = "保存设置(&S)"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.LinkLabel4)
        Me.GroupBox11.Controls.Add(Me.PictureBox12)
        Me.GroupBox11.Controls.Add(Me.CheckBox31)
        Me.GroupBox11.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox11.Location = New System.Drawing.Point(8, 120)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(592, 192)
        Me.GroupBox11.TabIndex = 4
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "启动选项"
        '
        'LinkLabel4
        '
        Me.LinkLabel4.Location = New System.Drawing.Point(80, 112)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(344, 23)
        Me.LinkLabel4.TabIndex = 8
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "要管理启动项目，请点击这里运行""系统配置实用程序"""
        '
        'PictureBox12
        '
        Me.PictureBox12.Image = CType(resources.GetObject("PictureBox12.Image"), System.Drawing.Image)
        Me.PictureBox12.Location = New System.Drawing.Point(8, 80)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox12.TabIndex = 7
        Me.PictureBox12.TabStop = False
        '
        'CheckBox31
        '
        Me.CheckBox31.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox31.Location = New System.Drawing.Point(80, 80)
        Me.CheckBox31.Name = "CheckBox31"
        Me.CheckBox31.Size = New System.Drawing.Size(424, 24)
        Me.CheckBox31.TabIndex = 6
        Me.CheckBox31.Text = "系统启动失败时不写入任何调试信息"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label7)
        Me.GroupBox10.Controls.Add(Me.Label6)
        Me.GroupBox10.Controls.Add(Me.Label5)
        Me.GroupBox10.Controls.Add(Me.trbBoot)
        Me.GroupBox10.Controls.Add(Me.PictureBox11)
        Me.GroupBox10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox10.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(592, 88)
        Me.GroupBox10.TabIndex = 0
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "系统预读"
        '
        'Label7
        '
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label7.Font = New System.Drawing.Font("宋体", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Indigo
        Me.Label7.Location = New System.Drawing.Point(288, 56)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(296, 16)
        Me.Label7.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label6.Font = New System.Drawing.Font("宋体", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(288, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(296, 16)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "系统预读时间"
        '
        'Label5
        '
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label5.Font = New System.Drawing.Font("宋体", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Indigo
        Me.Label5.Location = New System.Drawing.Point(72, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 16)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "系统预读时间"
        '
        'trbBoot
        '
        Me.trbBoot.LargeChange = 1
        Me.trbBoot.Location = New System.Drawing.Point(176, 32)
        Me.trbBoot.Maximum = 5
        Me.trbBoot.Minimum = 1
        Me.trbBoot.Name = "trbBoot"
        Me.trbBoot.TabIndex = 3
        Me.trbBoot.Value = 1
        '
        'PictureBox11
        '
        Me.PictureBox11.Image = CType(resources.GetObject("PictureBox11.Image"), System.Drawing.Image)
        Me.PictureBox11.Location = New System.Drawing.Point(8, 16)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox11.TabIndex = 2
        Me.PictureBox11.TabStop = False
        '
        'ilsSet2
        '
        Me.ilsSet2.ImageSize = New System.Drawing.Size(16, 16)
        Me.ilsSet2.ImageStream = CType(resources.GetObject("ilsSet2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilsSet2.TransparentColor = System.Drawing.Color.Transparent
        '
        'frmSet2
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(618, 456)
        Me.Controls.Add(Me.tabMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSet2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmSet2"
        Me.tabMain.ResumeLayout(False)
        Me.tapCS2p.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.tapMem.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.trbIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tapY.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.tapMM.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.tapBoot.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        CType(Me.trbBoot, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class

Partial Class frmJf

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	Friend WithEvents LinkLabel5 As System.Windows.Forms.LinkLabel
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents prbDisk As System.Windows.Forms.ProgressBar
	Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
	Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
	Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
	Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
	Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
	Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
	Friend WithEvents butAct As System.Windows.Forms.Button
	Friend WithEvents butExit As System.Windows.Forms.Button
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmJf))
		Me.LinkLabel5 = New System.Windows.Forms.LinkLabel
		Me.Label9 = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.CheckBox7 = New System.Windows.Forms.CheckBox
		Me.CheckBox6 = New System.Windows.Forms.CheckBox
		Me.CheckBox5 = New System.Windows.Forms.CheckBox
		Me.CheckBox4 = New System.Windows.Forms.CheckBox
		Me.CheckBox3 = New System.Windows.Forms.CheckBox
		Me.CheckBox2 = New System.Windows.Forms.CheckBox
		Me.CheckBox1 = New System.Windows.Forms.CheckBox
		Me.PictureBox1 = New System.Windows.Forms.PictureBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.butAct = New System.Windows.Forms.Button
		Me.butExit = New System.Windows.Forms.Button
		Me.Label2 = New System.Windows.Forms.Label
		Me.prbDisk = New System.Windows.Forms.ProgressBar
		Me.GroupBox1.SuspendLayout()
		Me.SuspendLayout()
		'
		'LinkLabel5
		'
		Me.LinkLabel5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.LinkLabel5.Location = New System.Drawing.Point(8, 360)
		Me.LinkLabel5.Name = "LinkLabel5"
		Me.LinkLabel5.Size = New System.Drawing.Size(120, 16)
		Me.LinkLabel5.TabIndex = 15
		Me.LinkLabel5.TabStop = True
		Me.LinkLabel5.Text = "作者：王小明"
		'
		'Label9
		'
		Me.Label9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.Label9.ForeColor = System.Drawing.Color.Gray
		Me.Label9.Location = New System.Drawing.Point(8, 344)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(216, 16)
		Me.Label9.TabIndex = 14
		Me.Label9.Text = "系统减肥实用工具V1.03版"
		'
		'Label8
		'
		Me.Label8.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.Label8.ForeColor = System.Drawing.Color.Gray
		Me.Label8.Location = New System.Drawing.Point(8, 328)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(216, 16)
		Me.Label8.TabIndex = 13
		Me.Label8.Text = "Windows Server 2003设置工具V1.20"
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.CheckBox7)
		Me.GroupBox1.Controls.Add(Me.CheckBox6)
		Me.GroupBox1.Controls.Add(Me.CheckBox5)
		Me.GroupBox1.Controls.Add(Me.CheckBox4)
		Me.GroupBox1.Controls.Add(Me.CheckBox3)
		Me.GroupBox1.Controls.Add(Me.CheckBox2)
		Me.GroupBox1.Controls.Add(Me.CheckBox1)
		Me.GroupBox1.Controls.Add(Me.PictureBox1)
		Me.GroupBox1.Controls.Add(Me.Label1)
		Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.GroupBox1.Location = New System.Drawing.Point(8, 0)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(728, 256)
		Me.GroupBox1.TabIndex = 16
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "请选择减肥项目，然后按[开始减肥按钮]！"
		'
		'CheckBox7
		'
		Me.CheckBox7.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.CheckBox7.ForeColor = System.Drawing.Color.DarkSlateGray
		Me.CheckBox7.Location = New System.Drawing.Point(80, 216)
		Me.CheckBox7.Name = "CheckBox7"
		Me.CheckBox7.Size = New System.Drawing.Size(624, 24)
		Me.CheckBox7.TabIndex = 19
		Me.CheckBox7.Text = "删除不常用的系统字体，可释放30M左右空间(不推荐)"
		'
		'CheckBox6
		'
		Me.CheckBox6.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.CheckBox6.ForeColor = System.Drawing.Color.DarkSlateGray
		Me.CheckBox6.Location = New System.Drawing.Point(80, 192)
		Me.CheckBox6.Name = "CheckBox6"
		Me.CheckBox6.Size = New System.Drawing.Size(624, 24)
		Me.CheckBox6.TabIndex = 7
		Me.CheckBox6.Text = "全部删除系统自带的墙纸、屏幕保护程序等"
		'
		'CheckBox5
		'
		Me.CheckBox5.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.CheckBox5.ForeColor = System.Drawing.Color.DarkSlateGray
		Me.CheckBox5.Location = New System.Drawing.Point(80, 168)
		Me.CheckBox5.Name = "CheckBox5"
		Me.CheckBox5.Size = New System.Drawing.Size(440, 24)
		Me.CheckBox5.TabIndex = 6
		Me.CheckBox5.Text = "删除在系统盘的系统预读文件、临时文件、IE临时文件、历史记录"
		'
		'CheckBox4
		'
		Me.CheckBox4.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.CheckBox4.ForeColor = System.Drawing.Color.DarkSlateGray
		Me.CheckBox4.Location = New System.Drawing.Point(80, 144)
		Me.CheckBox4.Name = "CheckBox4"
		Me.CheckBox4.Size = New System.Drawing.Size(624, 24)
		Me.CheckBox4.TabIndex = 5
		Me.CheckBox4.Text = "删除多余的日韩和繁体输入法，可释放80M磁盘空间。一般用户并不需要这些输入法"
		'
		'CheckBox3
		'
		Me.CheckBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.CheckBox3.ForeColor = System.Drawing.Color.DarkSlateGray
		Me.CheckBox3.Location = New System.Drawing.Point(80, 120)
		Me.CheckBox3.Name = "CheckBox3"
		Me.CheckBox3.Size = New System.Drawing.Size(632, 24)
		Me.CheckBox3.TabIndex = 4
		Me.CheckBox3.Text = "删除系统帮助文件，可释放45M磁盘空间。删除后将无法启动帮助与支持服务。"
		'
		'CheckBox2
		'
		Me.CheckBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.CheckBox2.ForeColor = System.Drawing.Color.DarkSlateGray
		Me.CheckBox2.Location = New System.Drawing.Point(80, 96)
		Me.CheckBox2.Name = "CheckBox2"
		Me.CheckBox2.Size = New System.Drawing.Size(640, 24)
		Me.CheckBox2.TabIndex = 3
		Me.CheckBox2.Text = "删除DLL备份文件，可释放164M磁盘空间(Windows 2003)。删除后系统将失去系统文件保护功能。"
		'
		'CheckBox1
		'
		Me.CheckBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.CheckBox1.ForeColor = System.Drawing.Color.DarkSlateGray
		Me.CheckBox1.Location = New System.Drawing.Point(80, 72)
		Me.CheckBox1.Name = "CheckBox1"
		Me.CheckBox1.Size = New System.Drawing.Size(640, 24)
		Me.CheckBox1.TabIndex = 2
		Me.CheckBox1.Text = "删除驱动程序备份文件，可释放72M磁盘空间。删除后安装新硬件会提示插入系统光盘。"
		'
		'PictureBox1
		'
		Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
		Me.PictureBox1.Location = New System.Drawing.Point(24, 24)
		Me.PictureBox1.Name = "PictureBox1"
		Me.PictureBox1.Size = New System.Drawing.Size(27, 86)
		Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.PictureBox1.TabIndex = 1
		Me.PictureBox1.TabStop = False
		'
		'Label1
		'
		Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.Label1.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.Label1.ForeColor = System.Drawing.Color.Navy
		Me.Label1.Location = New System.Drawing.Point(80, 24)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(632, 48)
		Me.Label1.TabIndex = 0
		Me.Label1.Text = "注意：某些减肥项目可能会给您的系统带来一定的副作用！一般用户请选推荐的项目！减肥完成后系" & _
		"统可能会提示插入系统光盘，此时您应该点击取消，否则减肥的操作将无效！"
		'
		'butAct
		'
		Me.butAct.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.butAct.Location = New System.Drawing.Point(536, 336)
		Me.butAct.Name = "butAct"
		Me.butAct.Size = New System.Drawing.Size(88, 23)
		Me.butAct.TabIndex = 18
		Me.butAct.Text = "开始减肥(&S)"
		'
		'butExit
		'
		Me.butExit.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.butExit.Location = New System.Drawing.Point(648, 336)
		Me.butExit.Name = "butExit"
		Me.butExit.Size = New System.Drawing.Size(80, 23)
		Me.butExit.TabIndex = 19
		Me.butExit.Text = "退出(&X)"
		'
		'Label2
		'
		Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.Label2.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.Label2.ForeColor = System.Drawing.Color.Crimson
		Me.Label2.Location = New System.Drawing.Point(16, 264)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(712, 22)
		Me.Label2.TabIndex = 20
		Me.Label2.Text = "Windows系统所在的分区："
		'
		'prbDisk
		'
		Me.prbDisk.Location = New System.Drawing.Point(8, 288)
		Me.prbDisk.Name = "prbDisk"
		Me.prbDisk.Size = New System.Drawing.Size(720, 23)
		Me.prbDisk.TabIndex = 21
		'
		'frmJf
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(7, 16)
		Me.BackColor = System.Drawing.Color.SeaShell
		Me.ClientSize = New System.Drawing.Size(738, 376)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.butExit)
		Me.Controls.Add(Me.butAct)
		Me.Controls.Add(Me.GroupBox1)
		Me.Controls.Add(Me.LinkLabel5)
		Me.Controls.Add(Me.Label9)
		Me.Controls.Add(Me.Label8)
		Me.Controls.Add(Me.prbDisk)
		Me.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmJf"
		Me.Text = "frmJf"
		Me.GroupBox1.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub

End Class

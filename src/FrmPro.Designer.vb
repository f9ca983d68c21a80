Partial Class FrmPro
	Inherits System.Windows.Forms.Form

	'窗体重写 dispose 以清理组件列表。
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Windows 窗体设计器所必需的
	Private components As System.ComponentModel.IContainer

	Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents lbPro As System.Windows.Forms.ListBox
	Friend WithEvents lbMess As System.Windows.Forms.ListBox
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents tapInfo As System.Windows.Forms.TabPage
	Friend WithEvents tapMoudle As System.Windows.Forms.TabPage
	Friend WithEvents lstModInfo As System.Windows.Forms.ListBox
	Friend WithEvents lstMod As System.Windows.Forms.ListBox
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
	Friend WithEvents Button1 As System.Windows.Forms.Button
	Friend WithEvents Button2 As System.Windows.Forms.Button
	Friend WithEvents Button3 As System.Windows.Forms.Button
	Friend WithEvents Button4 As System.Windows.Forms.Button
	Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
	Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
	Friend WithEvents ofdPro As System.Windows.Forms.OpenFileDialog
	Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
	Friend WithEvents sfdSave As System.Windows.Forms.SaveFileDialog
	'注意: 以下过程是 Windows 窗体设计器所必需的
	'可以使用 Windows 窗体设计器修改它。  
	'不要使用代码编辑器修改它。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmPro))
		Me.TabControl2 = New System.Windows.Forms.TabControl
		Me.tapInfo = New System.Windows.Forms.TabPage
		Me.LinkLabel4 = New System.Windows.Forms.LinkLabel
		Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
		Me.Label2 = New System.Windows.Forms.Label
		Me.lbMess = New System.Windows.Forms.ListBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.lbPro = New System.Windows.Forms.ListBox
		Me.tapMoudle = New System.Windows.Forms.TabPage
		Me.LinkLabel3 = New System.Windows.Forms.LinkLabel
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.lstModInfo = New System.Windows.Forms.ListBox
		Me.lstMod = New System.Windows.Forms.ListBox
		Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
		Me.Button1 = New System.Windows.Forms.Button
		Me.Button2 = New System.Windows.Forms.Button
		Me.Button3 = New System.Windows.Forms.Button
		Me.Button4 = New System.Windows.Forms.Button
		Me.ofdPro = New System.Windows.Forms.OpenFileDialog
		Me.sfdSave = New System.Windows.Forms.SaveFileDialog
		Me.TabControl2.SuspendLayout()
		Me.tapInfo.SuspendLayout()
		Me.tapMoudle.SuspendLayout()
		Me.SuspendLayout()
		'
		'TabControl2
		'
		Me.TabControl2.Controls.Add(Me.tapInfo)
		Me.TabControl2.Controls.Add(Me.tapMoudle)
		Me.TabControl2.Location = New System.Drawing.Point(3, 1)
		Me.TabControl2.Name = "TabControl2"
		Me.TabControl2.SelectedIndex = 0
		Me.TabControl2.Size = New System.Drawing.Size(624, 416)
		Me.TabControl2.TabIndex = 3
		'
		'tapInfo
		'
		Me.tapInfo.Controls.Add(Me.LinkLabel4)
		Me.tapInfo.Controls.Add(Me.LinkLabel2)
		Me.tapInfo.Controls.Add(Me.Label2)
		Me.tapInfo.Controls.Add(Me.lbMess)
		Me.tapInfo.Controls.Add(Me.Label1)
		Me.tapInfo.Controls.Add(Me.lbPro)
		Me.tapInfo.Location = New System.Drawing.Point(4, 21)
		Me.tapInfo.Name = "tapInfo"
		Me.tapInfo.Size = New System.Drawing.Size(616, 391)
		Me.tapInfo.TabIndex = 0
		Me.tapInfo.Text = "进程的详细信息"
		'
		'LinkLabel4
		'
		Me.LinkLabel4.BackColor = System.Drawing.SystemColors.Window
		Me.LinkLabel4.Location = New System.Drawing.Point(336, 352)
		Me.LinkLabel4.Name = "LinkLabel4"
		Me.LinkLabel4.Size = New System.Drawing.Size(160, 23)
		Me.LinkLabel4.TabIndex = 12
		Me.LinkLabel4.TabStop = True
		Me.LinkLabel4.Text = "输出该进程信息到文本文件"
		'
		'LinkLabel2
		'
		Me.LinkLabel2.BackColor = System.Drawing.SystemColors.Window
		Me.LinkLabel2.Location = New System.Drawing.Point(224, 352)
		Me.LinkLabel2.Name = "LinkLabel2"
		Me.LinkLabel2.Size = New System.Drawing.Size(192, 23)
		Me.LinkLabel2.TabIndex = 11
		Me.LinkLabel2.TabStop = True
		Me.LinkLabel2.Text = "打开该进程的文件"
		'
		'Label2
		'
		Me.Label2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.Label2.Location = New System.Drawing.Point(208, 16)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(400, 23)
		Me.Label2.TabIndex = 6
		Me.Label2.Text = "进程的详细信息"
		'
		'lbMess
		'
		Me.lbMess.ItemHeight = 12
		Me.lbMess.Location = New System.Drawing.Point(216, 40)
		Me.lbMess.Name = "lbMess"
		Me.lbMess.Size = New System.Drawing.Size(392, 340)
		Me.lbMess.TabIndex = 5
		'
		'Label1
		'
		Me.Label1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.Label1.Location = New System.Drawing.Point(8, 16)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(200, 23)
		Me.Label1.TabIndex = 4
		Me.Label1.Text = "所有的进程，共X个"
		'
		'lbPro
		'
		Me.lbPro.ItemHeight = 12
		Me.lbPro.Location = New System.Drawing.Point(8, 40)
		Me.lbPro.Name = "lbPro"
		Me.lbPro.Size = New System.Drawing.Size(200, 340)
		Me.lbPro.TabIndex = 3
		'
		'tapMoudle
		'
		Me.tapMoudle.Controls.Add(Me.LinkLabel3)
		Me.tapMoudle.Controls.Add(Me.Label3)
		Me.tapMoudle.Controls.Add(Me.Label4)
		Me.tapMoudle.Controls.Add(Me.lstModInfo)
		Me.tapMoudle.Controls.Add(Me.lstMod)
		Me.tapMoudle.Location = New System.Drawing.Point(4, 21)
		Me.tapMoudle.Name = "tapMoudle"
		Me.tapMoudle.Size = New System.Drawing.Size(616, 391)
		Me.tapMoudle.TabIndex = 1
		Me.tapMoudle.Text = "进程关联的模块"
		'
		'LinkLabel3
		'
		Me.LinkLabel3.BackColor = System.Drawing.SystemColors.Window
		Me.LinkLabel3.Location = New System.Drawing.Point(224, 352)
		Me.LinkLabel3.Name = "LinkLabel3"
		Me.LinkLabel3.Size = New System.Drawing.Size(192, 23)
		Me.LinkLabel3.TabIndex = 11
		Me.LinkLabel3.TabStop = True
		Me.LinkLabel3.Text = "打开该模块的文件"
		'
		'Label3
		'
		Me.Label3.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.Label3.Location = New System.Drawing.Point(208, 16)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(400, 23)
		Me.Label3.TabIndex = 9
		Me.Label3.Text = "模块的详细信息"
		'
		'Label4
		'
		Me.Label4.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.Label4.Location = New System.Drawing.Point(8, 16)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(200, 23)
		Me.Label4.TabIndex = 8
		Me.Label4.Text = "该进程所有的模块"
		'
		'lstModInfo
		'
		Me.lstModInfo.ItemHeight = 12
		Me.lstModInfo.Location = New System.Drawing.Point(216, 40)
		Me.lstModInfo.Name = "lstModInfo"
		Me.lstModInfo.Size = New System.Drawing.Size(392, 340)
		Me.lstModInfo.TabIndex = 7
		'
		'lstMod
		'
		Me.lstMod.ItemHeight = 12
		Me.lstMod.Location = New System.Drawing.Point(8, 40)
		Me.lstMod.Name = "lstMod"
		Me.lstMod.Size = New System.Drawing.Size(200, 340)
		Me.lstMod.TabIndex = 6
		'
		'LinkLabel1
		'
		Me.LinkLabel1.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.LinkLabel1.Location = New System.Drawing.Point(8, 432)
		Me.LinkLabel1.Name = "LinkLabel1"
		Me.LinkLabel1.Size = New System.Drawing.Size(144, 16)
		Me.LinkLabel1.TabIndex = 4
		Me.LinkLabel1.TabStop = True
		Me.LinkLabel1.Text = "点击这里运行任务管理器"
		'
		'Button1
		'
		Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.Button1.Location = New System.Drawing.Point(376, 432)
		Me.Button1.Name = "Button1"
		Me.Button1.TabIndex = 5
		Me.Button1.Text = "新建任务"
		'
		'Button2
		'
		Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.Button2.Location = New System.Drawing.Point(464, 432)
		Me.Button2.Name = "Button2"
		Me.Button2.TabIndex = 6
		Me.Button2.Text = "结束进程"
		'
		'Button3
		'
		Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.Button3.Location = New System.Drawing.Point(288, 432)
		Me.Button3.Name = "Button3"
		Me.Button3.TabIndex = 7
		Me.Button3.Text = "刷新"
		'
		'Button4
		'
		Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.Button4.Location = New System.Drawing.Point(552, 432)
		Me.Button4.Name = "Button4"
		Me.Button4.TabIndex = 8
		Me.Button4.Text = "退出"
		'
		'FrmPro
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
		Me.ClientSize = New System.Drawing.Size(632, 462)
		Me.Controls.Add(Me.Button4)
		Me.Controls.Add(Me.Button3)
		Me.Controls.Add(Me.Button2)
		Me.Controls.Add(Me.Button1)
		Me.Controls.Add(Me.LinkLabel1)
		Me.Controls.Add(Me.TabControl2)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Name = "FrmPro"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "系统进程管理程序---Windows Server 2003设置工具"
		Me.TabControl2.ResumeLayout(False)
		Me.tapInfo.ResumeLayout(False)
		Me.tapMoudle.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub

End Class

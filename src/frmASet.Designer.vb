Partial Class frmASet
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

    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  请不要使用代码编辑器修改它。
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tapOem As System.Windows.Forms.TabPage
    Friend WithEvents tapLogon As System.Windows.Forms.TabPage
    Friend WithEvents TapDesk As System.Windows.Forms.TabPage
    Friend WithEvents tapCmd As System.Windows.Forms.TabPage
    Friend WithEvents ilsaSet As System.Windows.Forms.ImageList
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtCmd As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents butCmdPv As System.Windows.Forms.Button
    Friend WithEvents cmbCMD As System.Windows.Forms.ComboBox
    Friend WithEvents butCmdLoad As System.Windows.Forms.Button
    Friend WithEvents butCmdSave As System.Windows.Forms.Button
    Friend WithEvents butcmdExit As System.Windows.Forms.Button
    Friend WithEvents butCmdClear As System.Windows.Forms.Button
    Friend WithEvents prbCmd As System.Windows.Forms.ProgressBar
    Friend WithEvents butCmdInsert As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents butLogonExit As System.Windows.Forms.Button
    Friend WithEvents ButLogonClear As System.Windows.Forms.Button
    Friend WithEvents butLogonSave As System.Windows.Forms.Button
    Friend WithEvents txtLoInfo As System.Windows.Forms.TextBox
    Friend WithEvents txtCaption As System.Windows.Forms.TextBox
    Friend WithEvents txtLogon As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents txtOemAdd As System.Windows.Forms.TextBox
    Friend WithEvents txtOem As System.Windows.Forms.TextBox
    Friend WithEvents butOpenImage As System.Windows.Forms.Button
    Friend WithEvents butOemSave As System.Windows.Forms.Button
    Friend WithEvents butOemExit As System.Windows.Forms.Button
    Friend WithEvents butOemV As System.Windows.Forms.Button
    Friend WithEvents butOemClear As System.Windows.Forms.Button
    Friend WithEvents txtOEMSys As System.Windows.Forms.TextBox
    Friend WithEvents txtOemUser As System.Windows.Forms.TextBox
    Friend WithEvents txtOemORG As System.Windows.Forms.TextBox
    Friend WithEvents txtOemLk As System.Windows.Forms.TextBox
    Friend WithEvents ofdOem As System.Windows.Forms.OpenFileDialog
    Friend WithEvents PicOem As System.Windows.Forms.PictureBox
    Friend WithEvents txtOemInfo As System.Windows.Forms.TextBox
    Friend WithEvents ofdDisk As System.Windows.Forms.OpenFileDialog
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtDeskDir As System.Windows.Forms.TextBox
    Friend WithEvents fbdDesk As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents lstDesk As System.Windows.Forms.ListBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents butDeskEdit As System.Windows.Forms.Button
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents ButEditSave As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmASet))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tapLogon = New System.Windows.Forms.TabPage
        Me.butLogonExit = New System.Windows.Forms.Button
        Me.ButLogonClear = New System.Windows.Forms.Button
        Me.butLogonSave = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtLogon = New System.Windows.Forms.TextBox
        Me.txtCaption = New System.Windows.Forms.TextBox
        Me.txtLoInfo = New System.Windows.Forms.TextBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TapDesk = New System.Windows.Forms.TabPage
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.butDeskEdit = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtDeskDir = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.lstDesk = New System.Windows.Forms.ListBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.ButEditSave = New System.Windows.Forms.Button
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.tapCmd = New System.Windows.Forms.TabPage
        Me.prbCmd = New System.Windows.Forms.ProgressBar
        Me.butcmdExit = New System.Windows.Forms.Button
        Me.butCmdLoad = New System.Windows.Forms.Button
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.butCmdInsert = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbCMD = New System.Windows.Forms.ComboBox
        Me.butCmdClear = New System.Windows.Forms.Button
        Me.butCmdSave = New System.Windows.Forms.Button
        Me.butCmdPv = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtCmd = New System.Windows.Forms.TextBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.tapOem = New System.Windows.Forms.TabPage
        Me.txtOemInfo = New System.Windows.Forms.TextBox
        Me.PicOem = New System.Windows.Forms.PictureBox
        Me.txtOemLk = New System.Windows.Forms.TextBox
        Me.txtOemORG = New System.Windows.Forms.TextBox
        Me.txtOemUser = New System.Windows.Forms.TextBox
        Me.txtOEMSys = New System.Windows.Forms.TextBox
        Me.butOemClear = New System.Windows.Forms.Button
        Me.butOemV = New System.Windows.Forms.Button
        Me.butOemExit = New System.Windows.Forms.Button
        Me.butOemSave = New System.Windows.Forms.Button
        Me.butOpenImage = New System.Windows.Forms.Button
        Me.txtOemAdd = New System.Windows.Forms.TextBox
        Me.txtOem = New System.Windows.Forms.TextBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.ilsaSet = New System.Windows.Forms.ImageList(Me.components)
        Me.ofdOem = New System.Windows.Forms.OpenFileDialog
        Me.ofdDisk = New System.Windows.Forms.OpenFileDialog
        Me.fbdDesk = New System.Windows.Forms.FolderBrowserDialog
        Me.TabControl1.SuspendLayout()
        Me.tapLogon.SuspendLayout()
        Me.TapDesk.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tapCmd.SuspendLayout()
        Me.tapOem.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tapLogon)
        Me.TabControl1.Controls.Add(Me.TapDesk)
        Me.TabControl1.Controls.Add(Me.tapCmd)
        Me.TabControl1.Controls.Add(Me.tapOem)
        Me.TabControl1.ImageList = Me.ilsaSet
        Me.TabControl1.Location = New System.Drawing.Point(2, 2)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(575, 503)
        Me.TabControl1.TabIndex = 0
        '
        'tapLogon
        '
        Me.tapLogon.BackColor = System.Drawing.Color.Lavender
        Me.tapLogon.Controls.Add(Me.butLogonExit)
        Me.tapLogon.Controls.Add(Me.ButLogonClear)
        Me.tapLogon.Controls.Add(Me.butLogonSave)
        Me.tapLogon.Controls.Add(Me.Button5)
        Me.tapLogon.Controls.Add(Me.Label7)
        Me.tapLogon.Controls.Add(Me.Label6)
        Me.tapLogon.Controls.Add(Me.Label5)
        Me.tapLogon.Controls.Add(Me.txtLogon)
        Me.tapLogon.Controls.Add(Me.txtCaption)
        Me.tapLogon.Controls.Add(Me.txtLoInfo)
        Me.tapLogon.Controls.Add(Me.PictureBox2)
        Me.tapLogon.Controls.Add(Me.Label4)
        Me.tapLogon.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.tapLogon.ImageIndex = 1
        Me.tapLogon.Location = New System.Drawing.Point(4, 23)
        Me.tapLogon.Name = "tapLogon"
        Me.tapLogon.Size = New System.Drawing.Size(567, 476)
        Me.tapLogon.TabIndex = 1
        Me.tapLogon.Text = "登录对话框"
        '
        'butLogonExit
        '
        Me.butLogonExit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butLogonExit.Location = New System.Drawing.Point(464, 440)
        Me.butLogonExit.Name = "butLogonExit"
        Me.butLogonExit.Size = New System.Drawing.Size(88, 23)
        Me.butLogonExit.TabIndex = 17
        Me.butLogonExit.Text = "退出(&X)"
        '
        'ButLogonClear
        '
        Me.ButLogonClear.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButLogonClear.Location = New System.Drawing.Point(240, 440)
        Me.ButLogonClear.Name = "ButLogonClear"
        Me.ButLogonClear.Size = New System.Drawing.Size(88, 23)
        Me.ButLogonClear.TabIndex = 15
        Me.ButLogonClear.Text = "清除(&C)"
        '
        'butLogonSave
        '
        Me.butLogonSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butLogonSave.Location = New System.Drawing.Point(352, 440)
        Me.butLogonSave.Name = "butLogonSave"
        Me.butLogonSave.Size = New System.Drawing.Size(88, 23)
        Me.butLogonSave.TabIndex = 14
        Me.butLogonSave.Text = "保存(&S)"
        '
        'Button5
        '
        Me.Button5.Enabled = False
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button5.Location = New System.Drawing.Point(128, 440)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(88, 23)
        Me.Button5.TabIndex = 13
        Me.Button5.Text = "预览效果(&V)"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label7.Location = New System.Drawing.Point(8, 408)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(152, 23)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "输入弹出对话框内容："
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label6.Location = New System.Drawing.Point(8, 376)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(152, 23)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "输入弹出对话框标题："
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label5.Location = New System.Drawing.Point(8, 344)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(152, 23)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "输入登录对话框文字："
        '
        'txtLogon
        '
        Me.txtLogon.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtLogon.Location = New System.Drawing.Point(160, 336)
        Me.txtLogon.Name = "txtLogon"
        Me.txtLogon.Size = New System.Drawing.Size(400, 23)
        Me.txtLogon.TabIndex = 6
        Me.txtLogon.Text = ""
        '
        'txtCaption
        '
        Me.txtCaption.Location = New System.Drawing.Point(160, 368)
        Me.txtCaption.Name = "txtCaption"
        Me.txtCaption.Size = New System.Drawing.Size(400, 23)
        Me.txtCaption.TabIndex = 5
        Me.txtCaption.Text = ""
        '
        'txtLoInfo
        '
        Me.txtLoInfo.Location = New System.Drawing.Point(160, 400)
        Me.txtLoInfo.Name = "txtLoInfo"
        Me.txtLoInfo.Size = New System.Drawing.Size(400, 23)
        Me.txtLoInfo.TabIndex = 4
        Me.txtLoInfo.Text = ""
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(8, 40)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(418, 276)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 3
        Me.PictureBox2.TabStop = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DeepPink
        Me.Label4.Location = New System.Drawing.Point(8, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(552, 40)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "您可以设置一段文字显示在登录对话框上，任何使用这台计算机的用户都能看到该消息。设置好的效果如图。如果" & _
        "您不使用这个功能，请不要输入任何内容，然后保存。"
        '
        'TapDesk
        '
        Me.TapDesk.Controls.Add(Me.Button1)
        Me.TapDesk.Controls.Add(Me.GroupBox2)
        Me.TapDesk.Controls.Add(Me.GroupBox1)
        Me.TapDesk.ImageIndex = 2
        Me.TapDesk.Location = New System.Drawing.Point(4, 23)
        Me.TapDesk.Name = "TapDesk"
        Me.TapDesk.Size = New System.Drawing.Size(567, 476)
        Me.TapDesk.TabIndex = 3
        Me.TapDesk.Text = "桌面和系统设置"
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Location = New System.Drawing.Point(464, 440)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(88, 23)
        Me.Button1.TabIndex = 14
        Me.Button1.Text = "退出程序(&X)"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.LinkLabel1)
        Me.GroupBox2.Controls.Add(Me.butDeskEdit)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.txtDeskDir)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.lstDesk)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(8, 144)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(552, 288)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "系统设置"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(8, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(536, 55)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "注意：修改这些文件夹的位置只会修改他们所在的路径，并不会复制原文件到新位置上！这些操作可能将会导致系统不稳定或者出" & _
        "现问题，请谨慎修改。"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Location = New System.Drawing.Point(320, 160)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(80, 16)
        Me.LinkLabel1.TabIndex = 15
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "打开该文件夹"
        '
        'butDeskEdit
        '
        Me.butDeskEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butDeskEdit.Location = New System.Drawing.Point(224, 152)
        Me.butDeskEdit.Name = "butDeskEdit"
        Me.butDeskEdit.Size = New System.Drawing.Size(88, 23)
        Me.butDeskEdit.TabIndex = 13
        Me.butDeskEdit.Text = "修改位置(&E)"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label9.Location = New System.Drawing.Point(224, 96)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(184, 16)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "该文件夹所在位置："
        '
        'txtDeskDir
        '
        Me.txtDeskDir.Enabled = False
        Me.txtDeskDir.Location = New System.Drawing.Point(224, 120)
        Me.txtDeskDir.Name = "txtDeskDir"
        Me.txtDeskDir.Size = New System.Drawing.Size(320, 21)
        Me.txtDeskDir.TabIndex = 2
        Me.txtDeskDir.Text = ""
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label8.Location = New System.Drawing.Point(8, 80)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(184, 16)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "修改系统文件夹的位置"
        '
        'lstDesk
        '
        Me.lstDesk.ItemHeight = 12
        Me.lstDesk.Location = New System.Drawing.Point(8, 96)
        Me.lstDesk.Name = "lstDesk"
        Me.lstDesk.Size = New System.Drawing.Size(200, 184)
        Me.lstDesk.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckBox4)
        Me.GroupBox1.Controls.Add(Me.ButEditSave)
        Me.GroupBox1.Controls.Add(Me.CheckBox3)
        Me.GroupBox1.Controls.Add(Me.CheckBox2)
        Me.GroupBox1.Controls.Add(Me.PictureBox4)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(552, 120)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "桌面设置"
        '
        'CheckBox4
        '
        Me.CheckBox4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox4.Location = New System.Drawing.Point(120, 72)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(312, 32)
        Me.CheckBox4.TabIndex = 3
        Me.CheckBox4.Text = "在桌面上显示Windows版本信息"
        '
        'ButEditSave
        '
        Me.ButEditSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButEditSave.Location = New System.Drawing.Point(456, 88)
        Me.ButEditSave.Name = "ButEditSave"
        Me.ButEditSave.Size = New System.Drawing.Size(80, 23)
        Me.ButEditSave.TabIndex = 2
        Me.ButEditSave.Text = "保存设置(&S)"
        '
        'CheckBox3
        '
        Me.CheckBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox3.Location = New System.Drawing.Point(120, 48)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(392, 32)
        Me.CheckBox3.TabIndex = 1
        Me.CheckBox3.Text = "创建快捷方式不增加""快捷方式到""字样"
        '
        'CheckBox2
        '
        Me.CheckBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox2.Location = New System.Drawing.Point(120, 24)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(392, 32)
        Me.CheckBox2.TabIndex = 0
        Me.CheckBox2.Text = "不显示快捷方式上面的小箭头"
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(8, 24)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 0
        Me.PictureBox4.TabStop = False
        '
        'tapCmd
        '
        Me.tapCmd.Controls.Add(Me.prbCmd)
        Me.tapCmd.Controls.Add(Me.butcmdExit)
        Me.tapCmd.Controls.Add(Me.butCmdLoad)
        Me.tapCmd.Controls.Add(Me.CheckBox1)
        Me.tapCmd.Controls.Add(Me.butCmdInsert)
        Me.tapCmd.Controls.Add(Me.Label3)
        Me.tapCmd.Controls.Add(Me.cmbCMD)
        Me.tapCmd.Controls.Add(Me.butCmdClear)
        Me.tapCmd.Controls.Add(Me.butCmdSave)
        Me.tapCmd.Controls.Add(Me.butCmdPv)
        Me.tapCmd.Controls.Add(Me.Label2)
        Me.tapCmd.Controls.Add(Me.TxtCmd)
        Me.tapCmd.Controls.Add(Me.PictureBox1)
        Me.tapCmd.Controls.Add(Me.Label1)
        Me.tapCmd.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.tapCmd.ImageIndex = 4
        Me.tapCmd.Location = New System.Drawing.Point(4, 23)
        Me.tapCmd.Name = "tapCmd"
        Me.tapCmd.Size = New System.Drawing.Size(567, 476)
        Me.tapCmd.TabIndex = 4
        Me.tapCmd.Text = "控制台界面"
        '
        'prbCmd
        '
        Me.prbCmd.Location = New System.Drawing.Point(8, 448)
        Me.prbCmd.Maximum = 1000
        Me.prbCmd.Name = "prbCmd"
        Me.prbCmd.Size = New System.Drawing.Size(552, 24)
        Me.prbCmd.TabIndex = 13
        Me.prbCmd.Visible = False
        '
        'butcmdExit
        '
        Me.butcmdExit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butcmdExit.Location = New System.Drawing.Point(464, 416)
        Me.butcmdExit.Name = "butcmdExit"
        Me.butcmdExit.Size = New System.Drawing.Size(88, 23)
        Me.butcmdExit.TabIndex = 12
        Me.butcmdExit.Text = "退出(&X)"
        '
        'butCmdLoad
        '
        Me.butCmdLoad.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butCmdLoad.Location = New System.Drawing.Point(16, 416)
        Me.butCmdLoad.Name = "butCmdLoad"
        Me.butCmdLoad.Size = New System.Drawing.Size(88, 23)
        Me.butCmdLoad.TabIndex = 11
        Me.butCmdLoad.Text = "载入例子(&C)"
        '
        'CheckBox1
        '
        Me.CheckBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox1.Location = New System.Drawing.Point(16, 384)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(224, 24)
        Me.CheckBox1.TabIndex = 10
        Me.CheckBox1.Text = "启用自定义控制台界面"
        '
        'butCmdInsert
        '
        Me.butCmdInsert.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butCmdInsert.Location = New System.Drawing.Point(256, 352)
        Me.butCmdInsert.Name = "butCmdInsert"
        Me.butCmdInsert.Size = New System.Drawing.Size(88, 23)
        Me.butCmdInsert.TabIndex = 9
        Me.butCmdInsert.Text = "插入变量(&I)"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 360)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 16)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "插入变量"
        '
        'cmbCMD
        '
        Me.cmbCMD.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cmbCMD.Location = New System.Drawing.Point(88, 352)
        Me.cmbCMD.Name = "cmbCMD"
        Me.cmbCMD.Size = New System.Drawing.Size(160, 22)
        Me.cmbCMD.TabIndex = 7
        Me.cmbCMD.Text = "%systemroot%"
        '
        'butCmdClear
        '
        Me.butCmdClear.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butCmdClear.Location = New System.Drawing.Point(240, 416)
        Me.butCmdClear.Name = "butCmdClear"
        Me.butCmdClear.Size = New System.Drawing.Size(88, 23)
        Me.butCmdClear.TabIndex = 6
        Me.butCmdClear.Text = "清除(&C)"
        '
        'butCmdSave
        '
        Me.butCmdSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butCmdSave.Location = New System.Drawing.Point(352, 416)
        Me.butCmdSave.Name = "butCmdSave"
        Me.butCmdSave.Size = New System.Drawing.Size(88, 23)
        Me.butCmdSave.TabIndex = 5
        Me.butCmdSave.Text = "保存(&S)"
        '
        'butCmdPv
        '
        Me.butCmdPv.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butCmdPv.Location = New System.Drawing.Point(128, 416)
        Me.butCmdPv.Name = "butCmdPv"
        Me.butCmdPv.Size = New System.Drawing.Size(88, 23)
        Me.butCmdPv.TabIndex = 4
        Me.butCmdPv.Text = "保存+预览"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Crimson
        Me.Label2.Location = New System.Drawing.Point(8, 200)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(504, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "请按照您的要求填写欢迎信息，用回车换行，行数不宜太多。"
        '
        'TxtCmd
        '
        Me.TxtCmd.Location = New System.Drawing.Point(8, 216)
        Me.TxtCmd.Multiline = True
        Me.TxtCmd.Name = "TxtCmd"
        Me.TxtCmd.Size = New System.Drawing.Size(552, 128)
        Me.TxtCmd.TabIndex = 2
        Me.TxtCmd.Text = ""
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(8, 24)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(557, 167)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(504, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "按照您的要求定制控制台界面！设置后的效果图如下："
        '
        'tapOem
        '
        Me.tapOem.Controls.Add(Me.txtOemInfo)
        Me.tapOem.Controls.Add(Me.PicOem)
        Me.tapOem.Controls.Add(Me.txtOemLk)
        Me.tapOem.Controls.Add(Me.txtOemORG)
        Me.tapOem.Controls.Add(Me.txtOemUser)
        Me.tapOem.Controls.Add(Me.txtOEMSys)
        Me.tapOem.Controls.Add(Me.butOemClear)
        Me.tapOem.Controls.Add(Me.butOemV)
        Me.tapOem.Controls.Add(Me.butOemExit)
        Me.tapOem.Controls.Add(Me.butOemSave)
        Me.tapOem.Controls.Add(Me.butOpenImage)
        Me.tapOem.Controls.Add(Me.txtOemAdd)
        Me.tapOem.Controls.Add(Me.txtOem)
        Me.tapOem.Controls.Add(Me.PictureBox3)
        Me.tapOem.ImageIndex = 0
        Me.tapOem.Location = New System.Drawing.Point(4, 23)
        Me.tapOem.Name = "tapOem"
        Me.tapOem.Size = New System.Drawing.Size(567, 476)
        Me.tapOem.TabIndex = 0
        Me.tapOem.Text = "OEM信息"
        '
        'txtOemInfo
        '
        Me.txtOemInfo.ForeColor = System.Drawing.Color.Navy
        Me.txtOemInfo.Location = New System.Drawing.Point(368, 320)
        Me.txtOemInfo.Multiline = True
        Me.txtOemInfo.Name = "txtOemInfo"
        Me.txtOemInfo.Size = New System.Drawing.Size(160, 112)
        Me.txtOemInfo.TabIndex = 31
        Me.txtOemInfo.Text = ""
        '
        'PicOem
        '
        Me.PicOem.BackColor = System.Drawing.Color.White
        Me.PicOem.Location = New System.Drawing.Point(24, 288)
        Me.PicOem.Name = "PicOem"
        Me.PicOem.Size = New System.Drawing.Size(184, 120)
        Me.PicOem.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicOem.TabIndex = 30
        Me.PicOem.TabStop = False
        '
        'txtOemLk
        '
        Me.txtOemLk.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtOemLk.Location = New System.Drawing.Point(216, 216)
        Me.txtOemLk.Name = "txtOemLk"
        Me.txtOemLk.Size = New System.Drawing.Size(224, 21)
        Me.txtOemLk.TabIndex = 29
        Me.txtOemLk.Text = "123-123-13"
        '
        'txtOemORG
        '
        Me.txtOemORG.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtOemORG.Location = New System.Drawing.Point(216, 200)
        Me.txtOemORG.Name = "txtOemORG"
        Me.txtOemORG.Size = New System.Drawing.Size(224, 21)
        Me.txtOemORG.TabIndex = 28
        Me.txtOemORG.Text = "示例工作室"
        '
        'txtOemUser
        '
        Me.txtOemUser.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtOemUser.Location = New System.Drawing.Point(216, 184)
        Me.txtOemUser.Name = "txtOemUser"
        Me.txtOemUser.Size = New System.Drawing.Size(224, 21)
        Me.txtOemUser.TabIndex = 27
        Me.txtOemUser.Text = "张明"
        '
        'txtOEMSys
        '
        Me.txtOEMSys.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtOEMSys.Location = New System.Drawing.Point(216, 88)
        Me.txtOEMSys.Name = "txtOEMSys"
        Me.txtOEMSys.Size = New System.Drawing.Size(216, 21)
        Me.txtOEMSys.TabIndex = 26
        Me.txtOEMSys.Text = "Windows Server 2003"
        '
        'butOemClear
        '
        Me.butOemClear.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butOemClear.Location = New System.Drawing.Point(216, 440)
        Me.butOemClear.Name = "butOemClear"
        Me.butOemClear.Size = New System.Drawing.Size(80, 32)
        Me.butOemClear.TabIndex = 19
        Me.butOemClear.Text = "清除(&C)"
        '
        'butOemV
        '
        Me.butOemV.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butOemV.Location = New System.Drawing.Point(456, 440)
        Me.butOemV.Name = "butOemV"
        Me.butOemV.Size = New System.Drawing.Size(80, 32)
        Me.butOemV.TabIndex = 18
        Me.butOemV.Text = "预览(&V)"
        '
        'butOemExit
        '
        Me.butOemExit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butOemExit.Location = New System.Drawing.Point(376, 440)
        Me.butOemExit.Name = "butOemExit"
        Me.butOemExit.Size = New System.Drawing.Size(80, 32)
        Me.butOemExit.TabIndex = 17
        Me.butOemExit.Text = "退出(&X)"
        '
        'butOemSave
        '
        Me.butOemSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butOemSave.Location = New System.Drawing.Point(296, 440)
        Me.butOemSave.Name = "butOemSave"
        Me.butOemSave.Size = New System.Drawing.Size(80, 32)
        Me.butOemSave.TabIndex = 16
        Me.butOemSave.Text = "保存(&S)"
        '
        'butOpenImage
        '
        Me.butOpenImage.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butOpenImage.Location = New System.Drawing.Point(24, 411)
        Me.butOpenImage.Name = "butOpenImage"
        Me.butOpenImage.Size = New System.Drawing.Size(88, 23)
        Me.butOpenImage.TabIndex = 15
        Me.butOpenImage.Text = "更改图片(&P)"
        '
        'txtOemAdd
        '
        Me.txtOemAdd.ForeColor = System.Drawing.Color.DarkBlue
        Me.txtOemAdd.Location = New System.Drawing.Point(216, 296)
        Me.txtOemAdd.Name = "txtOemAdd"
        Me.txtOemAdd.Size = New System.Drawing.Size(208, 21)
        Me.txtOemAdd.TabIndex = 2
        Me.txtOemAdd.Text = "请在这里填入OEM厂商地址"
        '
        'txtOem
        '
        Me.txtOem.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtOem.Location = New System.Drawing.Point(216, 272)
        Me.txtOem.Name = "txtOem"
        Me.txtOem.Size = New System.Drawing.Size(208, 21)
        Me.txtOem.TabIndex = 1
        Me.txtOem.Text = "请在这里填入OEM厂商名称"
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(547, 476)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 0
        Me.PictureBox3.TabStop = False
        '
        'ilsaSet
        '
        Me.ilsaSet.ImageSize = New System.Drawing.Size(16, 16)
        Me.ilsaSet.ImageStream = CType(resources.GetObject("ilsaSet.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilsaSet.TransparentColor = System.Drawing.Color.Transparent
        '
        'frmASet
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(579, 506)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmASet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmASet"
        Me.TabControl1.ResumeLayout(False)
        Me.tapLogon.ResumeLayout(False)
        Me.TapDesk.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.tapCmd.ResumeLayout(False)
        Me.tapOem.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class

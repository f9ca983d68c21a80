Option Strict Off
Partial Class frmMain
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

  '注意: 以下过程是 Windows 窗体设计器所必需的。
  '可以使用 Windows 窗体设计器修改它。
  '不要使用代码编辑器修改它。
  Friend WithEvents picSet As System.Windows.Forms.PictureBox
  Friend WithEvents ilsMain As System.Windows.Forms.ImageList
  Friend WithEvents picSet2 As System.Windows.Forms.PictureBox
  Friend WithEvents picInfo As System.Windows.Forms.PictureBox
  Friend WithEvents picTest As System.Windows.Forms.PictureBox
  Friend WithEvents picServ As System.Windows.Forms.PictureBox
  Friend WithEvents picPro As System.Windows.Forms.PictureBox
  Friend WithEvents ilsTemp As System.Windows.Forms.ImageList
  Friend WithEvents picJF As System.Windows.Forms.PictureBox
  Friend WithEvents picTools As System.Windows.Forms.PictureBox
  Friend WithEvents picClear As System.Windows.Forms.PictureBox
  Friend WithEvents picASet As System.Windows.Forms.PictureBox
  Friend WithEvents piclogoXP As System.Windows.Forms.PictureBox
  Friend WithEvents picReg As System.Windows.Forms.PictureBox
  Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
  Friend WithEvents picAbout As System.Windows.Forms.PictureBox
  Friend WithEvents picLogo2003 As System.Windows.Forms.PictureBox
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
    Me.picSet = New System.Windows.Forms.PictureBox
    Me.ilsMain = New System.Windows.Forms.ImageList(Me.components)
    Me.picSet2 = New System.Windows.Forms.PictureBox
    Me.picInfo = New System.Windows.Forms.PictureBox
    Me.picServ = New System.Windows.Forms.PictureBox
    Me.picPro = New System.Windows.Forms.PictureBox
    Me.picJF = New System.Windows.Forms.PictureBox
    Me.picTools = New System.Windows.Forms.PictureBox
    Me.picLogo2003 = New System.Windows.Forms.PictureBox
    Me.picReg = New System.Windows.Forms.PictureBox
    Me.picAbout = New System.Windows.Forms.PictureBox
    Me.picASet = New System.Windows.Forms.PictureBox
    Me.picTest = New System.Windows.Forms.PictureBox
    Me.ilsTemp = New System.Windows.Forms.ImageList(Me.components)
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.piclogoXP = New System.Windows.Forms.PictureBox
    Me.picClear = New System.Windows.Forms.PictureBox
    Me.SuspendLayout()
    '
    'picSet
    '
    Me.picSet.Location = New System.Drawing.Point(16, 88)
    Me.picSet.Name = "picSet"
    Me.picSet.Size = New System.Drawing.Size(64, 64)
    Me.picSet.TabIndex = 0
    Me.picSet.TabStop = False
    '
    'ilsMain
    '
    Me.ilsMain.ColorDepth = System.Windows.Forms.ColorDepth.Depth16Bit
    Me.ilsMain.ImageSize = New System.Drawing.Size(48, 48)
    Me.ilsMain.ImageStream = CType(resources.GetObject("ilsMain.ImageStream"), System.Windows.Forms.ImageListStreamer)
    Me.ilsMain.TransparentColor = System.Drawing.Color.Transparent
    '
    'picSet2
    '
    Me.picSet2.Location = New System.Drawing.Point(88, 88)
    Me.picSet2.Name = "picSet2"
    Me.picSet2.Size = New System.Drawing.Size(64, 64)
    Me.picSet2.TabIndex = 1
    Me.picSet2.TabStop = False
    Me.ToolTip1.SetToolTip(Me.picSet2, "按您的要求对系统进行设置！")
    '
    'picInfo
    '
    Me.picInfo.Location = New System.Drawing.Point(160, 88)
    Me.picInfo.Name = "picInfo"
    Me.picInfo.Size = New System.Drawing.Size(64, 64)
    Me.picInfo.TabIndex = 2
    Me.picInfo.TabStop = False
    '
    'picServ
    '
    Me.picServ.Location = New System.Drawing.Point(304, 88)
    Me.picServ.Name = "picServ"
    Me.picServ.Size = New System.Drawing.Size(64, 64)
    Me.picServ.TabIndex = 4
    Me.picServ.TabStop = False
    '
    'picPro
    '
    Me.picPro.Location = New System.Drawing.Point(376, 88)
    Me.picPro.Name = "picPro"
    Me.picPro.Size = New System.Drawing.Size(64, 64)
    Me.picPro.TabIndex = 5
    Me.picPro.TabStop = False
    '
    'picJF
    '
    Me.picJF.Location = New System.Drawing.Point(88, 160)
    Me.picJF.Name = "picJF"
    Me.picJF.Size = New System.Drawing.Size(64, 64)
    Me.picJF.TabIndex = 7
    Me.picJF.TabStop = False
    Me.ToolTip1.SetToolTip(Me.picJF, "让您的系统更苗条！")
    '
    'picTools
    '
    Me.picTools.Location = New System.Drawing.Point(232, 160)
    Me.picTools.Name = "picTools"
    Me.picTools.Size = New System.Drawing.Size(64, 64)
    Me.picTools.TabIndex = 8
    Me.picTools.TabStop = False
    '
    'picLogo2003
    '
    Me.picLogo2003.Image = CType(resources.GetObject("picLogo2003.Image"), System.Drawing.Image)
    Me.picLogo2003.Location = New System.Drawing.Point(0, 0)
    Me.picLogo2003.Name = "picLogo2003"
    Me.picLogo2003.Size = New System.Drawing.Size(452, 85)
    Me.picLogo2003.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.picLogo2003.TabIndex = 9
    Me.picLogo2003.TabStop = False
    Me.picLogo2003.Visible = False
    '
    'picReg
    '
    Me.picReg.Location = New System.Drawing.Point(376, 160)
    Me.picReg.Name = "picReg"
    Me.picReg.Size = New System.Drawing.Size(64, 64)
    Me.picReg.TabIndex = 12
    Me.picReg.TabStop = False
    '
    'picAbout
    '
    Me.picAbout.Location = New System.Drawing.Point(304, 160)
    Me.picAbout.Name = "picAbout"
    Me.picAbout.Size = New System.Drawing.Size(64, 64)
    Me.picAbout.TabIndex = 11
    Me.picAbout.TabStop = False
    '
    'picASet
    '
    Me.picASet.Location = New System.Drawing.Point(160, 160)
    Me.picASet.Name = "picASet"
    Me.picASet.Size = New System.Drawing.Size(64, 64)
    Me.picASet.TabIndex = 10
    Me.picASet.TabStop = False
    Me.ToolTip1.SetToolTip(Me.picASet, "让您的系统个性化十足！")
    '
    'picTest
    '
    Me.picTest.Location = New System.Drawing.Point(232, 88)
    Me.picTest.Name = "picTest"
    Me.picTest.Size = New System.Drawing.Size(64, 64)
    Me.picTest.TabIndex = 3
    Me.picTest.TabStop = False
    '
    'ilsTemp
    '
    Me.ilsTemp.ColorDepth = System.Windows.Forms.ColorDepth.Depth16Bit
    Me.ilsTemp.ImageSize = New System.Drawing.Size(48, 48)
    Me.ilsTemp.ImageStream = CType(resources.GetObject("ilsTemp.ImageStream"), System.Windows.Forms.ImageListStreamer)
    Me.ilsTemp.TransparentColor = System.Drawing.Color.Transparent
    '
    'piclogoXP
    '
    Me.piclogoXP.Image = CType(resources.GetObject("piclogoXP.Image"), System.Drawing.Image)
    Me.piclogoXP.Location = New System.Drawing.Point(0, 0)
    Me.piclogoXP.Name = "piclogoXP"
    Me.piclogoXP.Size = New System.Drawing.Size(452, 85)
    Me.piclogoXP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
    Me.piclogoXP.TabIndex = 13
    Me.piclogoXP.TabStop = False
    Me.piclogoXP.Visible = False
    '
    'picClear
    '
    Me.picClear.BackColor = System.Drawing.Color.CornflowerBlue
    Me.picClear.Location = New System.Drawing.Point(16, 160)
    Me.picClear.Name = "picClear"
    Me.picClear.Size = New System.Drawing.Size(64, 64)
    Me.picClear.TabIndex = 6
    Me.picClear.TabStop = False
    '
    'frmMain
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
    Me.BackColor = System.Drawing.Color.CornflowerBlue
    Me.ClientSize = New System.Drawing.Size(450, 231)
    Me.Controls.Add(Me.piclogoXP)
    Me.Controls.Add(Me.picReg)
    Me.Controls.Add(Me.picAbout)
    Me.Controls.Add(Me.picASet)
    Me.Controls.Add(Me.picLogo2003)
    Me.Controls.Add(Me.picTools)
    Me.Controls.Add(Me.picJF)
    Me.Controls.Add(Me.picClear)
    Me.Controls.Add(Me.picPro)
    Me.Controls.Add(Me.picServ)
    Me.Controls.Add(Me.picTest)
    Me.Controls.Add(Me.picInfo)
    Me.Controls.Add(Me.picSet2)
    Me.Controls.Add(Me.picSet)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmMain"
    Me.Opacity = 0.9
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "frmMain"
    Me.ResumeLayout(False)

  End Sub

End Class

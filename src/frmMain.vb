' Runs the main window of a Windows settings tool, in which twelve picture boxes act as menu
' buttons, each drawn with an icon from ilsMain or ilsTemp and a caption beneath it. Each button
' has three handlers that must agree on the image and caption: Paint draws the normal look,
' MouseMove paints an orange highlight with a red caption and moves the single border onto that
' button, and MouseLeave restores the black caption and removes the border. The click handlers
' open the tool forms modelessly, most of them only while a shared flag such as IsfrmJfAct is
' False. Load resets all six of those flags before it may open a form named on the command line.
' Load also chooses between two logos from the OS version text and writes a welcome entry through
' modMain.WriteLog.
Option Strict Off
Public Class frmMain

#Region " Windows 窗体设计器生成的代码 "


  ''' <summary>
  ''' Entry point. Application.Run shows a new frmMain and runs the message loop on this thread,
  ''' returning only when that form closes, which ends the program.
  ''' </summary>
  Public Shared Sub Main()
    Application.Run(New frmMain)
  End Sub

  ''' <summary>
  ''' Only builds the controls through InitializeComponent; the caption, opacity, flags and logo are
  ''' all set later in Load.
  ''' </summary>
  Public Sub New()
    MyBase.New()

    '该调用是 Windows 窗体设计器所必需的。
    InitializeComponent()

    '在 InitializeComponent() 调用之后添加任何初始化
    Application.EnableVisualStyles()

  End Sub

#End Region

  ''' <summary>
  ''' Runs once, before the form is first shown. The order of steps matters here: the six open-form
  ''' flags are reset to False before the command-line switch, because picJF_Click and picSet2_Click
  ''' test those flags and would open nothing if one were still True.
  ''' </summary>
  Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Me.Text = "Windows Server 2003设置工具V1.20预览版 示例作者版权所有"
    ' Opacity is a fraction from 0 to 1, so this leaves the window roughly 92 percent opaque.
    Me.Opacity = 0.92222222
    Dim mystr As String
    '------------窗体初始化--
    IsfrmSet2ACT = False
    ' Each flag is paired with one click handler: IsfrmSet2ACT with picSet2, IsfrmJfAct with
    ' picJF, IsASetAct with picASet, IsFrmProAct with picPro, IsFrmClearAct with picClear and
    ' IsFrmInfoAct with picInfo.
    IsfrmJfAct = False
    IsASetAct = False '个性化设计
    IsFrmProAct = False '进程与线程
    IsFrmClearAct = False '系统清理
    IsFrmInfoAct = False '系统信息
    '--------------------------
    mystr = Trim(Environment.OSVersion.ToString)
    ' OSVersion.ToString has the form "Microsoft Windows NT 5.2.3790 Service Pack 2". The prefix
    ' "Microsoft Windows NT " is 21 characters, so index 23 is the first digit of the minor
    ' version when the major version has a single digit: "5.2" gives "2" and "5.1" gives "1". With
    ' a two-digit major version the dot falls at index 23 instead. A string shorter than 24
    ' characters gives "".
    mystr = Mid(mystr, 24, 1)
    ' Exactly one of the two logos is made visible. Only "2" picks picLogo2003, so any other
    ' result shows piclogoXP: "1" from version 5.1, "0" from a version such as 6.0, or the empty
    ' string.
    If mystr = "2" Then
      Me.picLogo2003.Visible = True
    Else
      Me.piclogoXP.Visible = True
    End If

    ' Command returns the command-line text after the program name, and Select Case compares it as
    ' a whole. "jf" opens frmJf and "set2" opens frmSet2. Any other text, such as "jf extra",
    ' matches no case and opens nothing. Both handlers ignore sender and e, so passing on Load's
    ' arguments has no effect on them.
    Select Case Microsoft.VisualBasic.Command
      'jf
      Case "jf"
        Me.picJF_Click(sender, e)
        'set2
      Case "set2"
        Me.picSet2_Click(sender, e)
      ' With no arguments the program just shows the main window.
      Case ""

    End Select
    ' Written on every start, after any start-up window has opened, with the entry type
    ' Information.
    modMain.WriteLog("欢迎您使用Windows Server 2003设置工具V1.20版！" & vbCrLf & "示例作者（示例工作室） 1999-2005版权所有" & vbCrLf & "主页：暂无" & vbCrLf & "电子邮件:author@mail.example", EventLogEntryType.Information)
  End Sub

#Region "[模块一]"
  '注意：以下代码将处理主窗体的界面化显示，请不要擅自改动，如有不足之处还请告之
  Private Sub picSET_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSet.MouseMove
    ' The hover highlight is drawn through CreateGraphics, so the control does not keep it. The
    ' next Paint of picSet, for example after the window is covered, repaints the background and
    ' the black caption over it. MouseMove fires on every pointer movement, so this fill and
    ' redraw repeats while the pointer moves over the button. The Using block disposes both the
    ' Graphics and the Font.
    Using g As Graphics = Me.picSet.CreateGraphics, f As New Font("宋体", 10)
      g.FillRectangle( _
              Brushes.Orange, _
              0, _
              0, _
              Me.picSet.Width, _
              Me.picSet.Height)
      ' The icon goes at (8,0) and the caption at (4,49), below the icon. MouseLeave and Paint use
      ' the same coordinates and image index 0, and all three must change together or the icon
      ' will jump between states.
      g.DrawImage(Me.ilsMain.Images(0), 8, 0)
      g.DrawString("设置向导", f, Brushes.Red, 4, 49)
    End Using

    ' Each of the twelve MouseMove handlers gives its own box a FixedSingle border and sets the
    ' other eleven to None, so at most one button shows a border at a time. A new menu button has
    ' to be added to this list in every MouseMove handler.
    picSet.BorderStyle = BorderStyle.FixedSingle
    '设置其它为无边界
    picSet2.BorderStyle = BorderStyle.None
    picInfo.BorderStyle = BorderStyle.None
    picTest.BorderStyle = BorderStyle.None
    picServ.BorderStyle = BorderStyle.None
    picPro.BorderStyle = BorderStyle.None
    picClear.BorderStyle = BorderStyle.None
    picJF.BorderStyle = BorderStyle.None
    picASet.BorderStyle = BorderStyle.None
    picTools.BorderStyle = BorderStyle.None
    picAbout.BorderStyle = BorderStyle.None
    picReg.BorderStyle = BorderStyle.None
  End Sub

  ''' <summary>
  ''' Restores the normal look: the border goes off, and the icon and caption are redrawn with the
  ''' caption in black instead of red.
  ''' </summary>
  Private Sub picSET_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSet.MouseLeave
    Me.picSet.BorderStyle = BorderStyle.None '设置为无边界
    Using g As Graphics = Me.picSet.CreateGraphics, f As New Font("宋体", 10)
      g.DrawImage(Me.ilsMain.Images(0), 8, 0)
      g.DrawString("设置向导", f, Brushes.Black, 4, 49)
    End Using
  End Sub

  ''' <summary>
  ''' Draws the normal state whenever the box repaints. e.Graphics belongs to the paint event and is
  ''' not disposed here; only the Font created for the caption is.
  ''' </summary>
  Private Sub picSet_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picSet.Paint
    e.Graphics.DrawImage(Me.ilsMain.Images(0), 8, 0)
    Using f As New Font("宋体", 10)
      e.Graphics.DrawString("设置向导", f, Brushes.Black, 4, 49)
    End Using
  End Sub

  ''' <summary>
  ''' Follows the same hover pattern as picSET_MouseMove, with image 1 of ilsMain. Here the border
  ''' is set before drawing rather than after.
  ''' </summary>
  Private Sub picSET2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSet2.MouseMove
    picSet2.BorderStyle = BorderStyle.FixedSingle
    Using g As Graphics = Me.picSet2.CreateGraphics, f As New Font("宋体", 10)
      g.FillRectangle( _
              Brushes.Orange, _
              0, _
              0, _
              Me.picSet.Width, _
              Me.picSet.Height)
      ' Index 1 must match the index in picSET2_MouseLeave and picSet2_Paint.
      g.DrawImage(Me.ilsMain.Images(1), 8, 0)
      g.DrawString("手动设置", f, Brushes.Red, 4, 49)
    End Using
    '设置其它为无边界
    picSet.BorderStyle = BorderStyle.None
    picInfo.BorderStyle = BorderStyle.None
    picTest.BorderStyle = BorderStyle.None
    picServ.BorderStyle = BorderStyle.None
    picPro.BorderStyle = BorderStyle.None
    picClear.BorderStyle = BorderStyle.None
    picJF.BorderStyle = BorderStyle.None
    picASet.BorderStyle = BorderStyle.None
    picTools.BorderStyle = BorderStyle.None
    picAbout.BorderStyle = BorderStyle.None
    picReg.BorderStyle = BorderStyle.None
  End Sub

  ''' <summary>
  ''' Drawn over whatever is currently on the box, with the caption back in black.
  ''' </summary>
  Private Sub picSET2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSet2.MouseLeave
    Me.picSet2.BorderStyle = BorderStyle.None '设置为无边界
    Using g As Graphics = Me.picSet2.CreateGraphics, f As New Font("宋体", 10)
      g.DrawImage(Me.ilsMain.Images(1), 8, 0)
      g.DrawString("手动设置", f, Brushes.Black, 4, 49)
    End Using
  End Sub

  Private Sub picSet2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picSet2.Paint
    '窗体重绘的时候重画图片和文字
    e.Graphics.DrawImage(Me.ilsMain.Images(1), 8, 0)
    Using f As New Font("宋体", 10)
      e.Graphics.DrawString("手动设置", f, Brushes.Black, 4, 49)
    End Using
  End Sub

  ''' <summary>
  ''' Hover highlight for picInfo, using image 2 of ilsMain.
  ''' </summary>
  Private Sub picInfo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picInfo.MouseMove
    '设置边界为1
    picInfo.BorderStyle = BorderStyle.FixedSingle
    '设置背景色
    Using g As Graphics = Me.picInfo.CreateGraphics, f As New Font("宋体", 10)
      g.FillRectangle( _
              Brushes.Orange, _
              0, _
              0, _
              Me.picSet.Width, _
              Me.picSet.Height)
      g.DrawImage(Me.ilsMain.Images(2), 8, 0)
      g.DrawString("系统信息", f, Brushes.Red, 4, 49)
    End Using
    '设置其它为无边界
    picSet.BorderStyle = BorderStyle.None
    picSet2.BorderStyle = BorderStyle.None
    picTest.BorderStyle = BorderStyle.None
    picServ.BorderStyle = BorderStyle.None
    picPro.BorderStyle = BorderStyle.None
    picClear.BorderStyle = BorderStyle.None
    picJF.BorderStyle = BorderStyle.None
    picASet.BorderStyle = BorderStyle.None
    picTools.BorderStyle = BorderStyle.None
    picAbout.BorderStyle = BorderStyle.None
    picReg.BorderStyle = BorderStyle.None

  End Sub

  ''' <summary>
  ''' The image index and caption must match picInfo_Paint, or leaving the button would change its
  ''' icon.
  ''' </summary>
  Private Sub picInfo_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picInfo.MouseLeave
    Me.picInfo.BorderStyle = BorderStyle.None '设置为无边界
    Using g As Graphics = Me.picInfo.CreateGraphics, f As New Font("宋体", 10)
      g.DrawImage(Me.ilsMain.Images(2), 8, 0)
      g.DrawString("系统信息", f, Brushes.Black, 4, 49)
    End Using

  End Sub
  Private Sub picInfo_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picInfo.Paint
    e.Graphics.DrawImage(Me.ilsMain.Images(2), 8, 0)
    Using f As New Font("宋体", 10)
      e.Graphics.DrawString("系统信息", f, Brushes.Black, 4, 49)
    End Using

  End Sub
  ''' <summary>
  ''' Hover highlight for picTest, using image 3 of ilsMain, although clicking this button only
  ''' shows a message.
  ''' </summary>
  Private Sub picTest_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picTest.MouseMove
    '设置边界为1
    picTest.BorderStyle = BorderStyle.FixedSingle
    '设置背景色
    Using g As Graphics = Me.picTest.CreateGraphics, f As New Font("宋体", 10)
      g.FillRectangle( _
              Brushes.Orange, _
              0, _
              0, _
              Me.picSet.Width, _
              Me.picSet.Height)
      g.DrawImage(Me.ilsMain.Images(3), 8, 0)
      g.DrawString("系统测试", f, Brushes.Red, 4, 49)
    End Using
    '设置其它为无边界
    picSet.BorderStyle = BorderStyle.None
    picSet2.BorderStyle = BorderStyle.None
    picInfo.BorderStyle = BorderStyle.None
    picServ.BorderStyle = BorderStyle.None
    picPro.BorderStyle = BorderStyle.None
    picClear.BorderStyle = BorderStyle.None
    picJF.BorderStyle = BorderStyle.None
    picASet.BorderStyle = BorderStyle.None
    picTools.BorderStyle = BorderStyle.None
    picAbout.BorderStyle = BorderStyle.None
    picReg.BorderStyle = BorderStyle.None
  End Sub

  Private Sub picTest_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picTest.MouseLeave
    Me.picTest.BorderStyle = BorderStyle.None '设置为无边界
    Using g As Graphics = Me.picTest.CreateGraphics, f As New Font("宋体", 10)
      g.DrawImage(Me.ilsMain.Images(3), 8, 0)
      g.DrawString("系统测试", f, Brushes.Black, 4, 49)
    End Using
  End Sub

  Private Sub picTest_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picTest.Paint
    e.Graphics.DrawImage(Me.ilsMain.Images(3), 8, 0)
    Using f As New Font("宋体", 10)
      e.Graphics.DrawString("系统测试", f, Brushes.Black, 4, 49)
    End Using
  End Sub
  ''' <summary>
  ''' Hover highlight for picServ, using image 4 of ilsMain.
  ''' </summary>
  Private Sub picserv_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picServ.MouseMove
    '设置边界为1
    picServ.BorderStyle = BorderStyle.FixedSingle
    '设置背景色
    Using g As Graphics = Me.picServ.CreateGraphics, f As New Font("宋体", 10)
      g.FillRectangle( _
              Brushes.Orange, _
              0, _
              0, _
              Me.picSet.Width, _
              Me.picSet.Height)
      g.DrawImage(Me.ilsMain.Images(4), 8, 0)
      g.DrawString("系统服务", f, Brushes.Red, 4, 49)
    End Using
    '设置其它为无边界
    picSet.BorderStyle = BorderStyle.None
    picSet2.BorderStyle = BorderStyle.None
    picInfo.BorderStyle = BorderStyle.None
    picTest.BorderStyle = BorderStyle.None
    picPro.BorderStyle = BorderStyle.None
    picClear.BorderStyle = BorderStyle.None
    picJF.BorderStyle = BorderStyle.None
    picASet.BorderStyle = BorderStyle.None
    picTools.BorderStyle = BorderStyle.None
    picAbout.BorderStyle = BorderStyle.None
    picReg.BorderStyle = BorderStyle.None
  End Sub
  Private Sub picserv_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picServ.MouseLeave
    Me.picServ.BorderStyle = BorderStyle.None '设置为无边界
    Using g As Graphics = Me.picServ.CreateGraphics, f As New Font("宋体", 10)
      g.DrawImage(Me.ilsMain.Images(4), 8, 0)
      g.DrawString("系统服务", f, Brushes.Black, 4, 49)
    End Using
  End Sub
  Private Sub picserv_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picServ.Paint
    e.Graphics.DrawImage(Me.ilsMain.Images(4), 8, 0)
    Using f As New Font("宋体", 10)
      e.Graphics.DrawString("系统服务", f, Brushes.Black, 4, 49)
    End Using
  End Sub
  ''' <summary>
  ''' Hover highlight for picPro, using image 5 of ilsMain.
  ''' </summary>
  Private Sub picpro_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPro.MouseMove
    '设置边界为1
    picPro.BorderStyle = BorderStyle.FixedSingle
    '设置背景色
    Using g As Graphics = Me.picPro.CreateGraphics, f As New Font("宋体", 10)
      g.FillRectangle( _
              Brushes.Orange, _
              0, _
              0, _
              Me.picSet.Width, _
              Me.picSet.Height)
      g.DrawImage(Me.ilsMain.Images(5), 8, 0)
      g.DrawString("进程线程", f, Brushes.Red, 4, 49)
    End Using
    '设置其它为无边界
    picSet.BorderStyle = BorderStyle.None
    picSet2.BorderStyle = BorderStyle.None
    picInfo.BorderStyle = BorderStyle.None
    picTest.BorderStyle = BorderStyle.None
    picServ.BorderStyle = BorderStyle.None
    picClear.BorderStyle = BorderStyle.None
    picJF.BorderStyle = BorderStyle.None
    picASet.BorderStyle = BorderStyle.None
    picTools.BorderStyle = BorderStyle.None
    picAbout.BorderStyle = BorderStyle.None
    picReg.BorderStyle = BorderStyle.None
  End Sub
  Private Sub picpro_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPro.MouseLeave
    Me.picPro.BorderStyle = BorderStyle.None '设置为无边界
    Using g As Graphics = Me.picPro.CreateGraphics, f As New Font("宋体", 10)
      g.DrawImage(Me.ilsMain.Images(5), 8, 0)
      g.DrawString("进程线程", f, Brushes.Black, 4, 49)
    End Using
  End Sub
  Private Sub picpro_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picPro.Paint
    e.Graphics.DrawImage(Me.ilsMain.Images(5), 8, 0)
    Using f As New Font("宋体", 10)
      e.Graphics.DrawString("进程线程", f, Brushes.Black, 4, 49)
    End Using
  End Sub
  ''' <summary>
  ''' Hover highlight for picClear. Its icon comes from ilsTemp rather than ilsMain.
  ''' </summary>
  Private Sub picclear_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picClear.MouseMove
    '设置边界为1
    picClear.BorderStyle = BorderStyle.FixedSingle
    '设置背景色
    Using g As Graphics = Me.picClear.CreateGraphics, f As New Font("宋体", 10)
      g.FillRectangle( _
              Brushes.Orange, _
              0, _
              0, _
              Me.picSet.Width, _
              Me.picSet.Height)
      ' Images from ilsTemp are drawn at an explicit 48 by 48, so they fill the same area whatever
      ' the list's own image size is. picJF, picASet and picReg do the same with indexes 1, 2 and
      ' 3.
      g.DrawImage(Me.ilsTemp.Images(0), 8, 0, 48, 48)
      g.DrawString("系统清理", f, Brushes.Red, 4, 49)
    End Using
    '设置其它为无边界
    picSet.BorderStyle = BorderStyle.None
    picSet2.BorderStyle = BorderStyle.None
    picInfo.BorderStyle = BorderStyle.None
    picTest.BorderStyle = BorderStyle.None
    picServ.BorderStyle = BorderStyle.None
    picPro.BorderStyle = BorderStyle.None
    picJF.BorderStyle = BorderStyle.None
    picASet.BorderStyle = BorderStyle.None
    picTools.BorderStyle = BorderStyle.None
    picAbout.BorderStyle = BorderStyle.None
    picReg.BorderStyle = BorderStyle.None
  End Sub
  Private Sub picclear_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picClear.MouseLeave
    Me.picClear.BorderStyle = BorderStyle.None '设置为无边界
    Using g As Graphics = Me.picClear.CreateGraphics, f As New Font("宋体", 10)
      g.DrawImage(Me.ilsTemp.Images(0), 8, 0, 48, 48)
      g.DrawString("系统清理", f, Brushes.Black, 4, 49)
    End Using
  End Sub
  Private Sub picclear_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picClear.Paint
    e.Graphics.DrawImage(Me.ilsTemp.Images(0), 8, 0, 48, 48)
    Using f As New Font("宋体", 10)
      e.Graphics.DrawString("系统清理", f, Brushes.Black, 4, 49)
    End Using
  End Sub
  ''' <summary>
  ''' Hover highlight for picJF, using image 1 of ilsTemp at 48 by 48.
  ''' </summary>
  Private Sub picJF_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picJF.MouseMove
    '设置边界为1
    picJF.BorderStyle = BorderStyle.FixedSingle
    '设置背景色
    Using g As Graphics = Me.picJF.CreateGraphics, f As New Font("宋体", 10)
      g.FillRectangle( _
              Brushes.Orange, _
              0, _
              0, _
              Me.picSet.Width, _
              Me.picSet.Height)
      g.DrawImage(Me.ilsTemp.Images(1), 8, 0, 48, 48)
      g.DrawString("系统减肥", f, Brushes.Red, 4, 49)
    End Using
    '设置其它为无边界
    picSet.BorderStyle = BorderStyle.None
    picSet2.BorderStyle = BorderStyle.None
    picInfo.BorderStyle = BorderStyle.None
    picTest.BorderStyle = BorderStyle.None
    picServ.BorderStyle = BorderStyle.None
    picPro.BorderStyle = BorderStyle.None
    picClear.BorderStyle = BorderStyle.None
    picASet.BorderStyle = BorderStyle.None
    picTools.BorderStyle = BorderStyle.None
    picAbout.BorderStyle = BorderStyle.None
    picReg.BorderStyle = BorderStyle.None
  End Sub
  Private Sub picJF_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picJF.MouseLeave
    Me.picJF.BorderStyle = BorderStyle.None '设置为无边界
    Using g As Graphics = Me.picJF.CreateGraphics, f As New Font("宋体", 10)
      g.DrawImage(Me.ilsTemp.Images(1), 8, 0, 48, 48)
      g.DrawString("系统减肥", f, Brushes.Black, 4, 49)
    End Using
  End Sub
  Private Sub picJF_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picJF.Paint
    e.Graphics.DrawImage(Me.ilsTemp.Images(1), 8, 0, 48, 48)
    Using f As New Font("宋体", 10)
      e.Graphics.DrawString("系统减肥", f, Brushes.Black, 4, 49)
    End Using
  End Sub

  ''' <summary>
  ''' Hover highlight for picTools, using image 6 of ilsMain drawn at its own size, like indexes 0
  ''' to 5.
  ''' </summary>
  Private Sub pictools_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picTools.MouseMove
    '设置边界为1
    picTools.BorderStyle = BorderStyle.FixedSingle
    '设置背景色
    Using g As Graphics = Me.picTools.CreateGraphics, f As New Font("宋体", 10)
      g.FillRectangle( _
              Brushes.Orange, _
              0, _
              0, _
              Me.picSet.Width, _
              Me.picSet.Height)
      g.DrawImage(Me.ilsMain.Images(6), 8, 0)
      g.DrawString("其他工具", f, Brushes.Red, 4, 49)
    End Using

    '设置其它为无边界
    picSet.BorderStyle = BorderStyle.None
    picSet2.BorderStyle = BorderStyle.None
    picInfo.BorderStyle = BorderStyle.None
    picTest.BorderStyle = BorderStyle.None
    picServ.BorderStyle = BorderStyle.None
    picPro.BorderStyle = BorderStyle.None
    picClear.BorderStyle = BorderStyle.None
    picJF.BorderStyle = BorderStyle.None
    picASet.BorderStyle = BorderStyle.None
    picAbout.BorderStyle = BorderStyle.None
    picReg.BorderStyle = BorderStyle.None
  End Sub
  Private Sub pictools_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picTools.MouseLeave
    Me.picTools.BorderStyle = BorderStyle.None '设置为无边界
    Using g As Graphics = Me.picTools.CreateGraphics, f As New Font("宋体", 10)
      g.DrawImage(Me.ilsMain.Images(6), 8, 0)
      g.DrawString("其他工具", f, Brushes.Black, 4, 49)
    End Using
  End Sub
  Private Sub pictools_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picTools.Paint
    e.Graphics.DrawImage(Me.ilsMain.Images(6), 8, 0)
    Using f As New Font("宋体", 10)
      e.Graphics.DrawString("其他工具", f, Brushes.Black, 4, 49)
    End Using
  End Sub
  ''' <summary>
  ''' Hover highlight for picASet, using image 2 of ilsTemp at 48 by 48.
  ''' </summary>
  Private Sub picaset_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picASet.MouseMove
    '设置边界为1
    picASet.BorderStyle = BorderStyle.FixedSingle
    '设置背景色
    Using g As Graphics = Me.picASet.CreateGraphics, f As New Font("宋体", 10)
      g.FillRectangle( _
              Brushes.Orange, _
              0, _
              0, _
              Me.picSet.Width, _
              Me.picSet.Height)
      g.DrawImage(Me.ilsTemp.Images(2), 8, 0, 48, 48)
      g.DrawString("个性设置", f, Brushes.Red, 4, 49)
    End Using
    '设置其它为无边界
    picSet.BorderStyle = BorderStyle.None
    picSet2.BorderStyle = BorderStyle.None
    picInfo.BorderStyle = BorderStyle.None
    picTest.BorderStyle = BorderStyle.None
    picServ.BorderStyle = BorderStyle.None
    picPro.BorderStyle = BorderStyle.None
    picClear.BorderStyle = BorderStyle.None
    picJF.BorderStyle = BorderStyle.None
    picTools.BorderStyle = BorderStyle.None
    picAbout.BorderStyle = BorderStyle.None
    picReg.BorderStyle = BorderStyle.None
  End Sub
  Private Sub picaset_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picASet.MouseLeave
    Me.picASet.BorderStyle = BorderStyle.None '设置为无边界
    Using g As Graphics = Me.picASet.CreateGraphics, f As New Font("宋体", 10)
      g.DrawImage(Me.ilsTemp.Images(2), 8, 0, 48, 48)
      g.DrawString("个性设置", f, Brushes.Black, 4, 49)
    End Using
  End Sub
  Private Sub picaset_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picASet.Paint
    e.Graphics.DrawImage(Me.ilsTemp.Images(2), 8, 0, 48, 48)
    Using f As New Font("宋体", 10)
      e.Graphics.DrawString("个性设置", f, Brushes.Black, 4, 49)
    End Using
  End Sub
  ''' <summary>
  ''' Hover highlight for picAbout.
  ''' </summary>
  Private Sub picabout_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picAbout.MouseMove
    '设置边界为1
    picAbout.BorderStyle = BorderStyle.FixedSingle
    '设置背景色
    Using g As Graphics = Me.picAbout.CreateGraphics, f As New Font("宋体", 10)
      g.FillRectangle( _
              Brushes.Orange, _
              0, _
              0, _
              Me.picSet.Width, _
              Me.picSet.Height)
      ' Unlike ilsMain indexes 0 to 6, index 7 is drawn scaled to 48 by 48, and MouseLeave and
      ' Paint scale it the same way.
      g.DrawImage(Me.ilsMain.Images(7), 8, 0, 48, 48)
      g.DrawString("关于软件", f, Brushes.Red, 4, 49)
    End Using
    '设置其它为无边界
    picSet.BorderStyle = BorderStyle.None
    picSet2.BorderStyle = BorderStyle.None
    picInfo.BorderStyle = BorderStyle.None
    picTest.BorderStyle = BorderStyle.None
    picServ.BorderStyle = BorderStyle.None
    picPro.BorderStyle = BorderStyle.None
    picClear.BorderStyle = BorderStyle.None
    picJF.BorderStyle = BorderStyle.None
    picASet.BorderStyle = BorderStyle.None
    picTools.BorderStyle = BorderStyle.None
    picReg.BorderStyle = BorderStyle.None
  End Sub
  Private Sub picabout_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picAbout.MouseLeave
    Me.picAbout.BorderStyle = BorderStyle.None '设置为无边界
    Using g As Graphics = Me.picAbout.CreateGraphics, f As New Font("宋体", 10)
      g.DrawImage(Me.ilsMain.Images(7), 8, 0, 48, 48)
      g.DrawString("关于软件", f, Brushes.Black, 4, 49)
    End Using
  End Sub
  Private Sub picabout_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picAbout.Paint
    e.Graphics.DrawImage(Me.ilsMain.Images(7), 8, 0, 48, 48)
    Using f As New Font("宋体", 10)
      e.Graphics.DrawString("关于软件", f, Brushes.Black, 4, 49)
    End Using
  End Sub

  ''' <summary>
  ''' Hover highlight for picReg, using image 3 of ilsTemp at 48 by 48. Clicking this button only
  ''' shows a message.
  ''' </summary>
  Private Sub picreg_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picReg.MouseMove
    '设置边界为1
    picReg.BorderStyle = BorderStyle.FixedSingle
    '设置背景色
    Using g As Graphics = Me.picReg.CreateGraphics, f As New Font("宋体", 10)
      g.FillRectangle( _
              Brushes.Orange, _
              0, _
              0, _
              Me.picSet.Width, _
              Me.picSet.Height)
      g.DrawImage(Me.ilsTemp.Images(3), 8, 0, 48, 48)
      g.DrawString("软件注册", f, Brushes.Red, 4, 49)
    End Using
    '设置其它为无边界
    picSet.BorderStyle = BorderStyle.None
    picSet2.BorderStyle = BorderStyle.None
    picInfo.BorderStyle = BorderStyle.None
    picTest.BorderStyle = BorderStyle.None
    picServ.BorderStyle = BorderStyle.None
    picPro.BorderStyle = BorderStyle.None
    picClear.BorderStyle = BorderStyle.None
    picJF.BorderStyle = BorderStyle.None
    picASet.BorderStyle = BorderStyle.None
    picTools.BorderStyle = BorderStyle.None
    picAbout.BorderStyle = BorderStyle.None
  End Sub
  Private Sub picreg_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picReg.MouseLeave
    Me.picReg.BorderStyle = BorderStyle.None '设置为无边界
    Using g As Graphics = Me.picReg.CreateGraphics, f As New Font("宋体", 10)
      g.DrawImage(Me.ilsTemp.Images(3), 8, 0, 48, 48)
      g.DrawString("软件注册", f, Brushes.Black, 4, 49)
    End Using
  End Sub
  ''' <summary>
  ''' Paint for picReg, which must stay in step with the two hover handlers above.
  ''' </summary>
  Private Sub picreg_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picReg.Paint
    e.Graphics.DrawImage(Me.ilsTemp.Images(3), 8, 0, 48, 48)
    Using f As New Font("宋体", 10)
      e.Graphics.DrawString("软件注册", f, Brushes.Black, 4, 49)
    End Using
  End Sub
#End Region
#Region "[模块二]"

  ''' <summary>
  ''' Opens frmSet2 modelessly with Show, so the main window stays usable. A second copy is blocked
  ''' only while IsfrmSet2ACT reads True; this class itself only ever sets the flag to False, in
  ''' Load. Load also reaches this handler when the command line is "set2".
  ''' </summary>
  Private Sub picSet2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSet2.Click
    '手动设置
    '检测此窗口是否已打开，如果打开则不再重载

    If IsfrmSet2ACT = False Then
      '尚未加载窗体，载入
      Dim frmSet2 As New frmSet2
      frmSet2.Show()
    End If
    Exit Sub
  End Sub


  ''' <summary>
  ''' Only shows an information message; no form opens.
  ''' </summary>
  Private Sub picTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picTest.Click
    '系统测试
    MessageBox.Show("对不起！没有找到系统测试功能模块，请重新下载该模块。", "提示", MessageBoxButtons.OK, MessageBoxIcon.Information)
    Exit Sub
  End Sub

  ''' <summary>
  ''' Uses the same guard pattern with IsfrmJfAct. Load also reaches this handler when the command
  ''' line is "jf".
  ''' </summary>
  Private Sub picJF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picJF.Click
    '系统减肥
    If IsfrmJfAct = False Then
      '尚未加载窗体，载入
      Dim frmJf As New frmJf
      frmJf.Show()
    End If
  End Sub

  ''' <summary>
  ''' Opens frmASet modelessly, guarded by IsASetAct.
  ''' </summary>
  Private Sub picASet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picASet.Click
    '个性化设置
    '检测此窗口是否已打开，如果打开则不再重载

    If IsASetAct = False Then
      '尚未加载窗体，载入
      Dim frmASet As New frmASet
      frmASet.Show()
    End If
  End Sub

  ''' <summary>
  ''' Opens FrmPro modelessly, guarded by IsFrmProAct.
  ''' </summary>
  Private Sub picPro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picPro.Click
    '进程与线程
    If IsFrmProAct = False Then
      '尚未加载窗体，载入
      Dim FrmPro As New FrmPro
      FrmPro.Show()
    End If

  End Sub

  ''' <summary>
  ''' Opens frmClear modelessly, guarded by IsFrmClearAct.
  ''' </summary>
  Private Sub picClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picClear.Click
    '系统清理
    If IsFrmClearAct = False Then
      '尚未加载窗体，载入
      Dim frmClear As New frmClear
      frmClear.Show()
    End If
  End Sub

  ''' <summary>
  ''' Opens frmInfo modelessly, guarded by IsFrmInfoAct.
  ''' </summary>
  Private Sub picInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picInfo.Click
    '系统信息
    If IsFrmInfoAct = False Then
      '尚未加载窗体，载入
      Dim frmInfo As New frmInfo
      frmInfo.Show()
    End If
  End Sub

  ''' <summary>
  ''' Only shows a message pointing to the manual settings button. The hover and paint handlers
  ''' still draw picSet like every other button.
  ''' </summary>
  Private Sub picSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSet.Click
    MessageBox.Show("对不起！此功能已取消！请使用[手动设置功能]", "提示", MessageBoxButtons.OK, MessageBoxIcon.Information)
    Exit Sub
  End Sub

  ''' <summary>
  ''' Has no flag check, unlike the guarded handlers, so each click creates and shows another
  ''' frmServer and repeated clicks can leave several open.
  ''' </summary>
  Private Sub picServ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picServ.Click
    '系统服务
    Dim frmServer As New frmServer
    frmServer.Show()
  End Sub

  ''' <summary>
  ''' Only shows an information message; no form opens.
  ''' </summary>
  Private Sub picTools_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picTools.Click
    '其它工具
    MessageBox.Show("对不起！其它工具将单独发布，请关注我的主页。", "提示", MessageBoxButtons.OK, MessageBoxIcon.Information)
    Exit Sub
  End Sub

  ''' <summary>
  ''' Like picServ_Click, has no flag check and creates a new frmabout on every click.
  ''' </summary>
  Private Sub picAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picAbout.Click
    '关于软件
    Dim frmabout As New frmabout
    frmabout.Show()

  End Sub

  ''' <summary>
  ''' Only shows a message box and changes no state.
  ''' </summary>
  Private Sub picReg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picReg.Click
    MessageBox.Show("不用注册，说了是免费的嘛！希望这个工具能给你带来方便。如果你不满意的话也不要骂我哦！哈哈", "呵呵", MessageBoxButtons.OK, MessageBoxIcon.Information)
  End Sub

#End Region

End Class

' Shows the machine's services or device drivers in the list view lv1, with one row per controller
' and six columns: service name, display name, status, start type, service type and description.
' LoadServer fills the list and is reached from form load, from the combo box and from the refresh
' button. The enable, disable and preset buttons write a new "Start" value under
' System\CurrentControlSet\Services and then reload, so the start-type column shows the change.
' The export link opens sfdsvr, and its FileOk handler turns every row into a text block, relying
' on the column order that LoadServer builds.
Imports System.ServiceProcess
Public Class frmServer
    Inherits System.Windows.Forms.Form

#Region " Windows 窗体设计器生成的代码 "

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
    End Sub

#End Region
    '禁用 我推荐的这个函数
    '下面是编辑函数的方法
    '选择要编辑的那个系统服务
    '在左边的下拉列表选择"系统服务"
    '在listview中的服务说明列分析该服务有没有推荐禁用！如果没有并且你不知该服务是否有用，请不要禁用！

    Private Sub frmServer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The first view is always services, whatever the combo box shows at start.
        LoadServer("s")
    End Sub

    '载入系统服务
    Private Sub LoadServer(ByVal svrType As String)
        ' svrType "s" lists services through GetServices and "d" lists drivers through GetDevices;
        ' every caller here passes one of these two values.
        Dim serv() As ServiceController
        Dim memo As String

        '清空服务
        lv1.Items.Clear()
        '监视进度

        Select Case svrType
            Case "s"
                serv = System.ServiceProcess.ServiceController.GetServices
            Case "d"
                serv = System.ServiceProcess.ServiceController.GetDevices
        End Select
        prbSvr.Minimum = 0
        ' The maximum equals the number of controllers, and the loop steps the bar once per row,
        ' so it ends exactly at full.
        prbSvr.Maximum = serv.Length
        prbSvr.Value = 0
        prbSvr.Visible = True

        Dim I As Integer
        ' Rows are filled by index, so they stay in the order added until the loop ends, and are
        ' sorted by name after.
        lv1.Sorting = SortOrder.None
        For I = 0 To serv.Length - 1
            '服务名
            lv1.Items.Add(serv(I).ServiceName)
            lv1.Items(I).SubItems.Add(serv(I).DisplayName)
            '服务状态
            Select Case serv(I).Status
                Case ServiceControllerStatus.Paused
                    lv1.Items(I).SubItems.Add("暂停")
                Case ServiceControllerStatus.Running
                    lv1.Items(I).SubItems.Add("运行")
                Case ServiceControllerStatus.Stopped
                    lv1.Items(I).SubItems.Add("停止")
                Case Else
                    lv1.Items(I).SubItems.Add("未知")
            End Select
            ' 设置启动类型
            Select Case CByte(Val(ReadReg("", "System\CurrentControlSet\Services\" & serv(I).ServiceName, "Start", False)))
                Case 2
                    lv1.Items(I).SubItems.Add("自动")
                    lv1.Items(I).ForeColor = Color.Orange
                Case 3
                    lv1.Items(I).SubItems.Add("手动")
                    lv1.Items(I).ForeColor = Color.Blue
                Case 4
                    lv1.Items(I).SubItems.Add("禁用")
                    lv1.Items(I).ForeColor = Color.Red
                Case Else
                    lv1.Items(I).SubItems.Add("未知")
            End Select
            '服务类型
            Select Case serv(I).ServiceType
                Case ServiceType.Adapter
                    lv1.Items(I).SubItems.Add("驱动程序")
                Case ServiceType.FileSystemDriver
                    lv1.Items(I).SubItems.Add("文件系统")
                Case ServiceType.InteractiveProcess
                    lv1.Items(I).SubItems.Add("桌面通讯")
                Case ServiceType.KernelDriver
                    lv1.Items(I).SubItems.Add("内核驱动")
                Case ServiceType.Win32OwnProcess
                    lv1.Items(I).SubItems.Add("Win32程序")
                Case ServiceType.Win32ShareProcess
                    lv1.Items(I).SubItems.Add("Win32共享服务")
                Case Else
                    lv1.Items(I).SubItems.Add("未知")
            End Select
            '服务说明
            memo = ReadReg("", "System\CurrentControlSet\Services\" & serv(I).ServiceName, "Description", False)
            lv1.Items(I).SubItems.Add(memo)
            '-------------------进度条
            prbSvr.Value += 1
        Next
        lv1.Sorting = SortOrder.Ascending
        ' The bar is visible only while a load runs.
        prbSvr.Visible = False
    End Sub

    ''' <summary>
    ''' 刷新系统服务
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The combo text picks which list to reload; any other text is reset to 系统服务 and services
        ' are loaded.
        Select Case ComboBox1.Text
            Case "系统服务"
                LoadServer("s")
            Case "驱动程序"
                LoadServer("d")
            Case Else
                ComboBox1.Text = "系统服务"
                LoadServer("s")
        End Select
    End Sub

    '关闭窗体
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Close()
    End Sub

    '输出系统服务信息到文本文件
    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        sfdsvr.Title = "输出所有服务信息到文本文件"
        sfdsvr.Filter = "文本文件(*.txt)|*.txt|所有文件(*.*)|*.*"
        ' The writing happens in sfdsvr_FileOk, which the dialog raises only when the user
        ' confirms a file name.
        sfdsvr.ShowDialog()
    End Sub
    Private Sub sfdsvr_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles sfdsvr.FileOk
        ' A failure while building or writing the file skips to the next line and is reported at
        ' the end.
        On Error Resume Next
        Dim i, f As Integer
        Dim c As String
        ' Each row becomes a line of stars followed by six labelled lines, read from the item text
        ' and sub-items 1 to 5; the whole report is built in memory before the file is opened.
        For i = 0 To lv1.Items.Count - 1
            c += "***************************************"
            c += "*******************************" & vbCrLf
            c += "服务名称：" & lv1.Items(i).Text & vbCrLf
            c += "友好名称：" & lv1.Items(i).SubItems(1).Text & vbCrLf
            c += "服务状态：" & lv1.Items(i).SubItems(2).Text & vbCrLf
            c += "启动类型：" & lv1.Items(i).SubItems(3).Text & vbCrLf
            c += "服务类型：" & lv1.Items(i).SubItems(4).Text & vbCrLf
            c += "服务说明：" & lv1.Items(i).SubItems(5).Text & vbCrLf
        Next
        f = FreeFile()
        ' Output mode replaces any existing file of that name with the single string written by
        ' Print.
        FileOpen(f, sfdsvr.FileName, OpenMode.Output, OpenAccess.Write)
        Print(f, c)
        FileClose(f)
        ' Err holds the last error raised since On Error Resume Next, so the message shows the
        ' description of that one.
        If Err.Number <> 0 Then MessageBox.Show("输出服务信息到文本文件失败！" & vbCrLf & Err.Description, "提示", MessageBoxButtons.OK, MessageBoxIcon.Error)
        c = ""
    End Sub
    ''' <summary>
    ''' 启用选定的服务
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim a As Integer
        Dim sName As String
        ' Only checked rows count; a highlighted row that is not checked is ignored.
        If lv1.CheckedItems.Count = 0 Then
            MessageBox.Show("您没有选择任何服务！请重新选择。", "提示", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' Each checked service gets Start 2, which LoadServer shows as 自动 in orange after the
            ' reload.
            For a = 0 To lv1.CheckedItems.Count - 1
                '服务名
                sName = lv1.CheckedItems(a).Text
                '更改为自动
                SaveReg("", "System\CurrentControlSet\Services\" & sName, "Start", 2)
            Next
            ' Reloads the list that the combo shows, services or drivers.
            Button1_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' 禁用选定的服务
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim a As Integer
        Dim sName As String
        If lv1.CheckedItems.Count = 0 Then
            MessageBox.Show("您没有选择任何服务！请重新选择。", "提示", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' Only disabling asks for confirmation, and Cancel leaves every Start value as it was.
            Dim re As DialogResult = MessageBox.Show("您真的要禁用这些服务吗？" & vbCrLf & "禁用这些服务可能导致系统或者某些应用程序无法正常运行！", "提示", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
            If re = DialogResult.Cancel Then Exit Sub
            ' Each checked service gets Start 4, which shows as 禁用 in red after the reload.
            For a = 0 To lv1.CheckedItems.Count - 1
                '服务名
                sName = lv1.CheckedItems(a).Text
                '更改为禁用
                SaveReg("", "System\CurrentControlSet\Services\" & sName, "Start", 4)
            Next
            ' Reloads whichever list the combo box names, so a driver list stays a driver list.
            Button1_Click(sender, e)
        End If
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Writes Start 4 for seven fixed service names, without a confirmation and whatever is
        ' checked in the list.
        SaveReg("", "System\CurrentControlSet\Services\Alerter", "Start", 4)
        SaveReg("", "System\CurrentControlSet\Services\ERSvc", "Start", 4)
        SaveReg("", "System\CurrentControlSet\Services\CiSvc", "Start", 4)
        SaveReg("", "System\CurrentControlSet\Services\Messenger", "Start", 4)
        SaveReg("", "System\CurrentControlSet\Services\ose", "Start", 4)
        SaveReg("", "System\CurrentControlSet\Services\RemoteRegistry", "Start", 4)
        SaveReg("", "System\CurrentControlSet\Services\TlntSvr", "Start", 4)
        ' Reloads the services list, whatever the combo box shows.
        LoadServer("s")
    End Sub

    ''' <summary>
    ''' Uses the same mapping as Button1_Click, so choosing an entry in the combo reloads the list
    ''' at once.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Select Case ComboBox1.Text
            Case "系统服务"
                LoadServer("s")
            Case "驱动程序"
                LoadServer("d")
            Case Else
                ComboBox1.Text = "系统服务"
                LoadServer("s")
        End Select
    End Sub
End Class

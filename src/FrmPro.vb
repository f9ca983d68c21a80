''' <summary>
''' Lists the names of running processes; picking one shows its details, a fixed description chosen
''' by its name, and its loaded modules, and picking a module shows that module's details. Each
''' detail handler looks the process up again by the name selected in lbPro and uses the first
''' match, so the form passes names between handlers, not Process objects. Opening the form, the
''' refresh button, starting a program and ending a process all rebuild the list through
''' FrmPro_Load, which sets IsFrmProAct; Closing clears it. The link and save handlers read text
''' back out of lbMess and lstModInfo by fixed index and prefix length, so they depend on the order
''' and wording of the lines the selection handlers add.
''' </summary>
Public Class FrmPro

	Public Sub New()
		MyBase.New()

		'该调用是 Windows 窗体设计器所必需的。
		InitializeComponent()
	End Sub

	Private Sub FrmPro_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' Clearing first lets this method run again as a refresh, which Button3, ofdPro_FileOk and
		' Button2 do.
		lbPro.Items.Clear()
		' Set on every reload as well as on first load; only the Closing handler sets it back to
		' False.
		IsFrmProAct = True

		Dim i As Integer

		Dim myProcesses As Process() = Process.GetProcesses

		For i = 0 To myProcesses.Length - 1
			' A process that has ended since the list was taken has no name left to read and is
			' passed over.
			Try
				lbPro.Items.Add(myProcesses(i).ProcessName)
			Catch ex As InvalidOperationException
			End Try
			' Frees the native process handle that the Process object holds.
			myProcesses(i).Dispose()
		Next
		' After the For loop i is one past the last index, so it equals myProcesses.Length: with 3
		' processes the loop runs 0 to 2 and leaves i at 3. Processes passed over by the Catch are
		' still counted.
		Label1.Text = "本机目前进程数：" & i
	End Sub

	Private Sub FrmPro_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
		IsFrmProAct = False
	End Sub

	Private Sub lbPro_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbPro.SelectedIndexChanged
		' A failing line, such as a property the system denies for a protected process, is skipped
		' and the next one runs. The error stays in Err for the check at the end. If the selected
		' process has ended, myProc is empty and every myProc(0) line is skipped.
		On Error Resume Next

		' Clearing lbPro in FrmPro_Load raises this event with nothing selected.
		If lbPro.SelectedItems.Count = 0 Then
			Exit Sub
		End If
		tapInfo.Text = "进程" & lbPro.SelectedItem & "的详细信息"
		tapMoudle.Text = "进程" & lbPro.SelectedItem & "关联的模块"
		Label2.Text = "进程" & lbPro.SelectedItem & "的详细信息"

		lbMess.Items.Clear()

		lstMod.Items.Clear()

		Dim myProcessModules As ProcessModuleCollection

		' Every process with this name is returned, but only myProc(0) is shown. When several
		' instances run, the details belong to whichever comes first.
		Dim myProc As Process() = Process.GetProcessesByName((lbPro.SelectedItem))
		lbMess.Items.Add("主窗口标题：" & myProc(0).MainWindowTitle)

		lbMess.Items.Add("主窗口句柄：" & myProc(0).MainWindowHandle.ToString)

		lbMess.Items.Add("进程的唯一标识符：" & myProc(0).Id.ToString)

		lbMess.Items.Add("进程的本机句柄：" & myProc(0).Handle.ToString)

		lbMess.Items.Add("进程的基本优先级：" & myProc(0).BasePriority.ToString)
		' A value outside these six cases adds no line, and a denied read is skipped. Either way
		' each later line moves up one place, which shifts the file name away from the index
		' LinkLabel2 reads.
		Select Case myProc(0).PriorityClass
			Case ProcessPriorityClass.High
				lbMess.Items.Add("进程的总体优先级：高")
			Case ProcessPriorityClass.AboveNormal
				lbMess.Items.Add("进程的总体优先级：高于标准")
			Case ProcessPriorityClass.BelowNormal
				lbMess.Items.Add("进程的总体优先级：低于标准")
			Case ProcessPriorityClass.Idle
				lbMess.Items.Add("进程的总体优先级：低")
			Case ProcessPriorityClass.Normal
				lbMess.Items.Add("进程的总体优先级：标准")
			Case ProcessPriorityClass.RealTime
				lbMess.Items.Add("进程的总体优先级：实时")
		End Select
		lbMess.Items.Add("进程打开的句柄总数：" & myProc(0).HandleCount.ToString)

		lbMess.Items.Add("线程总数：" & myProc(0).Threads.Count)

		lbMess.Items.Add("模块总数：" & myProc(0).Modules.Count)

		' The / operator gives a Double and Int rounds it down, so 1,536,000 bytes shows as 1500KB
		' and anything under 1024 bytes shows as 0KB. The memory lines below use the same rule.
		lbMess.Items.Add("进程的虚拟内存：" & Int(myProc(0).VirtualMemorySize64 / 1024) & "KB")

		lbMess.Items.Add("进程的物理内存：" & Int(myProc(0).WorkingSet64 / 1024) & "KB")

		lbMess.Items.Add("进程的未分页系统内存大小：" & Int(myProc(0).NonpagedSystemMemorySize64 / 1024) & "KB")

		lbMess.Items.Add("进程的分页内存大小：" & Int(myProc(0).PagedMemorySize64 / 1024) & "KB")

		lbMess.Items.Add("进程的专用内存大小：" & Int(myProc(0).PrivateMemorySize64 / 1024) & "KB")

		lbMess.Items.Add("进程的分页系统内存大小：" & Int(myProc(0).PagedSystemMemorySize64 / 1024) & "KB")

		lbMess.Items.Add("进程的峰值分页内存大小：" & Int(myProc(0).PeakPagedMemorySize64 / 1024) & "KB")

		lbMess.Items.Add("进程的峰值虚拟内存大小：" & Int(myProc(0).PeakVirtualMemorySize64 / 1024) & "KB")

		' ToLongTimeString keeps only the time of day, so a process started on an earlier day
		' shows no date.
		lbMess.Items.Add("进程的起始时间：" & myProc(0).StartTime.ToLongTimeString)

		' When every line above succeeds, this is the 19th line, at index 18. LinkLabel2 reads
		' that index and strips the seven-character label, including its full-width colon, to get
		' the path.
		lbMess.Items.Add("进程的文件名：" & myProc(0).MainModule.FileName)
		' Descriptions are chosen by exact match on the selected name, and a name with no Case
		' adds no description lines.
		Select Case lbPro.SelectedItem
			Case "smss"
				lbMess.Items.Add("进程名称：Session Manager Subsystem")
				lbMess.Items.Add("进程描述：该进程为会话管理子系统用以初始化系统变量，MS-DOS驱动名称类似LPT1以及COM，调用Win32壳子系统和运行在Windows登陆过程。")
				lbMess.Items.Add("进程说明：该进程是系统进程")
			Case "alg"
				lbMess.Items.Add("进程名称：应用层网关服务")
				lbMess.Items.Add("进程描述：这是一个应用层网关服务用于网络共享。")
				lbMess.Items.Add("进程说明：该进程是系统进程")
			Case "csrss"
				lbMess.Items.Add("进程名称：Client/Server Runtime Server Subsystem")
				lbMess.Items.Add("进程描述：客户端服务子系统，用以控制Windows图形相关子系统。")
				lbMess.Items.Add("进程说明：该进程是系统进程")
			Case "dllhost"
				lbMess.Items.Add("进程名称：DCOM DLL Host进程")
				lbMess.Items.Add("进程描述：DCOM DLL Host进程支持基于COM对象支持DLL以运行Windows程序。")
				lbMess.Items.Add("进程说明：该进程是系统进程")
			Case "inetinfo"
				lbMess.Items.Add("进程名称：IIS Admin Service Helper")
				lbMess.Items.Add("进程描述：InetInfo是Microsoft Internet Infomation Services (IIS)的一部分，用于Debug调试除错。")
				lbMess.Items.Add("进程说明：该进程是系统进程")
			Case "internat"
				lbMess.Items.Add("进程名称：Input Locales")
				lbMess.Items.Add("进程描述：这个输入控制图标用于更改类似国家设置、键盘类型和日期格式。")
				lbMess.Items.Add("进程说明：该进程是系统进程")
			Case "kernel32"
				lbMess.Items.Add("进程名称：Windows壳进程")
				lbMess.Items.Add("进程描述：Windows壳进程用于管理多线程、内存和资源。")
				lbMess.Items.Add("进程说明：该进程是系统进程")
			Case "lsass"
				lbMess.Items.Add("进程名称：本地安全权限服务 ")
				lbMess.Items.Add("进程描述：这个本地安全权限服务控制Windows安全机制。")
				lbMess.Items.Add("进程说明：该进程是系统进程")
			Case "mdm"
				lbMess.Items.Add("进程名称：Machine Debug Manager")
				lbMess.Items.Add("进程描述：Debug除错管理用于调试应用程序和Microsoft Office中的Microsoft Script Editor脚本编辑器。")
				lbMess.Items.Add("进程说明：该进程是系统进程")
			Case "mprexe"
				lbMess.Items.Add("进程名称：Windows路由进程")
				lbMess.Items.Add("进程描述：Windows路由进程包括向适当的网络部分发出网络请求。")
				lbMess.Items.Add("进程说明：该进程是系统进程")
			Case "msgsrv32"
				lbMess.Items.Add("进程名称：Windows信使服务")
				lbMess.Items.Add("进程描述：Windows信使服务调用Windows驱动和程序管理。")
				lbMess.Items.Add("进程说明：该进程是系统进程")
			Case "mstask"
				lbMess.Items.Add("进程名称：Windows计划任务")
				lbMess.Items.Add("进程描述：Windows计划任务用于设定继承在什么时间或者什么日期备份或者运行。 ")
				lbMess.Items.Add("进程说明：该进程是系统进程")
			Case "regsvc"
				lbMess.Items.Add("进程名称：远程注册表服务")
				lbMess.Items.Add("进程描述：远程注册表服务用于访问在远程计算机的注册表。")
				lbMess.Items.Add("进程说明：该进程是系统进程")
			Case "rpcss"
				lbMess.Items.Add("进程名称：RPC Portmapper")
				lbMess.Items.Add("进程描述：Windows 的RPC端口映射进程处理RPC调用(远程模块调用)然后把它们映射给指定的服务提供者。")
				lbMess.Items.Add("进程说明：该进程是系统进程")
			Case "services"
				lbMess.Items.Add("进程名称：Windows Service Controller")
				lbMess.Items.Add("进程描述：管理Windows服务。")
				lbMess.Items.Add("进程说明：该进程是系统进程")
			Case "snmp"
				lbMess.Items.Add("进程名称：Microsoft SNMP Agent")
				lbMess.Items.Add("进程描述：Windows简单的网络协议代理（SNMP）用于监听和发送请求到适当的网络部分。")
				lbMess.Items.Add("进程说明：该进程是系统进程")
			Case "spoolsv"
				lbMess.Items.Add("进程名称：Printer Spooler Service")
				lbMess.Items.Add("进程描述：Windows打印任务控制程序，用以打印机就绪和后台打印管理。")
				lbMess.Items.Add("进程说明：该进程是系统进程")
			Case "stisvc"
				lbMess.Items.Add("进程名称：Still Image Service")
				lbMess.Items.Add("进程描述：Still Image Service用于控制扫描仪和数码相机连接在Windows。")
				lbMess.Items.Add("进程说明：该进程是系统进程")
			Case "svchost"
				lbMess.Items.Add("进程名称：Service Host Process")
				lbMess.Items.Add("进程描述：Service Host Process是一个标准的动态连接库主机处理服务。")
				lbMess.Items.Add("进程说明：该进程是系统进程")
			Case "System"
				lbMess.Items.Add("进程名称：Windows System Process")
				lbMess.Items.Add("进程描述：Microsoft Windows系统进程。")
				lbMess.Items.Add("进程说明：该进程是系统进程")
			Case "taskmgr"
				lbMess.Items.Add("进程名称：Windows任务管理器")
				lbMess.Items.Add("进程描述：管理Windows正在运行的程序和进程。")
				lbMess.Items.Add("进程说明：该进程是系统进程")
			Case "winlogon"
				lbMess.Items.Add("进程名称：Windows Logon Process")
				lbMess.Items.Add("进程描述：Windows NT用户登陆程序。")
				lbMess.Items.Add("进程说明：该进程是系统进程")
			Case "idaemon"
				lbMess.Items.Add("进程名称：Microsoft Indexing Service")
				lbMess.Items.Add("进程描述：在后台运行的Windows索引服务，用于帮助你搜索文件在下次变得更快。")
				lbMess.Items.Add("进程说明：该进程是系统进程")
			Case "cmd"
				lbMess.Items.Add("进程名称：Windows Command Prompt")
				lbMess.Items.Add("进程描述：Windows控制台程序。")
				lbMess.Items.Add("进程说明：该进程是系统进程")
			Case "ctfmon"
				lbMess.Items.Add("进程名称：Alternative User Input Services")
				lbMess.Items.Add("进程描述：控制Alternative User Input Text Processor (TIP)和Microsoft Office语言条。Ctfmon.exe提供语音识别、手写识别、键盘、翻译和其它用户输入技术的支持。")
			Case "iexplore"
				lbMess.Items.Add("进程名称：Internet Explorer")
				lbMess.Items.Add("进程描述：Microsoft Internet Explorer网络浏览器透过HTTP访问WWW万维网。")
			Case "mplayer"
				lbMess.Items.Add("进程名称：Windows MediaPlayer")
				lbMess.Items.Add("进程描述：Windows Media Player是一个用以打开音乐、声音和视频文件的软件。")
			Case "devenv"
				lbMess.Items.Add("进程描述：Visual Studio程序开发进程")
			Case "Maxthon"
				lbMess.Items.Add("进程描述：著名的IE内核浏览器")
			Case "QQ"
				lbMess.Items.Add("进程描述：腾讯即时聊天软件")
			Case "wmiprvse"
				lbMess.Items.Add("进程名称：Windows Management Instrumentation ")
				lbMess.Items.Add("进程描述：Windows Management Instrumentation (WMI) 是[基于 Web 的企业管理倡议 (WBEM)]（这是一个旨在建立在企业网络上访问和共享管理信息的标准的工业倡议）的 Microsoft 的实现。")
				lbMess.Items.Add("进程说明：该进程是系统进程")
			Case "WDelMgr20"
				lbMess.Items.Add("进程描述：FinalData安装后的进程")
				lbMess.Items.Add("进程说明：该进程是系统进程")
			Case "WDelMgr"
				lbMess.Items.Add("进程描述：FinalData安装后的进程")
				lbMess.Items.Add("进程说明：该进程是系统进程")
			Case "WDelMgr10"
				lbMess.Items.Add("进程描述：FinalData安装后的进程")
				lbMess.Items.Add("进程说明：该进程是系统进程")
			Case "srvcsurg"
				lbMess.Items.Add("进程描述：Remote Administration Service")
			Case "rundll32"
				lbMess.Items.Add("进程名称：WWindows RUNDLL32 Helper")
				lbMess.Items.Add("进程描述：Windows Rundll32为了需要调用DLLs的程序。")
			Case "nvsvc32"
				lbMess.Items.Add("进程名称：NVDIA Driver Helper Service")
				lbMess.Items.Add("进程描述：NVDia显示卡驱动服务。")
			Case "msdtc"
				lbMess.Items.Add("进程名称：Distributed Transaction Coordinator")
				lbMess.Items.Add("进程描述：Microsoft Distributed Transaction Coordinator控制多个服务器的传输，被安装在Microsoft Personal Web Server和Microsoft SQL Server。")
			Case "explorer"
				lbMess.Items.Add("进程名称：Windows和资源管理器外壳")
				lbMess.Items.Add("进程描述：Windows Program Manager或者Windows Explorer用于控制Windows图形Shell，包括开始菜单、任务栏，桌面和文件管理。")
				lbMess.Items.Add("进程说明：该进程是系统进程")
			Case "Explorer"
				lbMess.Items.Add("进程名称：Windows和资源管理器外壳")
				lbMess.Items.Add("进程描述：Windows Program Manager或者Windows Explorer用于控制Windows图形Shell，包括开始菜单、任务栏，桌面和文件管理。")
				lbMess.Items.Add("进程说明：该进程是系统进程")
			Case "EXPLORER"
				lbMess.Items.Add("进程名称：Windows和资源管理器外壳")
				lbMess.Items.Add("进程描述：Windows Program Manager或者Windows Explorer用于控制Windows图形Shell，包括开始菜单、任务栏，桌面和文件管理。")
				lbMess.Items.Add("进程说明：该进程是系统进程")
			Case "2k3set"
				lbMess.Items.Add("进程名称：Windows Server 2003设置工具")
				lbMess.Items.Add("进程描述：设置、优化您的系统")
				lbMess.Items.Add("该软件最新版本下载：http://downloads.example")
			Case "Windows Server2003设置工具"
				lbMess.Items.Add("进程名称：Windows Server2003设置工具")
				lbMess.Items.Add("进程描述：设置、优化您的系统")
				lbMess.Items.Add("该软件最新版本下载：http://downloads.example")
			Case "filmscr"
				lbMess.Items.Add("进程名称：电影屏保")
				lbMess.Items.Add("进程描述：用电影做屏保")
				lbMess.Items.Add("该软件最新版本下载：http://downloads.example")
			Case "电影屏保V2"
				lbMess.Items.Add("进程名称：电影屏保")
				lbMess.Items.Add("进程描述：用电影做屏保")
				lbMess.Items.Add("已经有新版本了，请下载最新的版本")
				lbMess.Items.Add("该软件最新版本下载：http://downloads.example")
		End Select

		' lstMod is filled in this collection's order, so a position in lstMod is a position here;
		' lstMod_SelectedIndexChanged relies on that.
		myProcessModules = myProc(0).Modules

		Dim l As Integer
		For l = 0 To myProcessModules.Count - 1
			lstMod.Items.Add(myProcessModules(l).ModuleName)
		Next
		' Disposes every Process the lookup returned, including instances that were not shown.
		For Each p As Process In myProc
			p.Dispose()
		Next
		' Err.Number is nonzero if any line since On Error Resume Next failed. A single denied
		' property is therefore enough to replace everything gathered with the one access-denied
		' line.
		If Err.Number > 0 Then
			lbMess.Items.Clear()
			lbMess.Items.Add("无法获得该进程的信息，系统禁止访问该进程。")
		End If
	End Sub

	Private Sub lstMod_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstMod.SelectedIndexChanged
		Try
			If lstMod.SelectedItems.Count = 0 Then
				Exit Sub
			End If
			Dim myProcessModules As ProcessModuleCollection
			Dim myProc As Process() = Process.GetProcessesByName((lbPro.SelectedItem))
			' The modules are fetched again rather than kept from the process selection. Indexing
			' by lstMod.SelectedIndex assumes they come back in the order lstMod was filled.
			myProcessModules = myProc(0).Modules
			Label4.Text = "共有模块" & myProcessModules.Count & "个"

			Label3.Text = "模块" & lstMod.SelectedItem & "的详细信息"

			lstModInfo.Items.Clear()
			' This line must stay at index 0 with its six-character label, because LinkLabel3
			' reads it back by that index and length.
			lstModInfo.Items.Add("模块文件名：" & myProcessModules(lstMod.SelectedIndex).FileName)
			lstModInfo.Items.Add("模块版本：" & myProcessModules(lstMod.SelectedIndex).FileVersionInfo.FileVersion)
			lstModInfo.Items.Add("公司名称：" & myProcessModules(lstMod.SelectedIndex).FileVersionInfo.CompanyName)
			lstModInfo.Items.Add("模块注释：" & myProcessModules(lstMod.SelectedIndex).FileVersionInfo.Comments)
			lstModInfo.Items.Add("模块说明：" & myProcessModules(lstMod.SelectedIndex).FileVersionInfo.FileDescription)
			lstModInfo.Items.Add("加载模块所需内存：" & Int(myProcessModules(lstMod.SelectedIndex).ModuleMemorySize / 1024) & "KB")
			For Each p As Process In myProc
				p.Dispose()
			Next
		Catch
			' Any exception lands here: the process having ended, an empty lookup, or a module
			' whose details are denied.
			lstModInfo.Items.Clear()
			lstModInfo.Items.Add("无法获得该模块的信息，系统禁止访问。")
		End Try
	End Sub

	Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
		' Fewer than 19 lines means no process has been selected since the form opened, or the
		' selected one's details were denied and only the access-denied line is left.
		If lbMess.Items.Count < 19 Then
			MessageBox.Show("请您先选择一个进程", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning)
			Exit Sub
		End If
		Dim tmp As String
		tmp = lbMess.Items.Item(18)
		' The file-name label is six characters plus a full-width colon, so dropping the first 7
		' characters leaves only the path.
		tmp = tmp.Substring(7, tmp.Length - 7)
		' The path is wrapped in quotes so a path with spaces stays one argument; /select, opens
		' its folder with the file selected. With Wait set to False the call returns at once.
		Shell("explorer.exe /select,""" & tmp & """", AppWinStyle.MinimizedFocus, False)
	End Sub

	Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
		' lstModInfo stays empty until a module has been selected in lstMod.
		If lstModInfo.Items.Count = 0 Then
			MessageBox.Show("请您先选择一个模块", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning)
			Exit Sub
		End If
		Dim tmp As String
		tmp = lstModInfo.Items.Item(0)
		' The module-file label is five characters plus its colon, so cutting 6 leaves the path.
		tmp = tmp.Substring(6, tmp.Length - 6)
		Shell("explorer.exe /select,""" & tmp & """", AppWinStyle.MinimizedFocus, False)
	End Sub

	Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
		' Without the Wait argument, Shell starts the program and returns at once.
		Shell("taskmgr.exe", AppWinStyle.NormalFocus)
	End Sub

	Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
		' Passing the click's arguments on has no effect, since FrmPro_Load does not read sender
		' or e.
		FrmPro_Load(sender, e)
	End Sub

	Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
		ofdPro.Title = "新建一个任务"
		ofdPro.Filter = "应用程序|*.exe;*.bat;*.com;*.cmd"
		' The program is started only from ofdPro_FileOk, so cancelling the dialog does nothing.
		ofdPro.ShowDialog()
	End Sub

	Private Sub ofdPro_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ofdPro.FileOk
		' The quotes keep a path with spaces as one command. Wait is True with a 100 ms timeout,
		' so Shell blocks for at most 100 ms before the list is rebuilt, which gives the new
		' process time to appear.
		Shell("""" & ofdPro.FileName & """", AppWinStyle.NormalFocus, True, 100)

		FrmPro_Load(sender, e)
	End Sub

	Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
		Me.Close()
	End Sub

	''' <summary>
	''' Ends the first process with the selected name after the user confirms with OK. On success
	''' the list is reloaded once the process has ended, and on failure Err.Description is shown
	''' instead.
	''' </summary>
	Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
		If lbPro.SelectedItems.Count = 0 Then
			Exit Sub
		End If
		Dim MsgBack As DialogResult
		MsgBack = MessageBox.Show("终止该进程可能会发生不可预料的事件！" & ControlChars.CrLf & "您确定要终止这个进程吗？", "警告", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)
		If MsgBack = DialogResult.Cancel Then
			Exit Sub
		Else
			Try
				Dim myProc As Process() = Process.GetProcessesByName((lbPro.SelectedItem))
				' Kill and WaitForExit act on the first process with this name only; other
				' instances keep running. WaitForExit blocks until the process has ended, so the
				' reload after it no longer lists it.
				myProc(0).Kill()
				myProc(0).WaitForExit()
				For Each p As Process In myProc
					p.Dispose()
				Next
				FrmPro_Load(sender, e)
			Catch
				MessageBox.Show(Err.Description, "Sorry", MessageBoxButtons.OK, MessageBoxIcon.Error)
			End Try
		End If
	End Sub

	Private Sub LinkLabel4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
		' Any content counts as something to save, including the access-denied line on its own.
		If lbMess.Items.Count = 0 Then
			MessageBox.Show("对不起！请您先选择一个进程！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Information)
			Exit Sub
		End If
		sfdSave.Filter = "文本文件(*.txt)|*.txt|所有文件(*.*)|*.*"
		sfdSave.Title = "输出进程的相信信息到文本文件"

		' The text is written only in sfdSave_FileOk, which runs when the user confirms a file
		' name.
		sfdSave.ShowDialog()


	End Sub

	Private Sub sfdSave_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles sfdSave.FileOk
		Dim i, j As Integer
		Dim allLines As String
		Try

			For j = 0 To lbMess.Items.Count - 1
				' allLines starts as Nothing, and concatenation treats that as an empty string.
				allLines += lbMess.Items(j) & ControlChars.CrLf
			Next
			' FreeFile returns a file number not in use. OpenMode.Output creates the file or
			' replaces what it held.
			i = FreeFile()
			FileOpen(i, sfdSave.FileName, OpenMode.Output, OpenAccess.Write)
			' Print writes the string as it stands, so the file holds each lbMess line followed by
			' CRLF.
			Print(i, allLines)
			FileClose(i)
		Catch ex As Exception
			MessageBox.Show("输出进程信息到文本文件失败！" + ControlChars.CrLf + Err.Description, "提示", MessageBoxButtons.OK, MessageBoxIcon.Error)
			' The same message is also passed to WriteLog with entry type Error.
			WriteLog("输出进程信息到文本文件失败！" + ControlChars.CrLf + Err.Description, EventLogEntryType.Error)
		End Try


	End Sub
End Class

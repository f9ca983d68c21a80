' Checks the Windows partition and several groups of system files that use disk space, and marks
' each option box checked and disabled when its group is already gone, so only boxes that are both
' checked and enabled stand for work still to do. The action button deletes each group chosen this
' way and writes one event log entry per group through WriteLog. It then runs the load handler
' again, so the boxes, the size text and the disk bar show the new state. The shared flag
' IsfrmJfAct is set true on load and false on closing. Both handlers use On Error Resume Next, so
' a failing step is skipped and Err is only checked at the end.
Option Strict Off
Option Explicit On 
Imports System.IO
Imports Scripting
Public Class frmJf
	Inherits System.Windows.Forms.Form

	Public Sub New()
		MyBase.New()
		
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		
		'Add any initialization after the InitializeComponent() call
		
	End Sub

	Private Sub frmJf_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' Any failing probe, such as a drive or folder that cannot be read, is skipped. The error
		' stays in Err for the check at the end of the handler.
		On Error Resume Next
		Randomize()
		Me.Text = "系统减肥实用程序V1.03---Windows Server 2003设置工具"
		' The label text is set again here rather than added to, so it does not grow when the
		' action button calls this handler a second time.
		Label2.Text = "Windows系统所在的分区"
		' Shared flag that other code can read to see whether this form is open; the Closing
		' handler clears it.
		IsfrmJfAct = True
		Dim Fs As IFileSystem3, mdir As DirectoryInfo, mfile As FileInfo, tmp As String
		' The first three characters of the system folder give the drive root, for example "C:\"
		' from "C:\WINDOWS\system32".
		tmp = Environment.SystemDirectory.Substring(0, 3)
		Label2.Text += tmp
		' The FileSystemObject gives drive totals and folder sizes, which DirectoryInfo does not
		' offer directly.
		Fs = New FileSystemObjectClass()
		' Byte counts are divided twice by 1024 and truncated with Int to whole MB; 10737418240
		' bytes becomes 10240 MB.
		Label2.Text += "，分区容量" & Int(Fs.Drives(tmp).TotalSize / 1024 / 1024) & "MB，可用空间" & Int(Fs.Drives(tmp).FreeSpace / 1024 / 1024) & "MB"
		prbDisk.Maximum = Int(Fs.Drives(tmp).TotalSize / 1024 / 1024)
		' The bar shows used space as total minus free MB: with 10240 MB total and 4096 MB free,
		' the value is 6144 out of a maximum of 10240.
		prbDisk.Value = Int(Fs.Drives(tmp).TotalSize / 1024 / 1024) - Int(Fs.Drives(tmp).FreeSpace / 1024 / 1024)

		'================主程序部分,判断同时写入日志=========================
		tmp = Environment.GetEnvironmentVariable("windir")
		'1.检查Driver Cache目录:
		mdir = New DirectoryInfo(tmp & "\Driver Cache\i386")
		' Checked and disabled means there is nothing left to delete; butAct treats only boxes
		' that are checked and enabled as chosen.
		If mdir.Exists = True Then   '存在Driver Cache目录
			'再检查driver.cab:
			mfile = New FileInfo(tmp & "\Driver Cache\i386\driver.cab")
			' The box is locked only when none of the three cab files is present; any one of them
			' keeps it open.
			If mfile.Exists = False And Fs.FileExists(tmp & "\Driver Cache\i386\sp1.cab") = False And Fs.FileExists(tmp & "\Driver Cache\i386\sp2.cab") = False Then
				CheckBox1.Checked = True
				CheckBox1.Enabled = False
			End If
		Else
			CheckBox1.Checked = True
			CheckBox1.Enabled = False
		End If

		'2.检测dllcache中的文件数量是否小于2个，如果小于2个则说明已被删除:
		mdir = New DirectoryInfo(System.Environment.SystemDirectory & "\dllcache")
		If mdir.Exists = True Then
			Dim mi As Array
			mi = mdir.GetFiles
			' With fewer than two files, the GoTo jumps to the label inside the Else block so both
			' cases share the same disabling code.
			If mi.Length < 2 Then GoTo NoDllCacheLeft
		Else
NoDllCacheLeft:
			CheckBox2.Checked = True
			CheckBox2.Enabled = False
		End If
		'2.检测help目录下的文件数量，如果目录不存在、文件数量小于3个、或者目录大小小于3.048MB，则认为没必要再删除:
		mdir = New DirectoryInfo(tmp & "\help")
		If mdir.Exists = True Then
			Dim mi As Array
			mi = mdir.GetFiles
			' Both conditions must hold. The size uses integer division, so 3.9 MB becomes 3,
			' which is below 3.048, and 4.0 MB becomes 4, which is not.
			If mi.Length < 3 And (Fs.GetFolder(tmp & "\help").Size \ 1024 \ 1024) < 3.048 Then
				CheckBox3.Checked = True
				CheckBox3.Enabled = False
			End If
		Else
			CheckBox3.Checked = True
			CheckBox3.Enabled = False
		End If

		'3.检测ime目录是否小于6M
		If (Fs.GetFolder(tmp & "\ime").Size \ 1024 \ 1024) < 6 Then
			CheckBox4.Checked = True
			CheckBox4.Enabled = False
		End If

		'4.检查墙纸目录是否为空。
		Dim iCount As Integer
		' iCount adds up what is still present: the wallpaper folder, eleven bitmaps in the
		' Windows folder and eleven screen savers in the system folder.
		iCount = 0
		mdir = New DirectoryInfo(tmp & "\Web\Wallpaper")
		If mdir.Exists = True Then iCount += 1

		'还要检验BMP文件（日方*.bmp和欧风*.bmp）是否存在
		mfile = New FileInfo(tmp & "\Blue Lace 16.bmp")
		If mfile.Exists = True Then iCount += 1

		mfile = New FileInfo(tmp & "\FeatherTexture.bmp")
		If mfile.Exists = True Then iCount += 1

		mfile = New FileInfo(tmp & "\Gone Fishing.bmp")
		If mfile.Exists = True Then iCount += 1

		mfile = New FileInfo(tmp & "\Coffee Bean.bmp")
		If mfile.Exists = True Then iCount += 1

		mfile = New FileInfo(tmp & "\Greenstone.bmp")
		If mfile.Exists = True Then iCount += 1

		mfile = New FileInfo(tmp & "\Rhododendron.bmp")
		If mfile.Exists = True Then iCount += 1

		mfile = New FileInfo(tmp & "\River Sumida.bmp")
		If mfile.Exists = True Then iCount += 1

		mfile = New FileInfo(tmp & "\Soap Bubbles.bmp")
		If mfile.Exists = True Then iCount += 1

		mfile = New FileInfo(tmp & "\Zapotec.bmp")
		If mfile.Exists = True Then iCount += 1

		mfile = New FileInfo(tmp & "\Prairie Wind.bmp")
		If mfile.Exists = True Then iCount += 1

		mfile = New FileInfo(tmp & "\Santa Fe Stucco.bmp")
		If mfile.Exists = True Then iCount += 1

		'判断屏幕保护程序是否存在
		mfile = New FileInfo(Environment.SystemDirectory & "\logon.scr")
		If mfile.Exists = True Then iCount += 1

		mfile = New FileInfo(Environment.SystemDirectory & "\scrnsave.scr")
		If mfile.Exists = True Then iCount += 1

		mfile = New FileInfo(Environment.SystemDirectory & "\ssmarque.scr")
		If mfile.Exists = True Then iCount += 1

		mfile = New FileInfo(Environment.SystemDirectory & "\ss3dfo.scr")
		If mfile.Exists = True Then iCount += 1

		mfile = New FileInfo(Environment.SystemDirectory & "\ssbezier.scr")
		If mfile.Exists = True Then iCount += 1

		mfile = New FileInfo(Environment.SystemDirectory & "\ssflwbox.scr")
		If mfile.Exists = True Then iCount += 1

		mfile = New FileInfo(Environment.SystemDirectory & "\ssmypics.scr")
		If mfile.Exists = True Then iCount += 1

		mfile = New FileInfo(Environment.SystemDirectory & "\ssmyst.scr")
		If mfile.Exists = True Then iCount += 1

		mfile = New FileInfo(Environment.SystemDirectory & "\sspipes.scr")
		If mfile.Exists = True Then iCount += 1

		mfile = New FileInfo(Environment.SystemDirectory & "\ssstars.scr")  '差一个towers.scr
		If mfile.Exists = True Then iCount += 1

		mfile = New FileInfo(Environment.SystemDirectory & "\sstext3d.scr")
		If mfile.Exists = True Then iCount += 1


		' With two or fewer items left, box 6 is locked. For example, a missing wallpaper folder
		' plus two remaining files gives 2.
		If iCount <= 2 Then  '只有Web目录不存在时，默认值为2.
			CheckBox6.Checked = True
			CheckBox6.Enabled = False
		End If

		'5.检测字体文件是否存在
		iCount = 0
		mfile = New FileInfo(tmp & "\Fonts\simhei.ttf")
		If mfile.Exists Then iCount += 1
		mfile = New FileInfo(tmp & "\Fonts\MSMINCHO.TTC")
		If mfile.Exists Then iCount += 1
		mfile = New FileInfo(tmp & "\Fonts\batang.ttc")
		If mfile.Exists Then iCount += 1
		' The box stays open only while at least two of the three fonts exist.
		If iCount <= 1 Then
			CheckBox7.Checked = True
			CheckBox7.Enabled = False
		End If

		'================主程序部分结束======================================

		Call WriteLog("成功启动系统减肥实用程序。", EventLogEntryType.Information)
		' Any error left in Err by an earlier step shows a stop message and also writes an error
		' entry to the log.
		If Err.Number > 0 Then Call MessageBox.Show("系统减肥实用程序发生一个严重的错误！请重新下载安装本软件！", "错误", MessageBoxButtons.OK, MessageBoxIcon.Stop)
		If Err.Number > 0 Then Call WriteLog("在载入系统减肥实用程序时发生一个错误：" & Err.Description, EventLogEntryType.Error)
	End Sub

	Private Sub frmJf_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
		' Runs on every close, including the one started by the exit button.
		IsfrmJfAct = False
	End Sub

	Private Sub butExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butExit.Click
		Me.Close()
	End Sub

	Private Sub butAct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAct.Click
		' A failed delete or service call does not stop the remaining chosen groups from being
		' processed.
		On Error Resume Next
		' As below, a box counts as chosen only when it is both checked and enabled.
		If Not (CheckBox1.Checked And CheckBox1.Enabled) And Not (CheckBox2.Checked And CheckBox2.Enabled) And Not (CheckBox3.Checked And CheckBox3.Enabled) And _
		   Not (CheckBox4.Checked And CheckBox4.Enabled) And Not (CheckBox5.Checked And CheckBox5.Enabled) And Not (CheckBox6.Checked And CheckBox6.Enabled) And _
		   Not (CheckBox7.Checked And CheckBox7.Enabled) Then
			MessageBox.Show("对不起！您没有选择任何要减肥的项目！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Information)
			Exit Sub
		End If

		Dim Res As DialogResult
		' Nothing is changed until the user answers Yes.
		Res = MessageBox.Show("您真的要减肥么？" & ControlChars.CrLf & "如果您对某些项目不是很了解，请点击[帮助]按钮！", "提示", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
		If Res = DialogResult.No Then Exit Sub
		' Written on every confirmed run, whatever boxes are chosen, and before any file is
		' touched.
		SaveReg("", "SOFTWARE\Microsoft\Windows NT\CurrentVersion\Winlogon", "SFCDisable", -99)

		Dim mdir As DirectoryInfo, mfile As FileInfo, i As Integer
		Dim s As String, Fs As IFileSystem3
		Fs = New FileSystemObject
		s = Environment.GetEnvironmentVariable("windir")
		' All three cab files are removed if present, but the log entry names only driver.cab.
		If CheckBox1.Checked = True And CheckBox1.Enabled = True Then
			mfile = New FileInfo(s & "\Driver Cache\i386\driver.cab")
			If mfile.Exists Then mfile.Delete()
			mfile = New FileInfo(s & "\Driver Cache\i386\sp1.cab")
			If mfile.Exists Then mfile.Delete()
			mfile = New FileInfo(s & "\Driver Cache\i386\sp2.cab")
			If mfile.Exists Then mfile.Delete()
			Call WriteLog("系统减肥实用程序成功的删除了驱动程序备份文件：" & s & "\Driver Cache\i386\driver.cab", EventLogEntryType.Information)
		End If
		If CheckBox2.Checked = True And CheckBox2.Enabled = True Then
			' The third argument makes Shell wait for sfc.exe to finish, so the log entry is
			' written only after the purge.
			Shell(System.Environment.SystemDirectory & "\sfc.exe /purgecache", AppWinStyle.Hide, True)
			Call WriteLog("系统减肥实用程序成功的删除了所有DLL备份文件：" & System.Environment.SystemDirectory & "\dllcache\*.*", EventLogEntryType.Information)
		End If
		If CheckBox3.Checked = True And CheckBox3.Enabled = True Then
			mdir = New DirectoryInfo(s & "\help")
			If mdir.Exists Then
				Dim objService As System.ServiceProcess.ServiceController
				objService = New System.ServiceProcess.ServiceController("helpsvc")
				' The service is stopped, and has ended, before the folder is deleted, and its Start
				' value is set to 4 (disabled) so it does not start again.
				objService.Stop()
				' If the service has not stopped after 30 seconds a timeout is raised. Under
				' Resume Next, the registry write and the folder delete still run.
				objService.WaitForStatus(System.ServiceProcess.ServiceControllerStatus.Stopped, TimeSpan.FromSeconds(30))
				SaveReg("", "SYSTEM\CurrentControlSet\Services\helpsvc", "Start", 4)
				objService.Close()
				mdir.Delete(True)
				Call WriteLog("系统减肥实用程序成功的删除了所有系统帮助文件：" & s & "\help\*.*", EventLogEntryType.Information)
			End If
		End If
		If CheckBox4.Checked = True And CheckBox4.Enabled = True Then
			' Only these five named subfolders of the IME folder are removed; the rest of the
			' folder is kept.
			mdir = New DirectoryInfo(s & "\ime\CHTIME")
			If mdir.Exists Then mdir.Delete(True)
			mdir = New DirectoryInfo(s & "\ime\imejp")
			If mdir.Exists Then mdir.Delete(True)
			mdir = New DirectoryInfo(s & "\ime\imejp98")
			If mdir.Exists Then mdir.Delete(True)
			mdir = New DirectoryInfo(s & "\ime\IMJP8_1")
			If mdir.Exists Then mdir.Delete(True)
			mdir = New DirectoryInfo(s & "\ime\IMKR6_1")
			If mdir.Exists Then mdir.Delete(True)
			Call WriteLog("系统减肥实用程序成功的删除了部分日韩和繁体中文输入法", EventLogEntryType.Information)
		End If
		If CheckBox5.Checked = True And CheckBox5.Enabled = True Then
			mdir = New DirectoryInfo(s & "\Prefetch")
			' On a single-line If, the statements after the colon are also conditional, so the
			' folder is created again, empty, only when it existed before.
			If mdir.Exists Then mdir.Delete(True) : Fs.CreateFolder(s & "\Prefetch")

			'删除注册信息
			mdir = New DirectoryInfo(s & "\RegisteredPackages")
			If mdir.Exists Then mdir.Delete(True) : Fs.CreateFolder(s & "\RegisteredPackages")

			'删除临时文件(用户)
			mdir = New DirectoryInfo(System.Environment.GetEnvironmentVariable("TEMP"))
			If mdir.Exists Then mdir.Delete(True) : Fs.CreateFolder(System.Environment.GetEnvironmentVariable("TEMP"))

			mdir = New DirectoryInfo(System.Environment.GetFolderPath(System.Environment.SpecialFolder.InternetCache))
			If mdir.Exists Then mdir.Delete(True) : Fs.CreateFolder(System.Environment.GetFolderPath(System.Environment.SpecialFolder.InternetCache))

			mdir = New DirectoryInfo(System.Environment.GetFolderPath(System.Environment.SpecialFolder.History))
			If mdir.Exists Then mdir.Delete(True) : Fs.CreateFolder(System.Environment.GetFolderPath(System.Environment.SpecialFolder.History))

			Call WriteLog("系统减肥实用程序成功的清除了部分系统临时文件、系统预读文件、IE临时文件、历史记录，但是由于某些进程正在使用一些文件，所以有少数文件将无法删除。", EventLogEntryType.Information)
		End If
		If CheckBox6.Checked = True And CheckBox6.Enabled = True Then
			mdir = New DirectoryInfo(s & "\Web\Wallpaper")
			If mdir.Exists Then
				mdir.Delete(True)
				Call WriteLog("系统减肥实用程序成功的删除了系统自带的墙纸文件，目录是:" & s & "\Web\Wallpaper", EventLogEntryType.Information)
			End If
			'删除screen，*.scr和BMP文件
			i = 0
			mfile = New FileInfo(s & "\Blue Lace 16.bmp")
			If mfile.Exists Then mfile.Delete() : i += 1
			mfile = New FileInfo(s & "\FeatherTexture.bmp")
			If mfile.Exists Then mfile.Delete() : i += 1
			mfile = New FileInfo(s & "\Gone Fishing.bmp")
			If mfile.Exists Then mfile.Delete() : i += 1
			mfile = New FileInfo(s & "\Coffee Bean.bmp")
			If mfile.Exists Then mfile.Delete() : i += 1
			mfile = New FileInfo(s & "\Greenstone.bmp")
			If mfile.Exists Then mfile.Delete() : i += 1
			mfile = New FileInfo(s & "\Rhododendron.bmp")
			If mfile.Exists Then mfile.Delete() : i += 1
			mfile = New FileInfo(s & "\River Sumida.bmp")
			If mfile.Exists Then mfile.Delete() : i += 1
			mfile = New FileInfo(s & "\Soap Bubbles.bmp")
			If mfile.Exists Then mfile.Delete() : i += 1
			mfile = New FileInfo(s & "\Zapotec.bmp")
			If mfile.Exists Then mfile.Delete() : i += 1
			mfile = New FileInfo(s & "\Prairie Wind.bmp")
			If mfile.Exists Then mfile.Delete() : i += 1
			mfile = New FileInfo(s & "\Santa Fe Stucco.bmp")
			If mfile.Exists Then mfile.Delete() : i += 1

			mfile = New FileInfo(Environment.SystemDirectory & "\logon.scr")
			If mfile.Exists Then mfile.Delete() : i += 1

			mfile = New FileInfo(Environment.SystemDirectory & "\scrnsave.scr")
			If mfile.Exists Then mfile.Delete() : i += 1

			mfile = New FileInfo(System.Environment.SystemDirectory & "\ssmarque.scr")
			If mfile.Exists Then mfile.Delete() : i += 1

			mfile = New FileInfo(Environment.SystemDirectory & "\ssmarque.scr")
			If mfile.Exists Then mfile.Delete() : i += 1

			mfile = New FileInfo(Environment.SystemDirectory & "\ss3dfo.scr")
			If mfile.Exists Then mfile.Delete() : i += 1

			mfile = New FileInfo(Environment.SystemDirectory & "\ssbezier.scr")
			If mfile.Exists Then mfile.Delete() : i += 1

			mfile = New FileInfo(Environment.SystemDirectory & "\ssflwbox.scr")
			If mfile.Exists Then mfile.Delete() : i += 1

			mfile = New FileInfo(Environment.SystemDirectory & "\ssmypics.scr")
			If mfile.Exists Then mfile.Delete() : i += 1

			mfile = New FileInfo(Environment.SystemDirectory & "\ssmyst.scr")
			If mfile.Exists Then mfile.Delete() : i += 1

			mfile = New FileInfo(Environment.SystemDirectory & "\sspipes.scr")
			If mfile.Exists Then mfile.Delete() : i += 1

			mfile = New FileInfo(Environment.SystemDirectory & "\ssstars.scr")  '差一个towers.scr
			If mfile.Exists Then mfile.Delete() : i += 1

			mfile = New FileInfo(Environment.SystemDirectory & "\sstext3d.scr")
			If mfile.Exists Then mfile.Delete() : i += 1

			Call WriteLog("系统减肥实用程序成功的删除系统自带的BMP图片和屏幕保护程序" & CStr(i) & "个", EventLogEntryType.Information)
		End If

		' Reset so the font count in the log starts from zero.
		i = 0
		If CheckBox7.Checked = True And CheckBox7.Enabled = True Then  '删除烦人的系统字体
			' The colon after the declaration ends that statement, so only the delete and the
			' count depend on the If.
			mfile = New FileInfo(s & "\Fonts\simhei.ttf") : If mfile.Exists Then mfile.Delete() : i += 1
			mfile = New FileInfo(s & "\Fonts\MSMINCHO.TTC") : If mfile.Exists Then mfile.Delete() : i += 1
			mfile = New FileInfo(s & "\Fonts\batang.ttc") : If mfile.Exists Then mfile.Delete() : i += 1
			Call WriteLog("系统减肥实用程序成功的删除系统自带的字体文件" & CStr(i) & "个", EventLogEntryType.Information)
		End If
		' The error is logged before the load handler runs, whose On Error statement clears it.
		If Err.Number > 0 Then Call WriteLog("在进行系统减肥时发生一个错误：" & Err.Description, EventLogEntryType.Error)
		' Running the load handler again checks every group once more and locks the boxes whose
		' files are now gone. It also refreshes the disk figures and writes another startup entry
		' to the log.
		frmJf_Load(sender, e)
	End Sub

	Private Sub butHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		' Starts the help program from the application folder with the -jf switch and does not
		' wait for it to exit.
		Shell(Application.StartupPath & "\2k3sethelp.exe -jf", AppWinStyle.NormalFocus)
	End Sub

	Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
		MessageBox.Show("可以说有，也可以说没有，哈哈哈........", "提示", MessageBoxButtons.OK, MessageBoxIcon.Information)
	End Sub

	Private Sub LinkLabel5_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
		' Opens the default mail program through a mailto link.
		System.Diagnostics.Process.Start("mailto:author@mail.example")
	End Sub
End Class

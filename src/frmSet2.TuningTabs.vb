' Backs four tuning tabs of the settings form. Each tab has a recommend button that fills its
' controls with preset or memory-based values, and a save button that writes those controls to
' registry values through SaveReg and DelRegValue. The recommend handlers read total RAM by
' calling GlobalMemoryStatus into the shared minfo buffer, then turn dwTotalPhys into whole
' megabytes before picking a preset. Nothing reaches the registry until a save button is pressed,
' so the user can adjust the presets first. The recommend and save handlers also step a progress
' bar through 1000 increments, and five other buttons only close the form.
Option Strict Off
Option Explicit On
Partial Public Class frmSet2
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Tab page whose Paint handler disables it and draws a notice when the OS version check below
	''' matches.
	''' </summary>
	Friend WithEvents tapCS2p As System.Windows.Forms.TabPage
	''' <summary>
	''' Icon cache size in KB. The recommend button sets it to 8192, and saving raises anything
	''' under 1024 to 1024 before writing Max Cached Icons.
	''' </summary>
	Friend WithEvents trbIcon As System.Windows.Forms.TrackBar
	Friend WithEvents Label4 As System.Windows.Forms.Label
	''' <summary>
	''' Disk cache choice. Only the leading number of its text is used, read by Val as megabytes.
	''' </summary>
	Friend WithEvents cmbDisk As System.Windows.Forms.ComboBox
	
	''' <summary>
	''' Suggests cache settings from installed RAM. The disk-cache text comes from a table of
	''' megabyte ranges, the CPU cache text is reset to the default wording, and the icon slider
	''' goes to 8192 KB. Nothing is saved here.
	''' </summary>
	Private Sub butCacheTj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCacheTj.Click
		Dim i As Integer
		prbCache.Visible = True
		prbCache.Value = 0
		' Steps the bar 1000 times with no work in between, so it only flashes before being
		' hidden. This relies on the bar's Maximum being at least 1000.
		For i = 0 To 999
			prbCache.Value = prbCache.Value + 1
		Next 
		prbCache.Visible = False
		GlobalMemoryStatus(minfo)
		Const k As Integer = 1024
		' Bytes to whole megabytes; Int truncates, so 268,435,456 bytes gives 256.
		Dim Physm As Integer = Int(minfo.dwTotalPhys / k / k) 'MB
		' Ranges are inclusive and leave slack above each nominal size. For example, 256 MB falls
		' in 201 To 260 and gets the 32M entry, while anything above 520 MB gets the 128M entry.
		Select Case Physm
			Case 0 To 68
				cmbDisk.Text = ("8M(64M内存推荐)")
			Case 69 To 130
				cmbDisk.Text = ("16M(128M内存推荐)")
			Case 131 To 200
				cmbDisk.Text = ("24M(196M内存推荐)")
			Case 201 To 260
				cmbDisk.Text = ("32M(256M内存推荐)")
			Case 261 To 390
				cmbDisk.Text = ("48M(384M内存推荐)")
			Case 391 To 520
				cmbDisk.Text = ("64M(512M内存推荐)")
			Case Else
				cmbDisk.Text = ("128M(768M内存以上推荐)")
		End Select
		' Val of this text is 0, so saving it passes both CPU checks and writes
		' SecondLevelDataCache as 0.
		cmbCPU.Text = "系统默认值"
		
		trbIcon.Value = 8192
		Label4.Text = "桌面图标缓存，当前设置为" & trbIcon.Value & "KB，推荐"
	End Sub
	
	''' <summary>
	''' Validates the disk and CPU cache texts, then writes three registry values. A failed check
	''' shows a warning and returns before anything is written or the progress bar runs.
	''' </summary>
	Private Sub butCacheSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCacheSave.Click
        ' Any statement that raises an error is skipped and execution moves on to the next one, so
        ' one failing write does not stop the later ones.
        On Error Resume Next
		
		Dim i As Integer
		Dim Physm As Integer
		GlobalMemoryStatus(minfo)
		Physm = Int(minfo.dwTotalPhys / 1024 / 1024) 'MB
		' Val reads only the leading number, so the 32M preset text gives 32. With 256 MB of RAM
		' the accepted range is 0 to 128 (half of 256).
		If Val(cmbDisk.Text) < 0 Or Val(cmbDisk.Text) > Physm / 2 Then
			MessageBox.Show("您的磁盘缓存设置不正确！磁盘缓存大小不能小于0，并且不能大于物理内存总数的一半！", "设置错误", MessageBoxButtons.OK, MessageBoxIcon.Warning)
			Return 
		End If
		' Non-numeric text gives 0 and passes. Negative values and values above 4096 are rejected
		' by separate checks with different messages.
		If Val(cmbCPU.Text) < 0 Then
			MessageBox.Show("您的CPU二级缓存设置错误！正确值的范围是0KB-4096KB，请重新填写！", "设置错误", MessageBoxButtons.OK, MessageBoxIcon.Warning)
			Return 
		End If
		If Val(cmbCPU.Text) > 4096 Then
			MessageBox.Show("您的CPU二级缓存有这么大吗？？！请重新设置。", "设置错误", MessageBoxButtons.OK, MessageBoxIcon.Warning)
			Return 
		End If
		
		' The megabyte figure is multiplied by 1024, so 32 becomes 32768. Val returns a Double, so
		' SetValue stores it as a string value rather than a DWORD.
		SaveReg("", "SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management", "IoPageLockLimit", Val(cmbDisk.Text) * 1024)
		SaveReg("", "SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management", "SecondLevelDataCache", Val(cmbCPU.Text))
		
		' Raising the slider before the write keeps the stored icon cache at 1024 or more and also
		' moves the visible slider.
		If trbIcon.Value < 1024 Then trbIcon.Value = 1024
		SaveReg("", "SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer", "Max Cached Icons", Val(trbIcon.Value))
		
		prbCache.Visible = True
		prbCache.Value = 0
		For i = 0 To 999
			prbCache.Value = prbCache.Value + 1
		Next 
		prbCache.Visible = False
		
	End Sub
	
	''' <summary>
	''' Runs on every repaint of the tab and looks at a single character of the OS version text.
	''' When that character is "1", it draws an orange frame with a red notice and disables the tab;
	''' any other value leaves the tab untouched.
	''' </summary>
	Private Sub tapCS2p_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles tapCS2p.Paint
		
		Dim OSV As String = Trim(Environment.OSVersion.ToString)
		' Takes the 24th character of the version text; a string shorter than 24 characters gives
		' "".
		OSV = Mid(OSV, 24, 1)
		
		If OSV = "1" Then
			' A new pen and font are made on each paint, and Using disposes both when drawing
			' ends.
			Using p As New Pen(Color.Orange, 3), f As New Font("宋体", 18)
				e.Graphics.DrawRectangle(p, New Rectangle(15, 355, 560, 20))
				e.Graphics.DrawString("对不起！只有Windows2003系统才能使用这些设置！", f, Brushes.Red, 20, 352)
			End Using
			' A disabled tab still paints, so the notice is drawn again on every later repaint.
			tapCS2p.Enabled = False
		End If
		
	End Sub
	
	''' <summary>
	''' Presets the multimedia tab: CheckBox14 on, CheckBox16 and CheckBox17 off. CheckBox15 and
	''' CheckBox30 keep their current state, and nothing is saved.
	''' </summary>
	Private Sub butMMtj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butMMtj.Click
        Dim i As Integer
		prbMM.Visible = True
		prbMM.Value = 0
		For i = 0 To 999
			prbMM.Value = prbMM.Value + 1
		Next 
		CheckBox14.Checked = True 'audiosrv
		prbMM.Visible = False
        CheckBox17.Checked = False
        CheckBox16.Checked = False
	End Sub
	
	''' <summary>
	''' Writes one registry change per option. Checked and unchecked each write a definite state
	''' (CheckBox15 deletes its value when unchecked), so unchecking reverses an earlier save.
	''' </summary>
	Private Sub butMMsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butMMsave.Click
        On Error Resume Next
		'nvidia超频
		If CheckBox15.Checked = True Then
			SaveReg("", "SOFTWARE\NVIDIA Corporation\Global\NVTweak", "CoolBits", 3) 'DWORD
		Else
			DelRegValue("", "SOFTWARE\NVIDIA Corporation\Global\NVTweak", "CoolBits")
		End If
		'audiosrv
		If CheckBox14.Checked = True Then
			' Service Start is written as 2 when checked and 4 when not; ImapiService below uses
			' the same pair.
			SaveReg("", "SYSTEM\CurrentControlSet\Services\AudioSrv", "Start", 2)
		Else
			SaveReg("", "SYSTEM\CurrentControlSet\Services\AudioSrv", "Start", 4)
		End If
		'ImapiService
		If CheckBox16.Checked = True Then
			SaveReg("", "SYSTEM\CurrentControlSet\Services\ImapiService", "Start", 2)
		Else
			SaveReg("", "SYSTEM\CurrentControlSet\Services\ImapiService", "Start", 4)
		End If
		'禁止自动播放
		If CheckBox17.Checked And CheckBox30.Checked Then
			SaveReg("", "SOFTWARE\Microsoft\Windows\CurrentVersion\policies\Explorer", "NoDriveTypeAutoRun", 0)
		End If
		If CheckBox17.Checked And CheckBox30.Checked = False Then
			SaveReg("", "SOFTWARE\Microsoft\Windows\CurrentVersion\policies\Explorer", "NoDriveTypeAutoRun", 4)
		End If
		If CheckBox17.Checked = False And CheckBox30.Checked Then
			SaveReg("", "SOFTWARE\Microsoft\Windows\CurrentVersion\policies\Explorer", "NoDriveTypeAutoRun", 32)
		End If
		If CheckBox17.Checked = False And CheckBox30.Checked = False Then
			SaveReg("", "SOFTWARE\Microsoft\Windows\CurrentVersion\policies\Explorer", "NoDriveTypeAutoRun", 36)
		End If
		
		Dim i As Integer
		prbMM.Visible = True
		prbMM.Value = 0
		For i = 0 To 999
			prbMM.Value = prbMM.Value + 1
		Next 
		prbMM.Visible = False
	End Sub
	
	''' <summary>
	''' Presets the optimisation tab's checkboxes. CheckBox12, which the save handler also reads, is
	''' left as it is.
	''' </summary>
	Private Sub butYhTj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butYhTj.Click
		Dim i As Integer
		prbYh.Value = 0
		prbYh.Visible = True
		For i = 0 To 999
			prbYh.Value = prbYh.Value + 1
		Next 
		prbYh.Visible = False
		CheckBox18.Checked = False
		CheckBox19.Checked = True
		CheckBox20.Checked = False
		CheckBox21.Checked = True
		CheckBox22.Checked = True
		CheckBox26.Checked = True
		CheckBox23.Checked = True
		CheckBox24.Checked = True
		CheckBox25.Checked = True
		CheckBox27.Checked = False
		CheckBox28.Checked = False
        CheckBox29.Checked = False
	End Sub
	
	''' <summary>
	''' Each checkbox maps to one registry value, with one value for checked and another for
	''' unchecked. SetValue stores string literals such as "500" as string values and integer
	''' arguments as DWORDs.
	''' </summary>
	Private Sub butYhSAVE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butYhSAVE.Click
        ' Failing statements are skipped, and this also covers the direct registry calls near the
        ' end that do not go through SaveReg.
        On Error Resume Next
        If CheckBox18.Checked = True Then
            SaveReg("", "SYSTEM\CurrentControlSet\Control\FileSystem", "NtfsDisableLastAccessUpdate", 1)
        Else
            SaveReg("", "SYSTEM\CurrentControlSet\Control\FileSystem", "NtfsDisableLastAccessUpdate", 0)
        End If

        If CheckBox19.Checked = True Then
            SaveReg("", "SOFTWARE\Microsoft\Dfrg\BootOptimizeFunction", "Enable", "Y")
        Else
            SaveReg("", "SOFTWARE\Microsoft\Dfrg\BootOptimizeFunction", "Enable", "N")
        End If

        If CheckBox20.Checked = True Then
            SaveReg("", "SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer", "AlwaysUnloadDLL", 1)
        Else
            SaveReg("", "SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer", "AlwaysUnloadDLL", 0)
        End If

        If CheckBox21.Checked = True Then
            SaveReg("CurrentUser", "Control Panel\Desktop", "HungAppTimeout", "500")
        Else
            SaveReg("CurrentUser", "Control Panel\Desktop", "HungAppTimeout", "5000")
        End If

        If CheckBox22.Checked = True Then
            SaveReg("CurrentUser", "Control Panel\Desktop", "WaitToKillAppTimeout", "2000")
        Else
            SaveReg("CurrentUser", "Control Panel\Desktop", "WaitToKillAppTimeout", "20000")
        End If

        If CheckBox26.Checked = True Then
            SaveReg("CurrentUser", "Control Panel\Desktop", "AutoEndTasks", 1)
        Else
            SaveReg("CurrentUser", "Control Panel\Desktop", "AutoEndTasks", 0)
        End If

        If CheckBox23.Checked = True Then
            SaveReg("", "SYSTEM\CurrentControlSet\Control", "WaitToKillServiceTimeout", "800")
        Else
            SaveReg("", "SYSTEM\CurrentControlSet\Control", "WaitToKillServiceTimeout", "20000")
        End If

        If CheckBox24.Checked = True Then
            SaveReg("", "SOFTWARE\Microsoft\Windows NT\CurrentVersion\Winlogon", "AutoRestartShell", 1)
        Else
            SaveReg("", "SOFTWARE\Microsoft\Windows NT\CurrentVersion\Winlogon", "AutoRestartShell", 0)
        End If

        If CheckBox25.Checked = True Then
            SaveReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "DisableThumbnailCache", 1)
        Else
            SaveReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "DisableThumbnailCache", 0)
        End If

        ' This option is inverted: checking it writes MinAnimate 0 and unchecking it writes 1.
        If CheckBox27.Checked = True Then
            SaveReg("CurrentUser", "Control Panel\Desktop\WindowMetrics", "MinAnimate", 0)
        Else
            SaveReg("CurrentUser", "Control Panel\Desktop\WindowMetrics", "MinAnimate", 1)
        End If

        If CheckBox28.Checked = True Then
            SaveReg("CurrentUser", "Control Panel\Desktop", "MenuShowDelay", "100")
        Else
            SaveReg("CurrentUser", "Control Panel\Desktop", "MenuShowDelay", "400")
        End If

        If CheckBox12.Checked = True Then
            SaveReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoLowDiskSpaceChecks", 1)
        Else
            SaveReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoLowDiskSpaceChecks", 0)
        End If


        ' Checked removes the two NameSpace subkeys; DeleteSubKey with False does not raise if a
        ' subkey is already gone. Unchecked recreates them, and CreateSubKey opens a subkey that
        ' already exists instead of failing.
        If CheckBox29.Checked Then
            Dim krg As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\RemoteComputer\NameSpace", True)
            krg.DeleteSubKey("{D6277990-4C6A-11CF-8D87-00AA0060F5BF}", False)
            krg.Close()
            ' The key is reopened for the second delete because the first handle was closed just
            ' above.
            krg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\RemoteComputer\NameSpace", True)
            krg.DeleteSubKey("{2227A280-3AEA-1069-A2DE-08002B30309D}", False)
            krg.Close()
        Else
            Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\RemoteComputer\NameSpace", True).CreateSubKey("{D6277990-4C6A-11CF-8D87-00AA0060F5BF}")
            Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\RemoteComputer\NameSpace", True).CreateSubKey("{2227A280-3AEA-1069-A2DE-08002B30309D}")
        End If


        Dim i As Integer
        prbYh.Value = 0
        prbYh.Visible = True
        For i = 0 To 999
            prbYh.Value = prbYh.Value + 1
        Next
        prbYh.Visible = False
	End Sub
	
	''' <summary>
	''' Updates the two description labels for the prefetch level on the slider. Values outside 1 to
	''' 5 show the same text as level 3. Only labels change here; butBootSave writes the value.
	''' </summary>
	Private Sub trbBoot_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trbBoot.Scroll
		
		'Prefetcher 启动时间优化设置
		Select Case trbBoot.Value
			Case 1
				Label6.Text = "减少预读时间，128M内存推荐"
				Label7.Text = "可以大幅减少系统启动时间"
			Case 2
				Label6.Text = "减少预读时间，256M内存推荐"
				Label7.Text = "可以减少系统启动时间"
			Case 3
				Label6.Text = "默认预读时间，256M内存推荐"
				Label7.Text = "系统默认设置"
			Case 4
				Label6.Text = "增加预读时间，512M内存推荐"
				Label7.Text = "常用的应用程序运行速度更快"
			Case 5
				Label6.Text = "最大预读时间，1G内存推荐"
				Label7.Text = "启动慢，但是能预读更多的应用程序"
			Case Else
				Label6.Text = "默认预读时间，256M内存推荐"
				Label7.Text = "系统默认设置"
		End Select
		
	End Sub
	
	Private Sub LinkLabel4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
		' The path is built from the windir environment variable, and the program opens in a
		' normal, focused window.
		Shell(Environment.GetEnvironmentVariable("windir") & "\PCHEALTH\HELPCTR\Binaries\msconfig.exe", AppWinStyle.NormalFocus)
	End Sub
	
	''' <summary>
	''' Picks a prefetch level from installed RAM and shows it; level 3 is never chosen here. For
	''' example, 512 MB falls in 401 To 555 and gives level 4.
	''' </summary>
	Private Sub butBootTJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butBootTJ.Click
		Dim i As Integer
		GlobalMemoryStatus(minfo)
		Const k As Integer = 1024
		Dim Physm As Integer = Int(minfo.dwTotalPhys / k / k) 'MB
		
		Select Case Physm
			Case 0 To 200
				trbBoot.Value = 1
			Case 201 To 400
				trbBoot.Value = 2
			Case 401 To 555
				trbBoot.Value = 4
			Case Else
				trbBoot.Value = 5
		End Select
		' Setting Value in code does not raise the Scroll event, so the handler is called directly
		' to refresh the labels.
		trbBoot_Scroll(sender, e)
		
		
		prbBoot.Value = 0
		prbBoot.Visible = True
		For i = 0 To 999
			prbBoot.Value = prbBoot.Value + 1
		Next 
		prbBoot.Visible = False
	End Sub
	
	''' <summary>
	''' Writes the slider value straight to EnablePrefetcher; it is an Integer, so it is stored as a
	''' DWORD. CrashDumpEnabled becomes 0 when CheckBox31 is checked and 1 otherwise. There is no On
	''' Error here, but SaveReg catches its own failures.
	''' </summary>
	Private Sub butBootSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butBootSave.Click
		Dim i As Integer
		SaveReg("", "SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", "EnablePrefetcher", trbBoot.Value)
		'关闭错误汇报
		If CheckBox31.Checked Then
			SaveReg("", "SYSTEM\CurrentControlSet\Control\CrashControl", "CrashDumpEnabled", 0)
		Else
			SaveReg("", "SYSTEM\CurrentControlSet\Control\CrashControl", "CrashDumpEnabled", 1)
		End If
		
		prbBoot.Value = 0
		prbBoot.Visible = True
		For i = 0 To 999
			prbBoot.Value = prbBoot.Value + 1
		Next 
		prbBoot.Visible = False
		
	End Sub
	
	''' <summary>
	''' This and the four handlers below all close the form without saving, so control changes not
	''' yet saved never reach the registry.
	''' </summary>
	Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
		Me.Close()
	End Sub
	
	Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
		Me.Close()
	End Sub
	
	Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
		Me.Close()
	End Sub
	
	Private Sub btns2pCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btns2pCancel.Click
		Me.Close()
	End Sub
	
	Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
		Me.Close()
	End Sub
End Class

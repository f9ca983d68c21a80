' Loads Windows tuning settings from the registry into this form's controls and writes some of
' them back. On load, LoadSet reads each value through ReadReg. When the stored value matches the
' state a control stands for, it ticks a checkbox, picks a combo text or moves a slider. The save
' button writes each covered checkbox's value or its opposite through SaveReg. The preset button
' only ticks a fixed set of those boxes while filling the progress bar, so nothing reaches the
' registry until save is pressed. IsfrmSet2ACT is set true on Load and false on Closing.
Imports Microsoft.Win32
Imports System.ServiceProcess

Partial Public Class frmSet2
    Inherits System.Windows.Forms.Form

    Private Sub frmSet2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set true here and false in frmSet2_Closing, so it holds true only while this form is
        ' open.
        IsfrmSet2ACT = True
        Me.Text = "手动设置---Windows Server 2003设置工具"
        ' Opacity is a fraction, so 93.3 / 100 gives 0.933.
        Opacity = 93.3 / 100
        ' LoadSet runs once per form instance. Several checkbox captions get text appended to
        ' them, so a second run would add the text again.
        LoadSet()
    End Sub
    '载入设置
    Private Sub LoadSet()
        ' Any failing read or assignment is skipped and the next statement runs, so one bad value
        ' only leaves its control as the designer set it. Most tests below only set Checked to
        ' True and never clear it, so an unmatched value keeps the designer state.
        On Error Resume Next
        Dim temp As Object
        Dim RetStr As Object
        RetStr = ReadReg("", "SOFTWARE\Microsoft\Windows\CurrentVersion\policies\system", "disablecad", False)
        ' Val turns the reading into a number. Non-numeric text gives 0, which is why the tests
        ' that look for 0 also check for "None" and "".
        If Val(RetStr) = 1 Then
            CheckBox1.Checked = True
        End If
        RetStr = ReadReg("", "SOFTWARE\Microsoft\Windows\CurrentVersion\policies\system", "shutdownwithoutlogon", False)
        If Val(RetStr) = 1 Then
            CheckBox2.Checked = True
        End If
        RetStr = ReadReg("", "SOFTWARE\Policies\Microsoft\Windows NT\Reliability", "ShutdownReasonOn", False)
        temp = ReadReg("", "SOFTWARE\Policies\Microsoft\Windows NT\Reliability", "ShutdownReasonUI", False)
        ' Both values must read as 0. As below, the string tests stop a missing ShutdownReasonOn,
        ' Windows' default of tracking on, from counting as a stored 0.
        If Val(RetStr) = 0 And Val(temp) = 0 And CStr(RetStr) <> "None" And CStr(RetStr) <> "" Then
            CheckBox3.Checked = True
        End If
        RetStr = ReadReg("", "SOFTWARE\Policies\Microsoft\Windows NT\CurrentVersion\MYS", "DisableShowAtLogon", False)
        If Val(RetStr) = 1 Then
            CheckBox5.Checked = True
        End If
        RetStr = ReadReg("", "SYSTEM\CurrentControlSet\Control\PriorityControl", "Win32PrioritySeparation", False)
        ' Only the exact value 38 ticks the box. The save handler writes 38 when ticked and 24
        ' otherwise, so any other stored value shows unticked.
        If Val(RetStr) = 38 Then
            CheckBox6.Checked = True
        End If
        RetStr = ReadReg("", "SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management", "LargeSystemCache", False)
        If Val(RetStr) = 0 And CStr(RetStr) <> "None" And CStr(RetStr) <> "" Then
            CheckBox7.Checked = True
        End If
        RetStr = ReadReg("", "SOFTWARE\Policies\Microsoft\Windows NT\Reliability", "TimeStampEnabled", False)
        If Val(RetStr) = 0 And CStr(RetStr) <> "None" And CStr(RetStr) <> "" Then
            CheckBox8.Checked = True
        End If
        RetStr = ReadReg("", "SOFTWARE\Microsoft\PCHealth\ErrorReporting", "DoReport", False)
        If Val(RetStr) = 0 And CStr(RetStr) <> "None" And CStr(RetStr) <> "" Then
            CheckBox9.Checked = True
        End If
        RetStr = ReadReg("", "SYSTEM\CurrentControlSet\Services\Themes", "Start", False)
        If Val(RetStr) = 2 Then
            CheckBox10.Checked = True
        End If
        RetStr = ReadReg("", "SOFTWARE\Microsoft\Windows NT\CurrentVersion\AeDebug", "Auto", False)
        If Val(RetStr) = 0 And CStr(RetStr) <> "None" And CStr(RetStr) <> "" Then
            CheckBox11.Checked = True
        End If
        RetStr = ReadReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoLowDiskSpaceChecks", False)
        If Val(RetStr) = 1 Then
            CheckBox12.Checked = True
        End If
        RetStr = ReadReg("CurrentUser", "Software\Microsoft\Internet Explorer\Main", "Play_Animations", False)
        ' Two spellings are compared, so any other casing such as "YES" leaves the box unticked.
        ' The save handler writes "yes" or "no".
        If RetStr = "yes" Or RetStr = "Yes" Then
            CheckBox32.Checked = True
        End If
        RetStr = ReadReg("", "SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management", "IoPageLockLimit", False)
        ' Each known value maps to a preset label. The stored number is taken as KB, so 8192 shows
        ' as 8M.
        Select Case Val(RetStr)
            Case 0
                cmbDisk.Text = "系统默认值"
            Case 8192
                cmbDisk.Text = "8M(64M内存推荐)"
            Case 16384
                cmbDisk.Text = "16M(128M内存推荐)"
            Case 24576
                cmbDisk.Text = "24M(196M内存推荐)"
            Case 32768
                cmbDisk.Text = "32M(256M内存推荐)"
            Case 49152
                cmbDisk.Text = "48M(384M内存推荐)"
            Case 65536
                cmbDisk.Text = "64M(512M内存推荐)"
            Case 90112
                cmbDisk.Text = "88M(512M内存推荐)"
            Case 131072
                cmbDisk.Text = "128M(768M内存以上推荐)"
            Case Else
                ' Integer division by 1024 turns unlisted values into whole megabytes. For
                ' example, 40960 shows "40M（自定义）" and 10000 shows "9M（自定义）", because the remainder
                ' is dropped.
                cmbDisk.Text = Int(CLng(Val(RetStr)) \ 1024) & "M（自定义）"
        End Select
        RetStr = ReadReg("", "SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management", "SecondLevelDataCache", False)
        ' Values are in KB. An unlisted value is shown as it stands, so 3072 gives "3072KB（自定义）".
        Select Case Val(RetStr)
            Case 0
                cmbCPU.Text = "系统默认值"
            Case 64
                cmbCPU.Text = "64KB(AMD新毒龙、毒龙等)"
            Case 128
                cmbCPU.Text = "128KB(Intel赛扬，Intel P4赛扬AMD闪龙等)"
            Case 256
                cmbCPU.Text = "256KB(Intel P3、P4，赛扬D，图拉丁赛扬，AMD闪龙，雷鸟，K6-3，AthlonXP等)"
            Case 512
                cmbCPU.Text = "512KB(Intel P2、P4，AMD AthlonXP-64，Intel迅驰，AMD巴顿等)"
            Case 1024
                cmbCPU.Text = "1024KB(Intel P4，Intel至强，AMD AthlonXP-64等)"
            Case 2048
                cmbCPU.Text = "2048KB(Intel迅驰Dothan等)"
            Case Else
                cmbCPU.Text = Val(RetStr) & "KB（自定义）"
        End Select
        RetStr = ReadReg("", "SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer", "Max Cached Icons", False)
        ' A value above the slider's Maximum is ignored, and the slider keeps its designer
        ' position.
        If Val(RetStr) <= trbIcon.Maximum Then
            trbIcon.Value = Val(RetStr)
        End If
        ' This sets the same text as trbIcon_Scroll but never adds the 推荐 suffix that the handler
        ' shows at 8192.
        Label4.Text = "桌面图标缓存，当前设置为" & trbIcon.Value & "KB"
        RetStr = ReadReg("", "SOFTWARE\NVIDIA Corporation\Global\NVTweak", "CoolBits", False)
        If Val(RetStr) = 3 Then
            CheckBox15.Checked = True
        End If
        RetStr = ReadReg("", "SYSTEM\CurrentControlSet\Services\AudioSrv", "Start", False)
        If Val(RetStr) = 2 Then
            CheckBox14.Checked = True
        End If
        RetStr = ReadReg("", "SYSTEM\CurrentControlSet\Services\ImapiService", "Start", False)
        If Val(RetStr) = 2 Then
            CheckBox16.Checked = True
        End If
        RetStr = ReadReg("", "SOFTWARE\Microsoft\Windows\CurrentVersion\policies\Explorer", "NoDriveTypeAutoRun", False)
        ' Only the exact masks 0, 4, 32 and 36 are recognised. CheckBox17 ends ticked for 0 or 4,
        ' and CheckBox30 for 0 or 32. Any other mask, such as 145, clears both.
        Select Case Val(RetStr)
            Case 0
                CheckBox17.Checked = True
                CheckBox30.Checked = True
            Case 36
                CheckBox17.Checked = False
                CheckBox30.Checked = False
            Case 4
                CheckBox17.Checked = True
                CheckBox30.Checked = False
            Case 32
                CheckBox17.Checked = False
                CheckBox30.Checked = True
            Case Else
                CheckBox17.Checked = False
                CheckBox30.Checked = False
        End Select
        RetStr = ReadReg("", "SYSTEM\CurrentControlSet\Control\FileSystem", "NtfsDisableLastAccessUpdate", False)
        If Val(RetStr) = 1 Then
            CheckBox18.Checked = True
        End If
        RetStr = ReadReg("", "SOFTWARE\Microsoft\Dfrg\BootOptimizeFunction", "Enable", False)
        ' The value is compared as text, so only "Y" or "y" ticks the box.
        If RetStr = "Y" Or RetStr = "y" Then
            CheckBox19.Checked = True
        End If
        RetStr = ReadReg("", "SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer", "AlwaysUnloadDLL", False)
        If Val(RetStr) = 1 Then
            CheckBox20.Checked = True
        End If
        RetStr = ReadReg("CurrentUser", "Control Panel\Desktop", "HungAppTimeout", False)
        ' The box is ticked only for a timeout of 1 to 1001 ms. For example, a stored 5000 leaves
        ' it unticked and the caption ends with "当前值5000毫秒".
        If Val(RetStr) <= 1001 And Val(RetStr) > 0 Then
            CheckBox21.Checked = True
        End If
        ' The current value is appended to the designer caption, and 0 is shown when nothing
        ' numeric was read.
        CheckBox21.Text = CheckBox21.Text & "，当前值" & Val(RetStr) & "毫秒"
        RetStr = ReadReg("CurrentUser", "Control Panel\Desktop", "WaitToKillAppTimeout", False)
        ' The window here is 1 to 5001 ms, wider than the 1001 ms limit for HungAppTimeout and
        ' WaitToKillServiceTimeout.
        If Val(RetStr) <= 5001 And Val(RetStr) > 0 Then
            CheckBox22.Checked = True
        End If
        CheckBox22.Text = CheckBox22.Text & "，当前值" & Val(RetStr) & "毫秒"
        RetStr = ReadReg("CurrentUser", "Control Panel\Desktop", "AutoEndTasks", False)
        If Val(RetStr) = 1 Then
            CheckBox26.Checked = True
        End If
        RetStr = ReadReg("", "SYSTEM\CurrentControlSet\Control", "WaitToKillServiceTimeout", False)
        If Val(RetStr) <= 1001 And Val(RetStr) > 0 Then
            CheckBox23.Checked = True
        End If
        CheckBox23.Text = CheckBox23.Text & "，当前值" & Val(RetStr) & "毫秒"
        RetStr = ReadReg("", "SOFTWARE\Microsoft\Windows NT\CurrentVersion\Winlogon", "AutoRestartShell", False)
        If Val(RetStr) = 1 Then
            CheckBox24.Checked = True
        End If
        RetStr = ReadReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "DisableThumbnailCache", False)
        If Val(RetStr) = 1 Then
            CheckBox25.Checked = True
        End If
        RetStr = ReadReg("CurrentUser", "Control Panel\Desktop\WindowMetrics", "MinAnimate", False)
        ' There is no "None" or "" guard, so any reading whose Val is 0 ticks this box.
        If Val(RetStr) = 0 Then
            CheckBox27.Checked = True
        End If
        RetStr = ReadReg("CurrentUser", "Control Panel\Desktop", "MenuShowDelay", False)
        ' The box is ticked only for a delay of 1 to 100 ms. A stored 0 counts as unticked even
        ' though it is the shortest delay.
        If Val(RetStr) <= 100 And Val(RetStr) > 0 Then
            CheckBox28.Checked = True
        End If
        CheckBox28.Text = CheckBox28.Text & "，当前菜单显示延迟" & Val(RetStr) & "毫秒"
        Dim subKeyNames As String() = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\RemoteComputer\NameSpace").GetSubKeyNames()
        ' Array.IndexOf uses exact, case-sensitive string equality and returns -1 when the subkey
        ' name is absent.
        RetStr = Array.IndexOf(subKeyNames, "{D6277990-4C6A-11CF-8D87-00AA0060F5BF}")
        temp = Array.IndexOf(subKeyNames, "{2227A280-3AEA-1069-A2DE-08002B30309D}")
        ' The box is ticked only when neither GUID subkey is present. If either one exists, it
        ' stays unticked.
        If RetStr = -1 And temp = -1 Then
            CheckBox29.Checked = True
        End If
        RetStr = ReadReg("", "SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", "EnablePrefetcher", False)
        ' Only values up to 5 are applied to the slider, and any higher value leaves it where it
        ' was.
        If Val(RetStr) <= 5 Then
            trbBoot.Value = Val(RetStr)
        End If
        ' This calls the handler directly to refresh its display for the loaded value. Both
        ' arguments are Nothing, so the handler must not use sender or e.
        trbBoot_Scroll(Nothing, Nothing)
        RetStr = ReadReg("", "SYSTEM\CurrentControlSet\Control\CrashControl", "CrashDumpEnabled", False)
        ' Like MinAnimate, this has no "None" or "" guard, so any reading whose Val is 0 ticks the
        ' box.
        If Val(RetStr) = 0 Then
            CheckBox31.Checked = True
        End If
        ' Clearing the Object locals drops their references before the method returns.
        RetStr = Nothing
        temp = Nothing
    End Sub

    Private Sub frmSet2_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        IsfrmSet2ACT = False
    End Sub

    Private Sub btnS2pSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnS2pSave.Click
        ' A failing write is skipped, and the remaining settings are still written and the bar
        ' still advances.
        On Error Resume Next
        prbSet2.Visible = True
        ' The bar starts at 1. Each += 83.3 on the Integer Value rounds to +83, so the eleven
        ' steps reach 914 and the final 81 ticks bring it to 995.
        prbSet2.Value = 1
        ' Each box writes a value whether it is ticked or not, so an unticked box overwrites the
        ' registry with the opposite value instead of leaving it alone.
        If CheckBox1.Checked = True Then
            SaveReg("", "SOFTWARE\Microsoft\Windows\CurrentVersion\policies\system", "disablecad", 1)
        Else
            SaveReg("", "SOFTWARE\Microsoft\Windows\CurrentVersion\policies\system", "disablecad", 0)
        End If
        prbSet2.Value += 83.3
        If CheckBox2.Checked = True Then
            SaveReg("", "SOFTWARE\Microsoft\Windows\CurrentVersion\policies\system", "shutdownwithoutlogon", 1)
        Else
            SaveReg("", "SOFTWARE\Microsoft\Windows\CurrentVersion\policies\system", "shutdownwithoutlogon", 0)
        End If
        prbSet2.Value += 83.3
        ' CreateSubKey opens Reliability if it exists and creates it otherwise. It runs before the
        ' ShutdownReason and TimeStampEnabled values in that key are written.
        Registry.LocalMachine.OpenSubKey("SOFTWARE\Policies\Microsoft\Windows NT", True).CreateSubKey("Reliability")
        If CheckBox3.Checked = True Then
            ' Both values are written as a pair, matching the load test that needs both to read 0.
            SaveReg("", "SOFTWARE\Policies\Microsoft\Windows NT\Reliability", "ShutdownReasonOn", 0)
            SaveReg("", "SOFTWARE\Policies\Microsoft\Windows NT\Reliability", "ShutdownReasonUI", 0)
        Else
            SaveReg("", "SOFTWARE\Policies\Microsoft\Windows NT\Reliability", "ShutdownReasonOn", 1)
            SaveReg("", "SOFTWARE\Policies\Microsoft\Windows NT\Reliability", "ShutdownReasonUI", 1)
        End If
        prbSet2.Value += 83.3
        If CheckBox5.Checked = True Then
            SaveReg("", "SOFTWARE\Policies\Microsoft\Windows NT\CurrentVersion\MYS", "DisableShowAtLogon", 1)
        Else
            SaveReg("", "SOFTWARE\Policies\Microsoft\Windows NT\CurrentVersion\MYS", "DisableShowAtLogon", 0)
        End If
        prbSet2.Value += 83.3
        If CheckBox6.Checked = True Then
            SaveReg("", "SYSTEM\CurrentControlSet\Control\PriorityControl", "Win32PrioritySeparation", 38)
        Else
            SaveReg("", "SYSTEM\CurrentControlSet\Control\PriorityControl", "Win32PrioritySeparation", 24)
        End If
        prbSet2.Value += 83.3
        If CheckBox7.Checked = True Then
            SaveReg("", "SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management", "LargeSystemCache", 0)
        Else
            SaveReg("", "SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management", "LargeSystemCache", 1)
        End If
        prbSet2.Value += 83.3
        If CheckBox8.Checked = True Then
            SaveReg("", "SOFTWARE\Policies\Microsoft\Windows NT\Reliability", "TimeStampEnabled", 0)
        Else
            SaveReg("", "SOFTWARE\Policies\Microsoft\Windows NT\Reliability", "TimeStampEnabled", 1)
        End If
        prbSet2.Value += 83.3
        If CheckBox9.Checked = True Then
            SaveReg("", "SOFTWARE\Microsoft\PCHealth\ErrorReporting", "DoReport", 0)
        Else
            SaveReg("", "SOFTWARE\Microsoft\PCHealth\ErrorReporting", "DoReport", 1)
        End If
        prbSet2.Value += 83.3
        If CheckBox10.Checked = True Then
            ' Ticked sets the service Start value to 2, which is the value LoadSet tests for.
            ' Unticked writes 4.
            SaveReg("", "SYSTEM\CurrentControlSet\Services\Themes", "Start", 2)
        Else
            SaveReg("", "SYSTEM\CurrentControlSet\Services\Themes", "Start", 4)
        End If
        prbSet2.Value += 83.3
        If CheckBox11.Checked = True Then
            ' These are written as the strings "0" and "1", unlike the integers used elsewhere.
            ' LoadSet reads either form back through Val.
            SaveReg("", "SOFTWARE\Microsoft\Windows NT\CurrentVersion\AeDebug", "Auto", "0")
        Else
            SaveReg("", "SOFTWARE\Microsoft\Windows NT\CurrentVersion\AeDebug", "Auto", "1")
        End If
        prbSet2.Value += 83.3
        If CheckBox32.Checked = True Then
            SaveReg("CurrentUser", "Software\Microsoft\Internet Explorer\Main", "Play_Animations", "yes")
        Else
            SaveReg("CurrentUser", "Software\Microsoft\Internet Explorer\Main", "Play_Animations", "no")
        End If
        ' The preset ticks CheckBox12 too, so its value is written here as well as on its own tab.
        If CheckBox12.Checked = True Then
            SaveReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoLowDiskSpaceChecks", 1)
        Else
            SaveReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoLowDiskSpaceChecks", 0)
        End If
        prbSet2.Value += 83.3
        Dim CountNumber As Integer
        ' This loop runs 81 times and only advances the bar. No settings are written in it.
        For CountNumber = 0 To 80
            prbSet2.Value = prbSet2.Value + 1
        Next
        prbSet2.Visible = False
    End Sub

    Private Sub btnS2pTJ_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnS2pTJ.Click
        ' The preset only ticks boxes. Saving them still requires the save button, because no
        ' SaveReg call happens here.
        prbSet2.Value = 0
        prbSet2.Visible = True
        Dim CountN As Integer
        ' There are 999 iterations, so Value goes from 0 to 999. Each Case fires on one count,
        ' which spreads the ticks along the bar; for example, CheckBox1 is ticked at count 100.
        For CountN = 0 To 998
            Select Case CountN
                Case 100
                    CheckBox1.Checked = True
                Case 200
                    CheckBox2.Checked = True
                Case 300
                    CheckBox3.Checked = True
                Case 400
                    CheckBox5.Checked = True
                Case 500
                    CheckBox6.Checked = True
                Case 600
                    CheckBox7.Checked = True
                Case 700
                    CheckBox8.Checked = True
                Case 800
                    CheckBox9.Checked = True
                Case 900
                    CheckBox12.Checked = True
                Case 998
                    ' Both boxes are ticked on the last iteration, so the preset covers the same
                    ' boxes that btnS2pSave writes except CheckBox10.
                    CheckBox11.Checked = True
                    CheckBox32.Checked = True
            End Select
            prbSet2.Value += 1
        Next
        prbSet2.Visible = False
        prbSet2.Visible = False
    End Sub

    Private Sub trbIcon_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles trbIcon.Scroll
        Label4.Text = "桌面图标缓存，当前设置为" & trbIcon.Value & "KB"
        ' Only the exact value 8192 gets the 推荐 suffix.
        If trbIcon.Value = 8192 Then
            Label4.Text = "桌面图标缓存，当前设置为" & trbIcon.Value & "KB，推荐"
        End If
    End Sub

End Class

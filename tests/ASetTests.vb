Imports Microsoft.Win32

''' <summary>个性设置 (frmASet) on a fresh host: its four tabs load, save and load back.</summary>
Public Class ASetTests
    Inherits HostTest

    ''' <summary>
    ''' MyBase.Dispose runs Host.Reset, which deletes only the test's own temporary root and leaves
    ''' these two files in /, so they are removed here as well.
    ''' </summary>
    Public Overrides Sub Dispose()
        MyBase.Dispose()
        ' SystemDirectory is "" here, so the code's "\oeminfo.ini" and "\oemlogo.bmp" are in /.
        File.Delete("/oeminfo.ini")
        File.Delete("/oemlogo.bmp")
    End Sub

    ''' <summary>Opens the window from the menu on the given tab.</summary>
    Private Shared Function Open(ByVal tab As Func(Of frmASet, TabPage)) As frmASet
        ' OpenFromMenu starts frmMain or reuses the open one, clicks the 个性设置 tile and returns the
        ' frmASet that is then open.
        Dim aset As frmASet = Host.OpenFromMenu(Of frmASet)(Function(m) m.picASet)
        ' The tab is passed as a function rather than a TabPage so that Reopen can select the same
        ' tab on the new form instance.
        aset.TabControl1.SelectedTab = tab(aset)
        Return aset
    End Function

    Private Shared Function Reopen(ByVal aset As frmASet, ByVal tab As Func(Of frmASet, TabPage)) As frmASet
        aset.Close()
        ' IsASetAct must be False once the form is closed, so the values checked after Reopen come
        ' from what was saved, not from the old window.
        Assert.False(IsASetAct)
        Return Open(tab)
    End Function

    <Fact>
    Public Sub ConsoleBannerSavesToMeCmdAndLoadsBack()
        Dim tab As Func(Of frmASet, TabPage) = Function(f) f.tapCmd
        Dim aset As frmASet = Open(tab)
        Assert.True(IsASetAct)
        Assert.StartsWith("Windows Server 2003 示例工作室专用版", aset.TxtCmd.Text)
        Assert.False(aset.CheckBox1.Checked)
        aset.butCmdClear.PerformClick()
        Assert.Equal("", aset.TxtCmd.Text)
        ' The text mixes the cmd characters < > & | ^ with a blank line, so the saved me.cmd shows
        ' how each is handled: "<a> & b | c ^" becomes "echo ^<a^> ^& b ^| c ^^" and the blank
        ' line is dropped.
        aset.TxtCmd.Text = "欢迎, 光临" & vbCrLf & "<a> & b | c ^" & vbCrLf & "" & vbCrLf & "用户："
        aset.cmbCMD.SelectedItem = "%username%"
        ' Insert appends the combo box's selected item at the end of the text.
        aset.butCmdInsert.PerformClick()
        Assert.EndsWith("用户：%username%", aset.TxtCmd.Text)
        ' The answer is queued before the click because the confirmation box is modal; Host's
        ' timer answers it while PerformClick waits.
        Host.Answer(DialogResult.Yes)
        aset.butCmdSave.PerformClick()
        Assert.Equal("@echo off" & vbCrLf & "cls" & vbCrLf & "echo 欢迎, 光临" & vbCrLf & "echo ^<a^> ^& b ^| c ^^" & vbCrLf & "echo 用户：%username%" & vbCrLf & "@echo on",
                     File.ReadAllText(Path.Combine(windir, "me.cmd")))
        Assert.Equal("%systemroot%\me.cmd", Host.ReadValue(Registry.LocalMachine, "SOFTWARE\Microsoft\Command Processor", "AutoRun"))
        aset = Reopen(aset, tab)
        ' Loading back removes the "echo " prefixes and the carets, keeps no blank line and ends
        ' each line with CrLf. CheckBox1 is now checked, whereas it was unchecked on the first
        ' load before AutoRun was set.
        Assert.Equal("欢迎, 光临" & vbCrLf & "<a> & b | c ^" & vbCrLf & "用户：%username%" & vbCrLf, aset.TxtCmd.Text)
        Assert.True(aset.CheckBox1.Checked)
        aset.butCmdPv.PerformClick()
        Assert.True(Programs.Started("cmd.exe"))
    End Sub

    <Fact>
    Public Sub LogonNoticeSavesAndLoadsBack()
        Dim tab As Func(Of frmASet, TabPage) = Function(f) f.tapLogon
        Dim aset As frmASet = Open(tab)
        aset.txtLogon.Text = "仅限授权用户"
        aset.txtCaption.Text = "注意"
        aset.txtLoInfo.Text = "本机受到监控"
        Host.Answer(DialogResult.OK)
        aset.butLogonSave.PerformClick()
        Const winlogon As String = "SOFTWARE\Microsoft\Windows NT\CurrentVersion\Winlogon"
        Assert.Equal("仅限授权用户", Host.ReadValue(Registry.LocalMachine, winlogon, "Logonprompt"))
        Assert.Equal("注意", Host.ReadValue(Registry.LocalMachine, winlogon, "LegalNoticeCaption"))
        Assert.Equal("本机受到监控", Host.ReadValue(Registry.LocalMachine, winlogon, "LegalNoticeText"))
        aset = Reopen(aset, tab)
        Assert.Equal({"仅限授权用户", "注意", "本机受到监控"}, {aset.txtLogon.Text, aset.txtCaption.Text, aset.txtLoInfo.Text})
    End Sub

    <Fact>
    Public Sub OemWithARequiredFieldEmptyWarnsAndWritesNothing()
        Dim tab As Func(Of frmASet, TabPage) = Function(f) f.tapOem
        Dim aset As frmASet = Open(tab)
        Assert.Equal("Microsoft Windows Server 2003", aset.txtOEMSys.Text)
        aset.txtOemUser.Text = "新用户"
        ' A license field of only a space counts as empty, so the save shows exactly one warning
        ' box.
        aset.txtOemLk.Text = " "
        Host.Answer(DialogResult.OK)
        aset.butOemSave.PerformClick()
        Assert.StartsWith("对不起！[系统]和[注册到]下面的对话框必须填入一些信息！", Host.Shown.Single())
        ' RegisteredOwner keeps its seeded value and no oeminfo.ini is written, even though the
        ' user field was changed.
        Assert.Equal("Administrator", Host.ReadValue(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows NT\CurrentVersion", "RegisteredOwner"))
        Assert.False(File.Exists("/oeminfo.ini"))
    End Sub

    ''' <summary>Writes a 7x5 bitmap into the Windows folder for the user to pick as the logo.</summary>
    Private Function NewLogo() As String
        ' A 7x5 size is unusual enough that the check of PicOem.Image.Size after Reopen identifies
        ' this very picture.
        Dim logo As String = Path.Combine(windir, "logo.bmp")
        Using picture As New Bitmap(7, 5)
            picture.Save(logo, Imaging.ImageFormat.Bmp)
        End Using
        Return logo
    End Function

    <Fact>
    Public Sub OemSavesNoPromptTextAndReportsAFailedLogoCopy()
        Dim aset As frmASet = Open(Function(f) f.tapOem)
        Assert.Equal({"请输入OEM厂商名称", "请输入OEM厂商地址", "请在这里输入OEM信息"}, {aset.txtOem.Text, aset.txtOemAdd.Text, aset.txtOemInfo.Text})
        Host.Answer(DialogResult.OK)
        aset.butOemSave.PerformClick()
        ' Saving with the prompt texts still in the boxes writes an empty Model and Manufacturer
        ' and no [Support Information] section.
        Assert.Equal({"[General]", "Model=", "Manufacturer="}, File.ReadAllLines("/oeminfo.ini"))
        ' The chosen picture is gone by the time it is copied.
        Dim logo As String = NewLogo()
        Host.ChooseFile(aset.ofdOem, logo)
        ' The file is deleted after it is chosen, so the save reaches the copy step and fails
        ' there.
        File.Delete(logo)
        Host.Answer(DialogResult.OK)
        aset.butOemSave.PerformClick()
        Assert.StartsWith("保存OEM设置信息时发生了一个错误：", Host.Shown.Last())
        ' The failure is also written to the event log, not only shown in a box.
        Assert.Contains(Host.LogEntries(), Function(t) t.Contains("在保存OEM设置信息的时候发生了一个错误"))
        Assert.False(File.Exists("/oemlogo.bmp"))
    End Sub

    <Fact>
    Public Sub OemSavesRegistryOemInfoAndLogoAndLoadsThemBack()
        Dim tab As Func(Of frmASet, TabPage) = Function(f) f.tapOem
        Dim aset As frmASet = Open(tab)
        Assert.Equal("请输入OEM厂商名称", aset.txtOem.Text)
        aset.txtOEMSys.Text = "示例服务器"
        aset.txtOemUser.Text = "张三"
        aset.txtOemORG.Text = "示例公司"
        aset.txtOemLk.Text = "12345-OEM"
        aset.txtOem.Text = "型号一"
        aset.txtOemAdd.Text = "示例制造"
        ' The second line is blank. In the ini file it gets no Line2 entry, and the other lines
        ' keep their own numbers, Line3 to Line7.
        aset.txtOemInfo.Text = String.Join(vbCrLf, {"s1", "", "s3", "s4", "s5", "s6", "s7"})
        Dim logo As String = NewLogo()
        Host.ChooseFile(aset.ofdOem, logo)
        Host.Answer(DialogResult.OK)
        aset.butOemSave.PerformClick()
        Assert.Equal("您的OEM设置信息保存成功！您可以点击[预览]按钮看效果！", Host.Shown.Single())
        Assert.Equal("12345-OEM", Host.ReadValue(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows NT\CurrentVersion", "ProductId"))
        Dim ini As String() = File.ReadAllLines("/oeminfo.ini")
        Assert.Equal({"[General]", "Model=型号一", "Manufacturer=示例制造", "[Support Information]",
                      "Line1=s1", "Line3=s3", "Line4=s4", "Line5=s5", "Line6=s6", "Line7=s7"}, ini)
        aset = Reopen(aset, tab)
        Assert.Equal({"示例服务器", "张三", "示例公司", "12345-OEM", "型号一", "示例制造"},
                     {aset.txtOEMSys.Text, aset.txtOemUser.Text, aset.txtOemORG.Text, aset.txtOemLk.Text, aset.txtOem.Text, aset.txtOemAdd.Text})
        ' After reload the box holds s1, s3, s4 and s5, each followed by CrLf.
        Assert.Equal("s1" & vbCrLf & "s3" & vbCrLf & "s4" & vbCrLf & "s5" & vbCrLf, aset.txtOemInfo.Text)
        Assert.Equal(New Size(7, 5), aset.PicOem.Image.Size)
        aset.txtOemInfo.Text = "t1"
        Host.Answer(DialogResult.OK)
        aset.butOemSave.PerformClick()
        ' A later save replaces the whole section, so Line3 to Line7 from the earlier save are
        ' gone.
        Assert.Equal({"[General]", "Model=型号一", "Manufacturer=示例制造", "[Support Information]", "Line1=t1"}, File.ReadAllLines("/oeminfo.ini"))
        aset.butOemV.PerformClick()
        Assert.True(Programs.Started("rundll32.exe shell32.dll,Control_RunDLLAsUser sysdm.cpl"))
    End Sub

    <Fact>
    Public Sub DesktopShowsChosenFolderAndSavesTheThreeBoxes()
        ' No "link" value yet: Windows' default, the shortcut prefix on.
        Using explorer As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer", True)
            ' Deleting the value makes the tab start from Windows' default for it.
            explorer.DeleteValue("link")
        End Using
        Dim tab As Func(Of frmASet, TabPage) = Function(f) f.TapDesk
        Dim aset As frmASet = Open(tab)
        Assert.Contains(Host.LogEntries(), Function(t) t.Contains("系统个性化设置程序启动成功。"))
        aset.lstDesk.SelectedItem = "系统安装路径"
        Assert.Equal("D:\", aset.txtDeskDir.Text)
        Host.ClickLink(aset.LinkLabel1)
        Assert.True(Programs.Started("explorer.exe D:\"))
        Assert.False(aset.CheckBox2.Checked Or aset.CheckBox3.Checked Or aset.CheckBox4.Checked)
        aset.CheckBox2.Checked = True
        aset.CheckBox3.Checked = True
        aset.CheckBox4.Checked = True
        ' The three boxes map to the removal of IsShortcut under lnkfile, the Explorer "link"
        ' value and PaintDesktopVersion.
        aset.ButEditSave.PerformClick()
        Assert.Null(Host.ReadValue(Registry.ClassesRoot, "lnkfile", "IsShortcut"))
        Assert.Equal(New Byte() {0, 0, 0, 0}, Host.ReadValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer", "link"))
        Assert.Equal(1, Host.ReadValue(Registry.CurrentUser, "Control Panel\Desktop", "PaintDesktopVersion"))
        aset = Reopen(aset, tab)
        ' The reopened window derives all three check states from those registry values.
        Assert.True(aset.CheckBox2.Checked And aset.CheckBox3.Checked And aset.CheckBox4.Checked)
    End Sub
End Class

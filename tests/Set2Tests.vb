Imports Microsoft.Win32

''' <summary>手动设置 (frmSet2): each tab loads the seeded registry, 推荐 sets the recommended
''' state, 保存 writes the registry and a new window loads it back.</summary>
Public Class Set2Tests
    Inherits HostTest
    ''' <summary>
    ''' Memory-management key read by the memory tab checks. The boot tab's PrefetchParameters key
    ''' sits under it.
    ''' </summary>
    Const Mem As String = "SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management"
    ''' <summary>
    ''' The optimize tab removes this key's subkeys when CheckBox29 is ticked.
    ''' </summary>
    Const NameSpaceKey As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\RemoteComputer\NameSpace"

    ''' <summary>
    ''' Reads an HKLM value. It gives Nothing for an absent value, as the CoolBits check at the end
    ''' of MultimediaLoadsRecommendsSavesAndLoadsBack relies on.
    ''' </summary>
    Private Shared Function LM(ByVal subkey As String, ByVal name As String) As Object
        Return Host.ReadValue(Registry.LocalMachine, subkey, name)
    End Function

    Private Shared Function CU(ByVal subkey As String, ByVal name As String) As Object
        Return Host.ReadValue(Registry.CurrentUser, subkey, name)
    End Function

    ''' <summary>
    ''' Overwrites a seeded value before a form loads it. OpenSubKey returns Nothing for a missing
    ''' key, so the key must already exist.
    ''' </summary>
    Private Shared Sub SetLM(ByVal subkey As String, ByVal name As String, ByVal value As Object)
        Using k As RegistryKey = Registry.LocalMachine.OpenSubKey(subkey, True)
            k.SetValue(name, value)
        End Using
    End Sub

    ''' <summary>Opens 手动设置 from the menu on the given tab.</summary>
    Private Shared Function Open(ByVal tab As Func(Of frmSet2, TabPage)) As frmSet2
        Dim set2 As frmSet2 = Host.OpenFromMenu(Of frmSet2)(Function(m) m.picSet2)
        set2.tabMain.SelectedTab = tab(set2)
        ' Lets the window messages queued by the tab switch run before the caller reads the
        ' controls.
        Application.DoEvents()
        Return set2
    End Function

    Private Shared Function Reopen(ByVal set2 As frmSet2, ByVal tab As Func(Of frmSet2, TabPage)) As frmSet2
        ' The form is closed first because clicking the tile while the form is open does not open
        ' a second one.
        set2.Close()
        Return Open(tab)
    End Function

    ''' <summary>Physical memory in MB as GlobalMemoryStatus gives it to a 32-bit caller.</summary>
    Private Shared Function PhysicalMB() As Integer
        ' MemTotal in /proc/meminfo is given in kB, and the number is its second token.
        Dim kb As Long = CLng(File.ReadAllLines("/proc/meminfo").First(Function(l) l.StartsWith("MemTotal:")).Split({" "c}, StringSplitOptions.RemoveEmptyEntries)(1))
        ' Bytes are capped at Integer.MaxValue before dividing. For example, 16777216 kB caps to
        ' 2147483647 bytes and gives 2047 MB, while 524288 kB stays 512 MB.
        Return CInt(Math.Min(kb * 1024, Integer.MaxValue) \ 1024 \ 1024)
    End Function

    <Fact>
    Public Sub OpensOnceAndCancelCloses()
        Dim set2 As frmSet2 = Open(Function(f) f.tapCS2p)
        Assert.True(IsfrmSet2ACT)
        ' Clicking the tile again while the form is open must not add a second window.
        Host.Click(Host.OpenForm(Of frmMain)().picSet2)
        Assert.Single(Application.OpenForms.OfType(Of frmSet2)())
        set2.btns2pCancel.PerformClick()
        Assert.False(IsfrmSet2ACT)
        Assert.Empty(Application.OpenForms.OfType(Of frmSet2)())
        set2 = Open(Function(f) f.tapMem)
        ' Button1 on the memory tab also closes the form.
        set2.Button1.PerformClick()
        Assert.Empty(Application.OpenForms.OfType(Of frmSet2)())
    End Sub

    <Fact>
    Public Sub GeneralLoadsRecommendsSavesAndLoadsBack()
        ' disablecad 1 makes CheckBox1 load ticked, and Play_Animations "no" makes the "yes"
        ' written by the save visible.
        SetLM("SOFTWARE\Microsoft\Windows\CurrentVersion\policies\system", "disablecad", 1)
        Using k As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Internet Explorer\Main", True)
            k.SetValue("Play_Animations", "no")
        End Using
        Dim tab As Func(Of frmSet2, TabPage) = Function(f) f.tapCS2p
        Dim set2 As frmSet2 = Open(tab)
        Assert.True(set2.CheckBox1.Checked)
        ' The shutdown-reason values are absent here, Windows' default of tracking on.
        Assert.False(set2.CheckBox2.Checked Or set2.CheckBox3.Checked Or set2.CheckBox7.Checked Or set2.CheckBox11.Checked Or set2.CheckBox32.Checked)
        ' 推荐 ticks eleven boxes and leaves CheckBox10 clear, and the save then writes each setting
        ' below.
        set2.btnS2pTJ.PerformClick()
        Dim recommended As CheckBox() = {set2.CheckBox1, set2.CheckBox2, set2.CheckBox3, set2.CheckBox5, set2.CheckBox6, set2.CheckBox7, set2.CheckBox8, set2.CheckBox9, set2.CheckBox11, set2.CheckBox12, set2.CheckBox32}
        Assert.All(recommended, Sub(c) Assert.True(c.Checked, c.Name))
        Assert.False(set2.CheckBox10.Checked)
        set2.btnS2pSave.PerformClick()
        Assert.Equal(1, LM("SOFTWARE\Microsoft\Windows\CurrentVersion\policies\system", "shutdownwithoutlogon"))
        Assert.Equal(0, LM("SOFTWARE\Policies\Microsoft\Windows NT\Reliability", "ShutdownReasonOn"))
        Assert.Equal(0, LM("SOFTWARE\Policies\Microsoft\Windows NT\Reliability", "TimeStampEnabled"))
        Assert.Equal(1, LM("SOFTWARE\Policies\Microsoft\Windows NT\CurrentVersion\MYS", "DisableShowAtLogon"))
        Assert.Equal(38, LM("SYSTEM\CurrentControlSet\Control\PriorityControl", "Win32PrioritySeparation"))
        Assert.Equal(0, LM(Mem, "LargeSystemCache"))
        Assert.Equal(0, LM("SOFTWARE\Microsoft\PCHealth\ErrorReporting", "DoReport"))
        Assert.Equal(4, LM("SYSTEM\CurrentControlSet\Services\Themes", "Start"))
        ' AeDebug's Auto is checked as the string "0", unlike the integer values around it.
        Assert.Equal("0", LM("SOFTWARE\Microsoft\Windows NT\CurrentVersion\AeDebug", "Auto"))
        Assert.Equal("yes", CU("Software\Microsoft\Internet Explorer\Main", "Play_Animations"))
        Assert.Equal(1, CU("Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoLowDiskSpaceChecks"))
        ' A new window must read back every box that the save set.
        set2 = Reopen(set2, tab)
        Assert.All({set2.CheckBox1, set2.CheckBox2, set2.CheckBox3, set2.CheckBox5, set2.CheckBox6, set2.CheckBox7, set2.CheckBox8, set2.CheckBox9, set2.CheckBox11, set2.CheckBox12, set2.CheckBox32}, Sub(c) Assert.True(c.Checked, c.Name))
        Assert.False(set2.CheckBox10.Checked)
    End Sub

    <Fact>
    Public Sub MemoryLoadsRecommendsSavesAndLoadsBack()
        ' Seeded values: 65536 loads as 64M and 256 loads as 256KB.
        SetLM(Mem, "IoPageLockLimit", 65536)
        SetLM(Mem, "SecondLevelDataCache", 256)
        Dim tab As Func(Of frmSet2, TabPage) = Function(f) f.tapMem
        Dim set2 As frmSet2 = Open(tab)
        Assert.Equal("64M(512M内存推荐)", set2.cmbDisk.Text)
        Assert.StartsWith("256KB", set2.cmbCPU.Text)
        Assert.Equal(2048, set2.trbIcon.Value)
        set2.butCacheTj.PerformClick()
        Dim mb As Integer = PhysicalMB()
        ' Expected pick by physical MB. For example, 2047 MB picks 128M and 512 MB picks 64M.
        Dim expected As String = If(mb <= 68, "8M", If(mb <= 130, "16M", If(mb <= 200, "24M", If(mb <= 260, "32M", If(mb <= 390, "48M", If(mb <= 520, "64M", "128M"))))))
        Assert.StartsWith(expected & "(", set2.cmbDisk.Text)
        Assert.Equal("系统默认值", set2.cmbCPU.Text)
        ' Recommend puts the icon cache at 8192, and Label4 names that value.
        Assert.Equal(8192, set2.trbIcon.Value)
        Assert.EndsWith("8192KB，推荐", set2.Label4.Text)
        set2.butCacheSave.PerformClick()
        ' Val reads the leading digits of the picked size, and the key holds MB times 1024, so
        ' 128M is stored as 131072.
        Assert.Equal(CInt(Val(expected)) * 1024, LM(Mem, "IoPageLockLimit"))
        Assert.Equal(0, LM(Mem, "SecondLevelDataCache"))
        Assert.Equal(8192, LM("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer", "Max Cached Icons"))
        ' A slider value of 0 is saved as 1024, and a new window then loads 1024.
        set2.trbIcon.Value = 0
        set2.butCacheSave.PerformClick()
        Assert.Equal(1024, LM("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer", "Max Cached Icons"))
        set2 = Reopen(set2, tab)
        Assert.StartsWith(expected & "(", set2.cmbDisk.Text)
        Assert.Equal("系统默认值", set2.cmbCPU.Text)
        Assert.Equal(1024, set2.trbIcon.Value)
    End Sub

    <Fact>
    Public Sub MemoryOutOfRangeWarnsAndWritesNothing()
        Dim set2 As frmSet2 = Open(Function(f) f.tapMem)
        ' Three bad pairs, each failing one check: a disk cache 1 MB over half of physical memory,
        ' a CPU cache of -1, and a CPU cache of 5000, which is over 4096. The messages come in the
        ' same order.
        For Each bad As String() In {New String() {(PhysicalMB() \ 2 + 1) & "M", "0"}, New String() {"8M", "-1"}, New String() {"8M", "5000"}}
            set2.cmbDisk.Text = bad(0)
            set2.cmbCPU.Text = bad(1)
            Host.Answer(DialogResult.OK)
            set2.butCacheSave.PerformClick()
        Next
        Assert.Equal({"您的磁盘缓存设置不正确！磁盘缓存大小不能小于0，并且不能大于物理内存总数的一半！",
                      "您的CPU二级缓存设置错误！正确值的范围是0KB-4096KB，请重新填写！",
                      "您的CPU二级缓存有这么大吗？？！请重新设置。"}, Host.Shown.ToArray())
        ' Nothing was written. Max Cached Icons is still the seeded string "2048", whereas a save
        ' stores an integer.
        Assert.Equal(0, LM(Mem, "IoPageLockLimit"))
        Assert.Equal(0, LM(Mem, "SecondLevelDataCache"))
        Assert.Equal("2048", LM("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer", "Max Cached Icons"))
    End Sub

    <Fact>
    Public Sub OptimizeLoadsRecommendsSavesAndLoadsBack()
        Dim tab As Func(Of frmSet2, TabPage) = Function(f) f.tapY
        Dim set2 As frmSet2 = Open(tab)
        ' These boxes load from the seeded values, and CheckBox21's caption quotes the 5000 ms
        ' value it read.
        Assert.True(set2.CheckBox19.Checked And set2.CheckBox24.Checked)
        Assert.False(set2.CheckBox21.Checked Or set2.CheckBox22.Checked Or set2.CheckBox23.Checked Or set2.CheckBox28.Checked)
        Assert.EndsWith("，当前值5000毫秒", set2.CheckBox21.Text)
        ' 推荐 followed by 保存 writes the whole tab, and the values below are what the recommended
        ' state stores.
        set2.butYhTj.PerformClick()
        set2.butYhSAVE.PerformClick()
        Assert.Equal(0, LM("SYSTEM\CurrentControlSet\Control\FileSystem", "NtfsDisableLastAccessUpdate"))
        Assert.Equal("Y", LM("SOFTWARE\Microsoft\Dfrg\BootOptimizeFunction", "Enable"))
        Assert.Equal(0, LM("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer", "AlwaysUnloadDLL"))
        Assert.Equal("500", CU("Control Panel\Desktop", "HungAppTimeout"))
        Assert.Equal("2000", CU("Control Panel\Desktop", "WaitToKillAppTimeout"))
        Assert.Equal(1, CU("Control Panel\Desktop", "AutoEndTasks"))
        Assert.Equal("800", LM("SYSTEM\CurrentControlSet\Control", "WaitToKillServiceTimeout"))
        Assert.Equal(1, LM("SOFTWARE\Microsoft\Windows NT\CurrentVersion\Winlogon", "AutoRestartShell"))
        Assert.Equal(1, CU("Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "DisableThumbnailCache"))
        Assert.Equal(1, CU("Control Panel\Desktop\WindowMetrics", "MinAnimate"))
        Assert.Equal("400", CU("Control Panel\Desktop", "MenuShowDelay"))
        Assert.Equal(0, CU("Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoLowDiskSpaceChecks"))
        ' The recommended save keeps the two NameSpace subkeys.
        Assert.Equal(2, Registry.LocalMachine.OpenSubKey(NameSpaceKey).SubKeyCount)
        ' Ticking CheckBox29 removes the NameSpace subkeys, and CheckBox18 changes
        ' NtfsDisableLastAccessUpdate from 0 to 1.
        set2.CheckBox29.Checked = True
        set2.CheckBox18.Checked = True
        set2.butYhSAVE.PerformClick()
        Assert.Equal(0, Registry.LocalMachine.OpenSubKey(NameSpaceKey).SubKeyCount)
        Assert.Equal(1, LM("SYSTEM\CurrentControlSet\Control\FileSystem", "NtfsDisableLastAccessUpdate"))
        set2 = Reopen(set2, tab)
        Assert.All({set2.CheckBox18, set2.CheckBox19, set2.CheckBox21, set2.CheckBox22, set2.CheckBox23, set2.CheckBox24, set2.CheckBox25, set2.CheckBox26}, Sub(c) Assert.True(c.Checked, c.Name))
        ' CheckBox12 is one of the general tab's recommended boxes, and after this tab's save it
        ' loads clear.
        Assert.False(set2.CheckBox20.Checked Or set2.CheckBox27.Checked Or set2.CheckBox28.Checked Or set2.CheckBox12.Checked)
    End Sub

    <Fact>
    Public Sub MultimediaLoadsRecommendsSavesAndLoadsBack()
        ' NoDriveTypeAutoRun 32 loads CheckBox30 ticked and CheckBox17 clear.
        SetLM("SOFTWARE\Microsoft\Windows\CurrentVersion\policies\Explorer", "NoDriveTypeAutoRun", 32)
        Dim tab As Func(Of frmSet2, TabPage) = Function(f) f.tapMM
        Dim set2 As frmSet2 = Open(tab)
        Assert.True(set2.CheckBox30.Checked And Not set2.CheckBox17.Checked)
        Assert.False(set2.CheckBox14.Checked Or set2.CheckBox15.Checked Or set2.CheckBox16.Checked)
        set2.butMMtj.PerformClick()
        ' Recommend ticks CheckBox14, and the test then ticks CheckBox15 and clears CheckBox30 by
        ' hand.
        Assert.True(set2.CheckBox14.Checked)
        set2.CheckBox15.Checked = True
        set2.CheckBox30.Checked = False
        set2.butMMsave.PerformClick()
        Assert.Equal(3, LM("SOFTWARE\NVIDIA Corporation\Global\NVTweak", "CoolBits"))
        Assert.Equal(2, LM("SYSTEM\CurrentControlSet\Services\AudioSrv", "Start"))
        Assert.Equal(4, LM("SYSTEM\CurrentControlSet\Services\ImapiService", "Start"))
        ' 36 is the sum of the 32 and the 4 that the table below gives for each box cleared on its
        ' own.
        Assert.Equal(36, LM("SOFTWARE\Microsoft\Windows\CurrentVersion\policies\Explorer", "NoDriveTypeAutoRun"))
        ' Each row holds CheckBox17, CheckBox30 and the saved value: both ticked saves 0,
        ' CheckBox30 clear saves 4, and CheckBox17 clear saves 32.
        For Each boxes As Object() In {New Object() {True, True, 0}, New Object() {True, False, 4}, New Object() {False, True, 32}}
            set2.CheckBox17.Checked = CBool(boxes(0))
            set2.CheckBox30.Checked = CBool(boxes(1))
            set2.butMMsave.PerformClick()
            Assert.Equal(boxes(2), LM("SOFTWARE\Microsoft\Windows\CurrentVersion\policies\Explorer", "NoDriveTypeAutoRun"))
        Next
        set2 = Reopen(set2, tab)
        ' The last save left CheckBox30 ticked, and all three boxes load back ticked.
        Assert.True(set2.CheckBox14.Checked And set2.CheckBox15.Checked And set2.CheckBox30.Checked)
        set2.CheckBox15.Checked = False
        set2.butMMsave.PerformClick()
        ' Clearing CheckBox15 removes CoolBits instead of writing 0.
        Assert.Null(LM("SOFTWARE\NVIDIA Corporation\Global\NVTweak", "CoolBits"))
    End Sub

    <Fact>
    Public Sub BootLoadsRecommendsSavesAndLoadsBack()
        Dim tab As Func(Of frmSet2, TabPage) = Function(f) f.tapBoot
        Dim set2 As frmSet2 = Open(tab)
        ' The slider loads at 3, with the default-prefetch caption.
        Assert.Equal(3, set2.trbBoot.Value)
        Assert.Equal("默认预读时间，256M内存推荐", set2.Label6.Text)
        Assert.False(set2.CheckBox31.Checked)
        set2.butBootTJ.PerformClick()
        Dim mb As Integer = PhysicalMB()
        ' Expected pick by physical MB. For example, 2047 MB gives 5 and 300 MB gives 2.
        Dim expected As Integer = If(mb <= 200, 1, If(mb <= 400, 2, If(mb <= 555, 4, 5)))
        Assert.Equal(expected, set2.trbBoot.Value)
        Assert.NotEqual("默认预读时间，256M内存推荐", set2.Label6.Text)
        set2.CheckBox31.Checked = True
        set2.butBootSave.PerformClick()
        ' The slider position is written unchanged as EnablePrefetcher, and CheckBox31 writes
        ' CrashDumpEnabled 0.
        Assert.Equal(expected, LM(Mem & "\PrefetchParameters", "EnablePrefetcher"))
        Assert.Equal(0, LM("SYSTEM\CurrentControlSet\Control\CrashControl", "CrashDumpEnabled"))
        set2 = Reopen(set2, tab)
        Assert.Equal(expected, set2.trbBoot.Value)
        Assert.True(set2.CheckBox31.Checked)
        ' LinkLabel4 starts msconfig.exe.
        Host.ClickLink(set2.LinkLabel4)
        Assert.True(Programs.Started("msconfig.exe"))
    End Sub
End Class

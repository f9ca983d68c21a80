''' <summary>系统减肥 on a Windows folder that each test makes. Environment.SystemDirectory is ""
''' here, so every load reports its error and the system-directory items count as gone.</summary>
Public Class JfTests
    Inherits HostTest

    ''' <summary>
    ''' Seeds the Windows folder with one driver-cache cabinet and two font files, so the items
    ''' behind CheckBox1 and CheckBox7 have files to find, while the other items have none.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(Path.Combine(windir, "Driver Cache", "i386"))
        File.WriteAllText(Path.Combine(windir, "Driver Cache", "i386", "driver.cab"), "cab")
        Directory.CreateDirectory(Path.Combine(windir, "Fonts"))
        File.WriteAllText(Path.Combine(windir, "Fonts", "simhei.ttf"), "font")
        File.WriteAllText(Path.Combine(windir, "Fonts", "batang.ttc"), "font")
    End Sub

    Private Function Open() As frmJf
        Dim main As New frmMain
        main.Show()
        ' The OK is queued before the click for the error report that each load raises, because
        ' the system directory is empty.
        Host.Answer(DialogResult.OK)
        Host.Click(main.picJF)
        Return Host.OpenForm(Of frmJf)()
    End Function

    <Fact>
    Public Sub ItemsWhoseFilesAreGoneLoadCheckedAndDisabled()
        Dim jf As frmJf = Open()
        Assert.True(IsfrmJfAct)
        For Each gone As CheckBox In {jf.CheckBox2, jf.CheckBox3, jf.CheckBox4, jf.CheckBox6}
            Assert.True(gone.Checked And Not gone.Enabled, gone.Text)
        Next
        For Each there As CheckBox In {jf.CheckBox1, jf.CheckBox7}
            Assert.True(there.Enabled And Not there.Checked, there.Text)
        Next
        Assert.Equal("Windows系统所在的分区", jf.Label2.Text)
        Assert.Contains(Host.LogEntries(), Function(t) t.Contains("成功启动系统减肥实用程序。"))
    End Sub

    <Fact>
    Public Sub ActDeletesChosenItemsLogsAndReloads()
        Dim jf As frmJf = Open()
        jf.CheckBox1.Checked = True
        jf.CheckBox7.Checked = True
        ' Yes confirms the run and OK dismisses its result. Shown(0) is the load's error report,
        ' so the confirmation is Shown(1).
        Host.Answer(DialogResult.Yes, DialogResult.OK)
        jf.butAct.PerformClick()
        Assert.StartsWith("您真的要减肥么？", Host.Shown(1))
        Assert.False(File.Exists(Path.Combine(windir, "Driver Cache", "i386", "driver.cab")))
        ' Both font files are deleted, which matches the count of 2 in the log entry checked
        ' below.
        Assert.Empty(Directory.GetFiles(Path.Combine(windir, "Fonts")))
        Dim log As String() = Host.LogEntries()
        Assert.Contains(log, Function(t) t.Contains("成功的删除了驱动程序备份文件"))
        Assert.Contains(log, Function(t) t.Contains("成功的删除系统自带的字体文件2个"))
        ' The form reloads after the run, and the items whose files were just deleted now load as
        ' gone.
        Assert.True(jf.CheckBox1.Checked And Not jf.CheckBox1.Enabled)
        Assert.True(jf.CheckBox7.Checked And Not jf.CheckBox7.Enabled)
        ' A confirmed run writes -99 to SFCDisable, while the declined run in
        ' ActWithNothingChosenSaysSoAndDeletesNothing leaves it at 0.
        Assert.Equal(-99, SfcDisable())
        Assert.DoesNotContain(log, Function(t) t.Contains("在进行系统减肥时发生一个错误"))
    End Sub

    Private Shared Function SfcDisable() As Object
        Return Host.ReadValue(Microsoft.Win32.Registry.LocalMachine, "SOFTWARE\Microsoft\Windows NT\CurrentVersion\Winlogon", "SFCDisable")
    End Function

    <Fact>
    Public Sub TempFilesEmptiesPrefetchAndRegisteredPackagesAndKeepsThem()
        Dim temp As String = Environment.GetEnvironmentVariable("TEMP")
        For Each folder As String In {Path.Combine(windir, "Prefetch"), Path.Combine(windir, "RegisteredPackages"), temp}
            Directory.CreateDirectory(folder)
            File.WriteAllText(Path.Combine(folder, "file.tmp"), "x")
        Next
        Dim jf As frmJf = Open()
        jf.CheckBox5.Checked = True
        Host.Answer(DialogResult.Yes, DialogResult.OK)
        jf.butAct.PerformClick()
        ' GetFileSystemEntries throws on a missing folder, so these asserts also show that the
        ' folders are emptied and not removed.
        Assert.Empty(Directory.GetFileSystemEntries(Path.Combine(windir, "Prefetch")))
        Assert.Empty(Directory.GetFileSystemEntries(Path.Combine(windir, "RegisteredPackages")))
        Assert.False(File.Exists(Path.Combine(temp, "file.tmp")))
        Assert.Contains(Host.LogEntries(), Function(t) t.Contains("成功的清除了部分系统临时文件"))
        ' Mono has no IE cache or History folder, so their lines fail and the failure is logged.
        Assert.Contains(Host.LogEntries(), Function(t) t.Contains("在进行系统减肥时发生一个错误"))
    End Sub

    <Fact>
    Public Sub ActWithNothingChosenSaysSoAndDeletesNothing()
        ' The items that are gone load ticked and disabled; they do not count as chosen.
        Dim jf As frmJf = Open()
        Host.Answer(DialogResult.OK)
        jf.butAct.PerformClick()
        ' Last() skips the load's error report, which was shown first.
        Assert.Equal("对不起！您没有选择任何要减肥的项目！", Host.Shown.Last())
        Assert.True(File.Exists(Path.Combine(windir, "Driver Cache", "i386", "driver.cab")))
        Assert.Equal(2, Directory.GetFiles(Path.Combine(windir, "Fonts")).Length)
        jf.CheckBox1.Checked = True
        ' Declining the confirmation must leave the cabinet file and SFCDisable untouched.
        Host.Answer(DialogResult.No)
        jf.butAct.PerformClick()
        Assert.StartsWith("您真的要减肥么？", Host.Shown.Last())
        Assert.True(File.Exists(Path.Combine(windir, "Driver Cache", "i386", "driver.cab")))
        Assert.Equal(0, SfcDisable())
    End Sub
End Class

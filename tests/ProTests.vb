''' <summary>进程线程 (FrmPro) on this machine's processes, with a process that each test starts: dd
''' waiting on its input with a 3 GB buffer, so that it holds more than 2 GB of virtual memory.</summary>
Public Class ProTests
    Inherits HostTest
    Private ReadOnly sleeper As Process
    Private ReadOnly program As String

    Public Sub New()
        ' A fresh copy under a random name gives the test's process a name that no other process
        ' shares, so the list can be searched by that name.
        program = Path.Combine(Path.GetTempPath(), "ps" & Guid.NewGuid().ToString("N").Substring(0, 8))
        File.Copy("/bin/dd", program, True)
        ' With standard input redirected, dd reads from a pipe that nothing writes to, so it keeps
        ' running until a test or Dispose ends it.
        sleeper = Process.Start(New ProcessStartInfo(program, "bs=3G count=1 of=/dev/null") With {.UseShellExecute = False, .RedirectStandardInput = True})
        ' Gives the process time to start before a form reads the process list.
        Threading.Thread.Sleep(200)
    End Sub

    Public Overrides Sub Dispose()
        MyBase.Dispose()
        ' A test may already have ended the process.
        If Not sleeper.HasExited Then sleeper.Kill()
        File.Delete(program)
    End Sub

    ''' <summary>Opens 进程线程 from the menu and chooses the test's process.</summary>
    Private Function OpenOnSleeper() As FrmPro
        Dim pro As FrmPro = Host.OpenFromMenu(Of FrmPro)(Function(m) m.picPro)
        pro.lbPro.SelectedItem = sleeper.ProcessName
        Return pro
    End Function

    ''' <summary>The count line counts every process read, also one that ended while the list was
    ''' filled and so is not listed.</summary>
    Private Shared Sub AssertCountCoversList(ByVal pro As FrmPro)
        Assert.StartsWith("本机目前进程数：", pro.Label1.Text)
        Assert.InRange(CInt(pro.Label1.Text.Substring("本机目前进程数：".Length)), pro.lbPro.Items.Count, Integer.MaxValue)
    End Sub

    <Fact>
    Public Sub ListsProcessesAndShowsDetailsAndModules()
        Dim pro As FrmPro = Host.OpenFromMenu(Of FrmPro)(Function(m) m.picPro)
        Assert.True(IsFrmProAct)
        Assert.Contains(sleeper.ProcessName, pro.lbPro.Items.Cast(Of String)())
        AssertCountCoversList(pro)
        pro.lbPro.SelectedItem = sleeper.ProcessName
        Assert.Equal("进程的唯一标识符：" & sleeper.Id, pro.lbMess.Items(2))
        ' The value must equal the 64-bit size divided by 1024. dd's 3 GB block is 3221225472
        ' bytes, which is past Integer.MaxValue, so the line must show at least 3145728KB and not
        ' a wrapped number.
        Assert.Equal("进程的虚拟内存：" & sleeper.VirtualMemorySize64 \ 1024 & "KB", pro.lbMess.Items(9))
        Assert.Equal("进程的文件名：" & program, pro.lbMess.Items(18))
        Assert.NotEmpty(pro.lstMod.Items)
        ' Selecting the first module fills lstModInfo, whose first line names that module's file.
        pro.lstMod.SelectedIndex = 0
        Assert.Equal("模块文件名：" & sleeper.Modules(0).FileName, pro.lstModInfo.Items(0))
        ' LinkLabel2 and LinkLabel3 start Explorer selecting the process's file and the module's
        ' file, and LinkLabel1 starts Task Manager.
        Host.ClickLink(pro.LinkLabel2)
        Assert.True(Programs.Started("explorer.exe /select," & program))
        Host.ClickLink(pro.LinkLabel3)
        Assert.True(Programs.Started("explorer.exe /select," & sleeper.Modules(0).FileName))
        Host.ClickLink(pro.LinkLabel1)
        Assert.True(Programs.Started("taskmgr.exe"))
    End Sub

    <Fact>
    Public Sub FileLinkAsksForAProcessWhenDetailsAreDenied()
        Dim pro As FrmPro = Host.OpenFromMenu(Of FrmPro)(Function(m) m.picPro)
        ' Two OKs are queued: one for the click with nothing chosen and one for the click after
        ' the denied selection.
        Host.Answer(DialogResult.OK, DialogResult.OK)
        Host.ClickLink(pro.LinkLabel2)
        ' A process that has ended since the list was read: its details can no longer be had.
        Dim name As String = sleeper.ProcessName
        sleeper.Kill()
        sleeper.WaitForExit()
        pro.lbPro.SelectedItem = name
        ' A process whose details can't be read leaves a single line in lbMess, and the later link
        ' click treats this as no selection.
        Assert.Equal({"无法获得该进程的信息，系统禁止访问该进程。"}, pro.lbMess.Items.Cast(Of String)().ToArray())
        Host.ClickLink(pro.LinkLabel2)
        Assert.Equal({"请您先选择一个进程", "请您先选择一个进程"}, Host.Shown.ToArray())
    End Sub

    <Fact>
    Public Sub EndProcessOnlyAfterOk()
        Dim pro As FrmPro = OpenOnSleeper()
        ' Cancel on the warning must leave the process running, which the 500 ms wait shows.
        Host.Answer(DialogResult.Cancel)
        pro.Button2.PerformClick()
        Assert.False(sleeper.WaitForExit(500))
        Host.Answer(DialogResult.OK)
        pro.Button2.PerformClick()
        Assert.StartsWith("终止该进程可能会发生不可预料的事件！", Host.Shown.Last())
        ' The list was reloaded once the process had ended.
        Assert.Empty(pro.lbPro.SelectedItems)
        Assert.True(sleeper.WaitForExit(5000))
        ' Button3 rereads the processes, and the ended one is no longer listed.
        pro.Button3.PerformClick()
        Assert.DoesNotContain(sleeper.ProcessName, pro.lbPro.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub NewTaskStartsTheChosenProgramAndRefreshReloads()
        Dim pro As FrmPro = Host.OpenFromMenu(Of FrmPro)(Function(m) m.picPro)
        ' Choosing a file in the open dialog starts it as a new task and does not change the
        ' process list.
        Host.ChooseFile(pro.ofdPro, Path.Combine(Host.Repo, "stubs", "bin", "cmd.exe"))
        Assert.True(Programs.Started("cmd.exe"))
        Assert.Contains(sleeper.ProcessName, pro.lbPro.Items.Cast(Of String)())
        If Not sleeper.HasExited Then sleeper.Kill()
        sleeper.WaitForExit()
        pro.Button3.PerformClick()
        Assert.DoesNotContain(sleeper.ProcessName, pro.lbPro.Items.Cast(Of String)())
        AssertCountCoversList(pro)
    End Sub

    <Fact>
    Public Sub OutputWritesTheDetailsOrAsksForAProcess()
        Dim pro As FrmPro = Host.OpenFromMenu(Of FrmPro)(Function(m) m.picPro)
        Host.Answer(DialogResult.OK)
        ' With nothing selected, the output link only shows a message and writes nothing.
        Host.ClickLink(pro.LinkLabel4)
        Assert.Equal("对不起！请您先选择一个进程！", Host.Shown.Single())
        pro.lbPro.SelectedItem = sleeper.ProcessName
        Dim file As String = Path.GetTempFileName()
        Host.ChooseFile(pro.sfdSave, file)
        ' The file must hold every lbMess line, each ended by CRLF, and nothing else.
        Dim expected As String = String.Concat(pro.lbMess.Items.Cast(Of String)().Select(Function(l) l & vbCrLf))
        Assert.Equal(expected, IO.File.ReadAllText(file))
        IO.File.Delete(file)
    End Sub
End Class

''' <summary>
''' Drives the main window through the test host: it shows frmMain, clicks its picture tiles and
''' reads back the message boxes, log entries and forms that each click produces. Message tiles are
''' answered from queued dialog results. Form tiles are checked to open only once while open and to
''' reopen after closing. The start-up checks cover the count of tiles, the choice of banner and a
''' single welcome log entry.
''' </summary>
Public Class MainMenuTests
    Inherits HostTest

    <Fact>
    Public Sub StartShowsTwelveTilesAndWritesWelcome()
        Dim main As New frmMain
        main.Show()
        ' Only visible picture boxes that are 64 pixels wide count as tiles.
        Dim tiles = main.Controls.OfType(Of PictureBox)().Where(Function(p) p.Visible AndAlso p.Width = 64).ToArray()
        Assert.Equal(12, tiles.Length)
        ' Mono's OSVersion is short, so Mid gives "" and the XP banner shows.
        Assert.True(main.piclogoXP.Visible)
        Assert.False(main.picLogo2003.Visible)
        ' Single requires the welcome entry to be written exactly once for each start.
        Assert.Single(Host.LogEntries(), Function(t) t.Contains("EntryType: 4") AndAlso t.Contains("欢迎您使用Windows Server 2003设置工具V1.20版"))
    End Sub

    <Fact>
    Public Sub MessageTilesShowTheirMessages()
        Dim main As New frmMain
        main.Show()
        Host.Answer()
        Host.Click(main.picSet)
        Host.Click(main.picTest)
        Host.Click(main.picTools)
        Host.Click(main.picReg)
        Assert.Equal({"对不起！此功能已取消！请使用[手动设置功能]",
                      "对不起！没有找到系统测试功能模块，请重新下载该模块。",
                      "对不起！其它工具将单独发布，请关注我的主页。",
                      "不用注册，说了是免费的嘛！希望这个工具能给你带来方便。如果你不满意的话也不要骂我哦！哈哈"}, Host.Shown.ToArray())
    End Sub

    <Fact>
    Public Sub ClearTileOpensOnceWhileOpen()
        Dim main As New frmMain
        main.Show()
        Host.Click(main.picClear)
        ' A second click while frmClear is open must not open another one.
        Host.Click(main.picClear)
        Assert.Single(Application.OpenForms.OfType(Of frmClear)())
        Assert.True(IsFrmClearAct)
        Host.OpenForm(Of frmClear)().butExit.PerformClick()
        ' Exiting clears the open flag, so the next click opens exactly one window again.
        Assert.False(IsFrmClearAct)
        Host.Click(main.picClear)
        Assert.Single(Application.OpenForms.OfType(Of frmClear)())
    End Sub

    <Fact>
    Public Sub AboutTileShowsNameVersionAndCopyright()
        Dim main As New frmMain
        main.Show()
        Host.Click(main.picAbout)
        Dim about As frmabout = Host.OpenForm(Of frmabout)()
        Assert.Contains("Windows Server 2003设置工具V1.20版", about.Label1.Text)
        Assert.Contains("author@mail.example", about.Label2.Text)
        about.butOK.PerformClick()
        ' OK closes the about window.
        Assert.Null(Host.OpenForm(Of frmabout)())
    End Sub
End Class

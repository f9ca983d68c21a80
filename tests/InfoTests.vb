''' <summary>系统信息 (frmInfo) through the systeminfo stand-in on PATH.</summary>
Public Class InfoTests
    Inherits HostTest

    ''' <summary>Opens 系统信息 from the menu and waits for it to show systeminfo's lines: it reads
    ''' them on a thread of its own and sets the text box on this one.</summary>
    Private Shared Function OpenAndWait() As frmInfo
        Dim info As frmInfo = Host.OpenFromMenu(Of frmInfo)(Function(m) m.picInfo)
        For i As Integer = 1 To 200
            If info.txtInfo.Text.StartsWith("Host Name:") Then Exit For
            Threading.Thread.Sleep(50)
            Application.DoEvents()
        Next
        Return info
    End Function

    <Fact>
    Public Sub ShowsSystemInfoWithoutFirstAndLastLineAndWritesIt()
        Dim info As frmInfo = OpenAndWait()
        Assert.True(IsFrmInfoAct)
        Dim lines As String() = info.txtInfo.Lines
        Assert.Equal(8, lines.Length)
        Assert.Equal("Host Name:                 " & Environment.MachineName, lines(0))
        Assert.Equal("Processor(s):              " & Environment.ProcessorCount & " Processor(s) Installed.", lines(5))
        Assert.StartsWith("Available Physical Memory: ", lines(7))
        Dim file As String = Path.GetTempFileName()
        Host.ChooseFile(info.sfdInfo, file)
        Assert.Equal(info.txtInfo.Text, IO.File.ReadAllText(file))
        IO.File.Delete(file)
        info.Button1.PerformClick()
        Assert.False(IsFrmInfoAct)
    End Sub

    <Fact>
    Public Sub ClosedBeforeSysteminfoEndsOpensAgain()
        ' Closed at once, before systeminfo has ended: its output then has no window to go to.
        Host.OpenFromMenu(Of frmInfo)(Function(m) m.picInfo).Button1.PerformClick()
        Assert.Equal(8, OpenAndWait().txtInfo.Lines.Length)
    End Sub
End Class

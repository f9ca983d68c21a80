''' <summary>系统信息 (frmInfo) through the systeminfo stand-in on PATH.</summary>
Public Class InfoTests
    Inherits HostTest

    <Fact>
    Public Sub ShowsSystemInfoWithoutFirstAndLastLineAndWritesIt()
        Dim info As frmInfo = Host.OpenFromMenu(Of frmInfo)(Function(m) m.picInfo)
        Assert.True(IsFrmInfoAct)
        ' The window reads systeminfo on a thread of its own; the UI thread waits without pumping.
        For i As Integer = 1 To 200
            If info.txtInfo.Text.StartsWith("Host Name:") Then Exit For
            Threading.Thread.Sleep(50)
        Next
        Threading.Thread.Sleep(200)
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
End Class

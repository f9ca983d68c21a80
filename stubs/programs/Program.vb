' Plain stand-in for the Windows programs that the tool starts (cmd.exe, explorer.exe,
' rundll32.exe …): prints the name it was started under and its arguments, and ends. Where
' WS2003_STARTED names a file, the same line is added to it.
Imports System.IO

Module Program
    Sub Main(ByVal args() As String)
        Dim line As String = (Path.GetFileName(Environment.GetCommandLineArgs()(0)) & " " & String.Join(" ", args)).Trim()
        Console.WriteLine(line)
        Dim log As String = Environment.GetEnvironmentVariable("WS2003_STARTED")
        If Not String.IsNullOrEmpty(log) Then File.AppendAllText(log, line & Environment.NewLine)
    End Sub
End Module

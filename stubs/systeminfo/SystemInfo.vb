' Stand-in for the Windows systeminfo.exe: describes this machine, read afresh on each run, one
' "Name: value" line each as systeminfo lays them out, after a leading blank line.
Imports System.IO

Module SystemInfo
    Private Sub Line(ByVal name As String, ByVal value As String)
        Console.Write((name & ":").PadRight(27) & value & vbCrLf)
    End Sub

    ''' <summary>A "Name: n kB" line of /proc/meminfo, in MB.</summary>
    Private Function MemoryMB(ByVal name As String) As String
        Dim field As String = File.ReadAllLines("/proc/meminfo").First(Function(l) l.StartsWith(name & ":"))
        Return (CLng(field.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)(1)) \ 1024).ToString("#,0") & " MB"
    End Function

    Sub Main()
        Dim osName As String = Environment.OSVersion.Platform.ToString()
        If File.Exists("/etc/os-release") Then
            osName = File.ReadAllLines("/etc/os-release").Where(Function(l) l.StartsWith("PRETTY_NAME=")).Select(Function(l) l.Substring(12).Trim(""""c)).DefaultIfEmpty(osName).First()
        End If
        Dim uptime As Double = Double.Parse(File.ReadAllText("/proc/uptime").Split(" "c)(0), Globalization.CultureInfo.InvariantCulture)
        Console.Write(vbCrLf)
        Line("Host Name", Environment.MachineName)
        Line("OS Name", osName)
        Line("OS Version", Environment.OSVersion.Version.ToString())
        Line("Registered Owner", Environment.UserName)
        Line("System Boot Time", Now.AddSeconds(-uptime).ToString("yyyy-MM-dd, HH:mm:ss"))
        Line("Processor(s)", Environment.ProcessorCount & " Processor(s) Installed.")
        Line("Total Physical Memory", MemoryMB("MemTotal"))
        Line("Available Physical Memory", MemoryMB("MemAvailable"))
    End Sub
End Module

Imports System.Reflection
Imports System.Xml
Imports Microsoft.Win32

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The stand-in Windows host for the tests: a fresh copy of the registry seed, an empty event log
''' and a new Windows folder for each test, and an answerer for the message boxes the forms show.
''' The test script sets MONO_REGISTRY_PATH, HOME, MONO_EVENTLOG_TYPE and MONO_IOMAP.
''' </summary>
Module Host
    Public ReadOnly Repo As String = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(GetType(Host).Assembly.Location), "..", "..", "..", ".."))
    ''' <summary>The texts of the message boxes shown since the last Reset, in order.</summary>
    Public Shown As New List(Of String)
    Private answers As New Queue(Of DialogResult)
    Private WithEvents boxTimer As Timer
    ''' <summary>The seed's folder for each registry root.</summary>
    Private ReadOnly Hives As New Dictionary(Of String, RegistryKey) From {
        {"LocalMachine", Registry.LocalMachine}, {"ClassesRoot", Registry.ClassesRoot}, {"CurrentUser", Registry.CurrentUser}}
    ''' <summary>The folder that holds the test's Windows folder and TEMP folder.</summary>
    Private root As String

    ''' <summary>Closes every window, reseeds the registry, empties the event log and makes a new
    ''' Windows folder, which it returns, and a new TEMP folder.</summary>
    Public Function Reset() As String
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            f.Dispose()
        Next
        ' The forms' fonts and brushes are freed here, while this thread waits: libgdiplus frees
        ' them unsafely when the finalizer runs beside drawing.
        GC.Collect()
        GC.WaitForPendingFinalizers()
        Shown.Clear()
        answers.Clear()
        For Each hive As KeyValuePair(Of String, RegistryKey) In Hives
            Dim root As RegistryKey = hive.Value
            For Each name As String In root.GetSubKeyNames()
                root.DeleteSubKeyTree(name)
            Next
            Dim seed As String = Path.Combine(Repo, "stubs", "registry", hive.Key)
            For Each file As String In Directory.GetFiles(seed, "values.xml", SearchOption.AllDirectories)
                Dim key As RegistryKey = root.CreateSubKey(Path.GetDirectoryName(file).Substring(seed.Length + 1).Replace("/", "\"))
                Dim doc As New XmlDocument
                doc.Load(file)
                For Each v As XmlElement In doc.DocumentElement.ChildNodes.OfType(Of XmlElement)()
                    Select Case v.GetAttribute("type")
                        Case "int" : key.SetValue(v.GetAttribute("name"), CInt(v.InnerText), RegistryValueKind.DWord)
                        Case "bytearray" : key.SetValue(v.GetAttribute("name"), Convert.FromBase64String(v.InnerText), RegistryValueKind.Binary)
                        Case Else : key.SetValue(v.GetAttribute("name"), v.InnerText, RegistryValueKind.String)
                    End Select
                Next
                key.Close()
            Next
        Next
        Dim log As String = EventLogDir()
        If Directory.Exists(log) Then Directory.Delete(log, True)
        If root IsNot Nothing AndAlso Directory.Exists(root) Then Directory.Delete(root, True)
        root = Path.Combine(Path.GetTempPath(), "ws2003-host-" & Guid.NewGuid().ToString("N"))
        Dim windir As String = Path.Combine(root, "windows")
        ' As on Windows: msconfig in the Help Center's folder, and the user's TEMP folder.
        Dim binaries As String = Directory.CreateDirectory(Path.Combine(windir, "PCHEALTH", "HELPCTR", "Binaries")).FullName
        File.Copy(Path.Combine(Repo, "stubs", "bin", "msconfig.exe"), Path.Combine(binaries, "msconfig.exe"))
        Environment.SetEnvironmentVariable("windir", windir)
        Environment.SetEnvironmentVariable("TEMP", Directory.CreateDirectory(Path.Combine(root, "temp")).FullName)
        File.Delete(Environment.GetEnvironmentVariable("WS2003_STARTED"))
        Return windir
    End Function

    Public Function EventLogDir() As String
        Return Environment.GetEnvironmentVariable("MONO_EVENTLOG_TYPE").Substring("local:".Length)
    End Function

    ''' <summary>The text of every event-log entry written since the last Reset.</summary>
    Public Function LogEntries() As String()
        If Not Directory.Exists(EventLogDir()) Then Return New String() {}
        Return Directory.GetFiles(EventLogDir(), "*.log", SearchOption.AllDirectories).Select(Function(f) File.ReadAllText(f)).ToArray()
    End Function

    ''' <summary>Answers the next message boxes, in order, with these results; a box beyond them
    ''' gets OK. Each box's text is added to Shown.</summary>
    Public Sub Answer(ByVal ParamArray results() As DialogResult)
        For Each r As DialogResult In results
            answers.Enqueue(r)
        Next
        If boxTimer Is Nothing Then boxTimer = New Timer With {.Interval = 50}
        boxTimer.Start()
    End Sub

    Private Sub boxTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles boxTimer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                Shown.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)))
                f.DialogResult = If(answers.Count > 0, answers.Dequeue(), DialogResult.OK)
            End If
        Next
    End Sub

    ''' <summary>Clicks a control the way the user does, raising its Click event.</summary>
    Public Sub Click(ByVal c As Control)
        c.GetType().GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, New Object() {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    ''' <summary>The form of this type that is open, or Nothing.</summary>
    Public Function OpenForm(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().FirstOrDefault()
    End Function
    ''' <summary>Starts the main menu (or takes the open one), clicks a tile and returns the
    ''' window of this type that is then open.</summary>
    Public Function OpenFromMenu(Of T As Form)(ByVal tile As Func(Of frmMain, PictureBox)) As T
        Dim main As frmMain = OpenForm(Of frmMain)()
        If main Is Nothing Then
            main = New frmMain
            main.Show()
        End If
        Click(tile(main))
        Return OpenForm(Of T)()
    End Function

    Public Function ReadValue(ByVal key As RegistryKey, ByVal subkey As String, ByVal name As String) As Object
        Using k As RegistryKey = key.OpenSubKey(subkey)
            Return k.GetValue(name)
        End Using
    End Function
    ''' <summary>Clicks a link label's first link, raising its LinkClicked event.</summary>
    Public Sub ClickLink(ByVal link As LinkLabel)
        link.GetType().GetMethod("OnLinkClicked", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(link, New Object() {New LinkLabelLinkClickedEventArgs(link.Links(0))})
        Application.DoEvents()
    End Sub

    ''' <summary>Confirms a file dialog with this file name, raising its FileOk event.</summary>
    Public Sub ChooseFile(ByVal dialog As FileDialog, ByVal name As String)
        dialog.FileName = name
        dialog.GetType().GetMethod("OnFileOk", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(dialog, New Object() {New ComponentModel.CancelEventArgs()})
    End Sub
End Module

''' <summary>A test on a fresh stand-in host: Host.Reset before the test and after it.</summary>
Public MustInherit Class HostTest
    Implements IDisposable
    ''' <summary>The test's new Windows folder.</summary>
    Protected ReadOnly windir As String = Host.Reset()

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        Host.Reset()
    End Sub
End Class

Module Programs
    ''' <summary>Waits up to ten seconds for a stand-in program to note that it was started with
    ''' this line (stubs/programs), and tells whether it was. The notes are then cleared, so that
    ''' the next start is awaited on its own.</summary>
    Public Function Started(ByVal line As String) As Boolean
        Dim log As String = Environment.GetEnvironmentVariable("WS2003_STARTED")
        For i As Integer = 1 To 100
            If File.Exists(log) AndAlso File.ReadAllLines(log).Contains(line) Then
                File.Delete(log)
                Return True
            End If
            Threading.Thread.Sleep(100)
        Next
        Return False
    End Function
End Module

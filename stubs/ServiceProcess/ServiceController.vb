' Stand-in for the Windows service control manager, which Mono leaves unimplemented on Linux.
' It reads what Windows keeps in the registry: each subkey of
' HKLM\SYSTEM\CurrentControlSet\Services is a service or a driver, with its DisplayName, Type and
' Start values. Only the members that the program calls.
Imports Microsoft.Win32

Namespace System.ServiceProcess

    Public Enum ServiceControllerStatus
        Stopped = 1
        StartPending = 2
        StopPending = 3
        Running = 4
        ContinuePending = 5
        PausePending = 6
        Paused = 7
    End Enum

    <Flags()>
    Public Enum ServiceType
        KernelDriver = 1
        FileSystemDriver = 2
        Adapter = 4
        RecognizerDriver = 8
        Win32OwnProcess = 16
        Win32ShareProcess = 32
        InteractiveProcess = 256
    End Enum

    Public Class ServiceController
        Private Const ServicesKey As String = "SYSTEM\CurrentControlSet\Services"
        ''' <summary>The services stopped by this program since it started.</summary>
        Private Shared ReadOnly stopped As New Generic.HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        Private name As String

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String)
            Me.name = name
        End Sub

        Public Property ServiceName() As String
            Get
                Return name
            End Get
            Set(ByVal value As String)
                name = value
            End Set
        End Property

        Private Function Value(ByVal valueName As String) As Object
            Using key As RegistryKey = Registry.LocalMachine.OpenSubKey(ServicesKey & "\" & name)
                If key Is Nothing Then Throw New InvalidOperationException("Service " & name & " was not found on computer '.'.")
                Return key.GetValue(valueName)
            End Using
        End Function

        Public ReadOnly Property DisplayName() As String
            Get
                Dim d As Object = Value("DisplayName")
                Return If(d Is Nothing, name, CStr(d))
            End Get
        End Property

        ''' <summary>Running when the service starts with the system (Start 0, 1 or 2) and this
        ''' program has not stopped it; Stopped otherwise.</summary>
        Public ReadOnly Property Status() As ServiceControllerStatus
            Get
                Dim start As Integer = Convert.ToInt32(If(Value("Start"), 4))
                If start <= 2 AndAlso Not stopped.Contains(name) Then Return ServiceControllerStatus.Running
                Return ServiceControllerStatus.Stopped
            End Get
        End Property

        Public ReadOnly Property ServiceType() As ServiceType
            Get
                Return CType(Convert.ToInt32(If(Value("Type"), 0)), ServiceType)
            End Get
        End Property

        Public Sub [Stop]()
            Value("Start")
            stopped.Add(name)
        End Sub

        ''' <summary>Waits until the service has this status; past the timeout it throws.</summary>
        Public Sub WaitForStatus(ByVal desiredStatus As ServiceControllerStatus, ByVal timeout As TimeSpan)
            Dim ends As DateTime = DateTime.Now + timeout
            While Status <> desiredStatus
                If DateTime.Now >= ends Then Throw New System.TimeoutException("Time out has expired and the operation has not been completed.")
                Threading.Thread.Sleep(250)
            End While
        End Sub

        Public Sub Close()
        End Sub

        ''' <summary>The Win32 services.</summary>
        Public Shared Function GetServices() As ServiceController()
            Return Find(ServiceType.Win32OwnProcess Or ServiceType.Win32ShareProcess)
        End Function

        ''' <summary>The kernel and file-system drivers.</summary>
        Public Shared Function GetDevices() As ServiceController()
            Return Find(ServiceType.KernelDriver Or ServiceType.FileSystemDriver)
        End Function

        Private Shared Function Find(ByVal types As ServiceType) As ServiceController()
            Dim found As New Generic.List(Of ServiceController)
            Using services As RegistryKey = Registry.LocalMachine.OpenSubKey(ServicesKey)
                Dim names As String() = services.GetSubKeyNames()
                ' In the order Windows lists them, that of the registry's subkeys: by character
                ' code, ignoring case ("a-c" before "ab").
                Array.Sort(names, StringComparer.OrdinalIgnoreCase)
                For Each subkey As String In names
                    Dim sc As New ServiceController(subkey)
                    If (sc.ServiceType And types) <> 0 Then found.Add(sc)
                Next
            End Using
            Return found.ToArray()
        End Function
    End Class

End Namespace

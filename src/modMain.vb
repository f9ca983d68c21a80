' Holds program-wide helpers and shared state: window-open flags, a Win32 memory query that fills
' the shared minfo buffer, and wrappers that read, write and delete registry values under the
' local-machine or current-user root. It also holds an event-log writer and INI read and write
' through the Windows profile APIs. The registry wrappers pick the root from a text argument,
' where an empty string means the local machine, and each catches its own exceptions so callers
' carry on after a failure.
Option Strict Off
Option Explicit On
Module modMain
	
	
	
	Public IsfrmSet2ACT As Boolean '检测Set2窗体是否打开
	Public IsfrmJfAct As Boolean '检测界面对话框是否激活
	Public IsASetAct As Boolean '检测界面对话框是否激活
	Public IsFrmProAct As Boolean
	Public IsFrmClearAct As Boolean
	Public IsFrmInfoAct As Boolean
	
	''' <summary>
	''' Default text passed to GetPrivateProfileString. ReadIni resets it to an empty string, so a
	''' missing key reads back as empty.
	''' </summary>
	Private lpDefault As String
	
    ''' <summary>
    ''' Fills the structure passed by reference; callers pass the shared minfo and then read
    ''' dwTotalPhys from it.
    ''' </summary>
    Public Declare Sub GlobalMemoryStatus Lib "kernel32" (ByRef lpBuffer As MEMORYSTATUS)

    Private Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    Private Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' Shared buffer that each GlobalMemoryStatus call overwrites, so it holds only the most recent
    ''' result.
    ''' </summary>
    Public minfo As MEMORYSTATUS

    Public Structure MEMORYSTATUS
        Public dwLength As Integer
        Public dwMemoryLoad As Integer
        Public dwTotalPhys As Integer
        Public dwAvailPhys As Integer
        Public dwTotalPageFile As Integer
        Public dwAvailPageFile As Integer
        Public dwTotalVirtual As Integer
        Public dwAvailVirtual As Integer
    End Structure


    ''' <summary>
    ''' Returns Object because no type is declared. The result is the stored value, Nothing when the
    ''' key exists but the value does not, an empty string for an unknown root name, or "None" when
    ''' opening or reading throws. A missing subkey makes OpenSubKey return Nothing, and the call on
    ''' it throws. Oerr is only ever set to True here, so callers must start it as False.
    ''' </summary>
    Public Function ReadReg(ByVal x As String, ByVal xSubkey As String, ByVal xName As String, Optional ByRef Oerr As Boolean = False)
        '读取注册表，并返回一个变量，x为主键,包括LocalMachine ,CurrentUser,省略默认为LocalMachine
        Try
            Select Case x
                Case ""
                    ReadReg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(xSubkey).GetValue(xName)
                Case "CurrentUser"
                    ReadReg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(xSubkey).GetValue(xName)
                Case "LocalMachine"
                    ReadReg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(xSubkey).GetValue(xName)
                Case Else
                    ReadReg = ""
            End Select
        Catch
            Err.Clear()
            Oerr = True '读取失败
            ReadReg = "None"
        End Try
    End Function

    ''' <summary>
    ''' Keys are never created, so the subkey must already exist. An unknown x writes nothing.
    ''' Failures are swallowed; the result is True when the value was written, False when not.
    ''' </summary>
    Public Function SaveReg(ByVal x As String, ByVal xSubkey As String, ByVal xName As String, ByVal xValue As Object)
        '保存注册表，xValue为保存的值，x为主键,包括LocalMachine,CurrentUser,省略默认为LocalMachine
        Try
            Select Case x
                Case ""
                    ' OpenSubKey with True asks for write access; a missing subkey returns
                    ' Nothing, and the call on it throws into the Catch. SetValue picks the value
                    ' kind from xValue's type: an Integer becomes a DWORD, while a String or
                    ' Double is stored as text.
                    Microsoft.Win32.Registry.LocalMachine.OpenSubKey(xSubkey, True).SetValue(xName, xValue)
                Case "CurrentUser"
                    Microsoft.Win32.Registry.CurrentUser.OpenSubKey(xSubkey, True).SetValue(xName, xValue)
                Case "LocalMachine"
                    Microsoft.Win32.Registry.LocalMachine.OpenSubKey(xSubkey, True).SetValue(xName, xValue)
                Case Else
                    Return False
            End Select
            Return True
        Catch
            Err.Clear()
            '保存失败则返回
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Deleting with False means a missing value is not an error. A missing subkey or denied access
    ''' throws and is swallowed, an unknown root does nothing, and no value is returned.
    ''' </summary>
    Public Function DelRegValue(ByVal x As String, ByVal xSubkey As String, ByVal xName As String)
        '删除指定注册表的值
        Try
            Select Case x
                Case ""
                    Microsoft.Win32.Registry.LocalMachine.OpenSubKey(xSubkey, True).DeleteValue(xName, False)
                Case "CurrentUser"
                    Microsoft.Win32.Registry.CurrentUser.OpenSubKey(xSubkey, True).DeleteValue(xName, False)
                Case "LocalMachine"
                    Microsoft.Win32.Registry.LocalMachine.OpenSubKey(xSubkey, True).DeleteValue(xName, False)
            End Select
        Catch ex As Exception
            Err.Clear()
        End Try
    End Function

    ''' <summary>
    ''' Registers the event source on first use, then writes the message prefixed by the current
    ''' date and time. The event ID is random, from 0 to 1023.
    ''' </summary>
    Public Function WriteLog(ByVal LogMsg As String, Optional ByVal LogType As EventLogEntryType = EventLogEntryType.Information)
        '写入日志，支持4种消息类型

        Dim EventId As Integer = Int(Rnd() * 1024)

        '以前是否已经注册日志，注册则不重复 
        If Not EventLog.SourceExists("2003set2") Then
            '注册一个日志源
            EventLog.CreateEventSource("2003set2", "Win2003设置工具日志")
        End If
        '写日志记录 
        EventLog.WriteEntry("2003Set2", "触发时间" & Now.ToLongDateString & Now.ToLongTimeString & vbCrLf & LogMsg, LogType, EventId)


    End Function

    Public Function ReadIni(ByVal ApplicationName As String, ByVal KeyName As String, ByVal lpFileName As String) As String
        '读取INI
        lpDefault = ""
        '通过下面代码把字符串长度定为256个字符 
        Dim RetStr As String
        ' LSet pads the unset string to 256 spaces, and that length is passed as nSize, so longer
        ' values come back cut off.
        RetStr = LSet(RetStr, 256)
        GetPrivateProfileString(ApplicationName, KeyName, lpDefault, RetStr, Len(RetStr), lpFileName)
        ' The API writes a text ending in vbNullChar, so only the part before it is kept; a missing
        ' key gives "".
        ReadIni = Left(RetStr, InStr(RetStr, vbNullChar) - 1)
        Exit Function
    End Function

    ''' <summary>
    ''' Passes straight to WritePrivateProfileString and discards its result, so a failed write is
    ''' not reported to the caller.
    ''' </summary>
    Public Function SaveIni(ByVal xAppName As String, ByVal xKeyName As String, ByVal xValue As String, ByVal xFileName As String)
        '写入INI
        WritePrivateProfileString(xAppName, xKeyName, xValue, xFileName)
    End Function

End Module

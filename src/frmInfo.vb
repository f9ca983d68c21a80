' Runs systeminfo.exe on a separate thread when the form loads and shows its output in a text box,
' from which the user can save it to a file. Load sets IsFrmInfoAct true and Closing sets it
' false. Load puts a waiting message in the box before starting the thread, and the thread passes
' the output to ShowInfo on the window's thread, which replaces that message with the trimmed
' text.
Imports System.ComponentModel
Imports Microsoft.VisualBasic

Imports System.Threading
Public Class frmInfo

#Region " Windows 窗体设计器生成的代码 "

    Private Sub txtInfo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInfo.KeyPress
        ' Marking every key press handled stops typed characters from reaching the box.
        e.Handled = True
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        ' With Wait set to False, Shell returns as soon as msinfo32 starts, so this form stays
        ' usable.
        Shell(System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonProgramFiles) & "\Microsoft Shared\MSInfo\msinfo32.exe", AppWinStyle.NormalFocus, False, -1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
#End Region
    Private Sub frmInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        IsFrmInfoAct = True
        ' The thread is started only after the waiting text is set.
        Dim NewTh As New Thread(AddressOf LoadInfo)
        txtInfo.Text = "正在读取系统信息，请稍候......"
        Label1.Text &= vbCrLf & "要获得更全面的系统信息，请使用Sandra、AIDA32等专业软件。"
        NewTh.Start()
    End Sub

    Private Sub frmInfo_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        IsFrmInfoAct = False
    End Sub

    Private Sub LoadInfo()
        Dim procSysinfo As New Process
        procSysinfo.StartInfo.FileName = "systeminfo.exe"
        procSysinfo.StartInfo.UseShellExecute = False
        procSysinfo.StartInfo.RedirectStandardInput = True
        procSysinfo.StartInfo.RedirectStandardOutput = True
        procSysinfo.StartInfo.RedirectStandardError = True
        procSysinfo.StartInfo.CreateNoWindow = True
        procSysinfo.Start()

        ' ReadToEnd blocks until systeminfo closes its output, which is why this runs on its own
        ' thread. The text box is set on the window's thread.
        Try
            txtInfo.Invoke(New Action(Of String)(AddressOf ShowInfo), procSysinfo.StandardOutput.ReadToEnd())
        Catch ex As InvalidOperationException
            ' The window was closed before systeminfo ended: there is no text box left to fill.
        End Try
        ' Frees the process handle and its redirected streams.
        procSysinfo.Close()
    End Sub

    ''' <summary>Shows systeminfo's output without its first and last line.</summary>
    Private Sub ShowInfo(ByVal output As String)
        Dim i As Integer, str As String
        txtInfo.Text = output
        For i = 1 To txtInfo.Lines.Length - 2
            If i <> txtInfo.Lines.Length - 2 Then
                str &= txtInfo.Lines(i) & vbCrLf
            Else
                str &= txtInfo.Lines(i)
            End If
        Next
        txtInfo.Text = str
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        sfdInfo.Title = "输出信息到文本文件"
        sfdInfo.Filter = "文本文档(*.txt)|*.txt|所有文件(*.*)|*.*"
        sfdInfo.ShowDialog()
    End Sub

    ''' <summary>
    ''' FileOk fires only after the user confirms a file name.
    ''' </summary>
    Private Sub sfdInfo_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles sfdInfo.FileOk
        Dim i As Integer
        i = FreeFile()
        ' Output mode replaces any existing content of the chosen file.
        FileOpen(i, sfdInfo.FileName, OpenMode.Output, OpenAccess.Write)
        Print(i, txtInfo.Text)
        FileClose(i)
    End Sub

End Class

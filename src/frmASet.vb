' Edits four areas of Windows personalization from one form: a console banner kept as the batch
' file me.cmd under windir and hooked in through the Command Processor AutoRun value, the Winlogon
' prompt and legal notice values, the OEM system details held in the registry and in oeminfo.ini
' and oemlogo.bmp in the system directory, and special folder paths plus three Explorer and
' desktop switches. On load each area is read into its controls in turn, and each tab's save
' button writes its own area back through the ReadReg, SaveReg, ReadIni and SaveIni helpers.
' ReadReg's result "None" is treated throughout as a missing value. The private haveOemPic flag
' links the OEM picture box to whether a save copies or deletes the logo, and the shared IsASetAct
' flag stays True from load until the form closes.
Imports System.IO
Public Class frmASet

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' True while PicOem shows a real logo, either the existing oemlogo.bmp or a file picked in
    ''' ofdOem; False while it shows the bundled images\oem.bmp placeholder. butOemSave deletes the
    ''' system logo when this is False, and copies the picked file only when it is True and a file
    ''' name was chosen.
    ''' </summary>
    Private haveOemPic As Boolean

    ''' <summary>
    ''' Reads every tab from the registry, files and ini before the form is shown. The four loaders
    ''' are independent of one another, and the order only decides which one runs before a failure.
    ''' </summary>
    Private Sub frmASet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "个性化设置---Windows Server 2003设置工具V1.20"
        IsASetAct = True
        Call loadCmd()
        Call LoadLogon()
        Call LoadOem()
        Call LoadDesk()
        Call WriteLog("系统个性化设置程序启动成功。", EventLogEntryType.Information)
    End Sub

    Private Sub frmASet_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        IsASetAct = False
    End Sub

    ''' <summary>
    ''' Saves the banner and then opens a new cmd window, which runs AutoRun and so shows the saved
    ''' banner. cmd.exe still opens when SaveCmd returns early after No or Cancel, and then shows
    ''' whatever AutoRun held before.
    ''' </summary>
    Private Sub butCmdPv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCmdPv.Click
        Call PrbCmdAct()
        Call SaveCmd()
        Call Shell("cmd.exe", AppWinStyle.NormalFocus)
    End Sub

    ''' <summary>
    ''' Puts back the same default banner that loadCmd uses when me.cmd is missing. The %username%,
    ''' %date% and %time% parts stay as text here and are expanded by cmd only when the echo lines
    ''' run.
    ''' </summary>
    Private Sub butCmdLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCmdLoad.Click
        TxtCmd.Text = ""
        TxtCmd.Text = "Windows Server 2003 示例工作室专用版" & vbCrLf
        TxtCmd.Text += "(C)版权所有 1999-2005 示例工作室" & vbCrLf
        TxtCmd.Text += "E-Mail:studio@mail.example" & vbCrLf
        TxtCmd.Text += "当前用户：%username%" & vbCrLf
        TxtCmd.Text += "当前日期：%date% %time%"
        Call PrbCmdAct()
    End Sub

    ''' <summary>
    ''' Rebuilds the banner text from windir\me.cmd by undoing the format SaveCmd writes, then sets
    ''' the AutoRun checkbox and fills the variable list. On Error Resume Next means a read failure
    ''' part way leaves whatever lines were added before it.
    ''' </summary>
    Private Sub loadCmd()
        On Error Resume Next
        Dim iFiles As Integer     '文件捕捉变量
        Dim txt As New FileInfo(Environment.GetEnvironmentVariable("windir") & "\me.cmd")
        Dim line As String        '文件内容缓冲区
        If txt.Exists = False Then    '如果文件不存在，输出一些默认的文件
            TxtCmd.Text = "Windows Server 2003 示例工作室专用版" & vbCrLf
            TxtCmd.Text += "(C)版权所有 1999-2005 示例工作室" & vbCrLf
            TxtCmd.Text += "E-Mail:studio@mail.example" & vbCrLf
            TxtCmd.Text += "当前用户：%username%" & vbCrLf
            TxtCmd.Text += "当前日期：%date% %time%"
        Else                     '如果存在，进行分析处理，捕捉自己需要的操作
            ' FreeFile returns a file number that is not in use, for the classic FileOpen,
            ' LineInput and FileClose calls.
            iFiles = FreeFile()
            FileOpen(iFiles, Environment.GetEnvironmentVariable("windir") & "\me.cmd", OpenMode.Input)
            Do While Not EOF(iFiles)
                line = LineInput(iFiles)
                ' Only exact matches are dropped, so "@ECHO OFF" or a line with trailing spaces
                ' passes on to the echo check.
                Select Case line
                    Case "@echo off"
                        line = ""
                    Case "cls"
                        line = ""
                    Case "@echo on"
                        line = ""
                    Case Else
                        ' A line of four or more characters that does not begin with "echo" is
                        ' kept unchanged.
                        If line.Length < 4 Then line = ""
                        ' Strips exactly the "echo " prefix that SaveCmd writes, and the ^ before
                        ' each character it escaped, so the banner survives a save and reload. For
                        ' example, "echo 当前用户：%username%" becomes "当前用户：%username%".
                        If line.Substring(0, 4) = "echo" Then line = System.Text.RegularExpressions.Regex.Replace(line.Substring(5, line.Length - 5), "\^(.)", "$1")
                End Select
                ' Each kept line gets its own CRLF, so the box ends with a trailing line break;
                ' SaveCmd skips that blank last line.
                If Not (line = "") Then TxtCmd.Text += line & vbCrLf
            Loop
            FileClose(iFiles)
        End If
        Dim oDat As Object
        ' Any AutoRun value except "None" or empty checks the box, even one that points at some
        ' other script than me.cmd.
        oDat = ReadReg("", "SOFTWARE\Microsoft\Command Processor", "AutoRun", False)
        If oDat = "None" Or oDat = "" Then
            CheckBox1.Checked = False
        Else
            CheckBox1.Checked = True
        End If
        ' These are cmd variable names that butCmdInsert appends as literal text; cmd expands them
        ' each time the banner runs.
        cmbCMD.Items.Add("%systemroot%")
        cmbCMD.Items.Add("%windir%")
        cmbCMD.Items.Add("%date%")
        cmbCMD.Items.Add("%time%")
        cmbCMD.Items.Add("%temp%")
        cmbCMD.Items.Add("%OS%")
        cmbCMD.Items.Add("%username%")
        cmbCMD.Items.Add("%userdomain%")
        cmbCMD.Items.Add("%USERPROFILE%")
    End Sub

    ''' <summary>
    ''' Asks for confirmation when AutoRun is off or the text is empty, then points AutoRun at
    ''' me.cmd and rewrites the whole file from TxtCmd. The registry value keeps %systemroot%
    ''' unexpanded, and cmd expands it at each start.
    ''' </summary>
    Private Sub SaveCmd()
        On Error Resume Next
        ' Yes goes on and turns the checkbox on below; No leaves both the registry and the file
        ' untouched.
        If Not CheckBox1.Checked Then
            Dim selected As DialogResult
            selected = MessageBox.Show("您没有启用自定义控制台界面，必须启用才能预览。" & vbCrLf + "您要启用这个功能吗？", "提示", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If selected = DialogResult.No Then Exit Sub
        End If
        Dim selected2 As DialogResult
        ' OK here writes a file holding only @echo off, cls and @echo on, which clears the screen
        ' and prints nothing.
        If TxtCmd.Text = "" Then
            selected2 = MessageBox.Show("您的自定义信息好像输入的太少？可能会影响到最终的显示效果。" & vbCrLf + "您确定要这么做吗？", "提示", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
            If selected2 = DialogResult.Cancel Then Exit Sub
        End If
        CheckBox1.Checked = True
        SaveReg("", "SOFTWARE\Microsoft\Command Processor", "AutoRun", "%systemroot%\me.cmd")
        ' script starts as Nothing, which VB string concatenation treats as an empty string.
        Dim script As String
        ' @echo off comes first so that the echo commands are not printed themselves, and cls
        ' clears what cmd printed before AutoRun ran.
        script += ("@echo off" & vbCrLf)
        script += "cls" & vbCrLf
        Dim i As Integer
        For i = 0 To TxtCmd.Lines.Length - 1
            ' Blank lines are skipped, because a bare "echo" prints cmd's echo state instead of an
            ' empty line. cmd's ^, &, |, < and > are escaped with ^ so that echo prints them.
            If Trim(TxtCmd.Lines(i).ToString) = "" Then Continue For
            ' Carets are doubled before the other characters are escaped; in the other order the
            ' carets just added would be doubled too. For example "A & B" becomes "echo A ^& B",
            ' and "x^y" becomes "echo x^^y".
            script += "echo " & TxtCmd.Lines(i).Replace("^", "^^").Replace("&", "^&").Replace("|", "^|").Replace("<", "^<").Replace(">", "^>") + vbCrLf
        Next i
        ' Turns command echo back on for the interactive session that follows. No CRLF is added
        ' after it.
        script += "@echo on"
        Dim ifiles As Integer
        ifiles = FreeFile()
        Dim txt As New FileInfo(Environment.GetEnvironmentVariable("windir") + "\me.cmd")
        ' The previous save left the file Hidden, and opening a hidden file to overwrite it fails,
        ' so its attributes are reset first.
        If txt.Exists Then
            txt.Attributes = FileAttributes.Normal
        End If
        FileOpen(ifiles, Environment.GetEnvironmentVariable("windir") & "\me.cmd", OpenMode.Output)
        ' Print writes the string without adding a line break of its own.
        Print(ifiles, script)
        FileClose(ifiles)
        txt = New FileInfo(Environment.GetEnvironmentVariable("windir") & "\me.cmd")
        ' Setting Attributes to Hidden replaces every other attribute on the file.
        txt.Attributes = FileAttributes.Hidden
        ' Under On Error Resume Next every failed step above is passed over. Any error that
        ' occurred during the save shows up only here, and the success line is logged only
        ' without one.
        If Err.Number > 0 Then
            Call WriteLog("系统个性化程序在保存个性化控制台界面的时候发生了一个错误。" & vbCrLf + Err.Description, EventLogEntryType.Error)
        Else
            Call WriteLog("系统个性化程序成功的保存了您的个性化控制台界面设置！", EventLogEntryType.Information)
        End If
    End Sub

    Private Sub butCmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCmdSave.Click
        Call PrbCmdAct()
        Call SaveCmd()
    End Sub

    Private Sub butcmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butcmdExit.Click
        Me.Close()
    End Sub

    Private Sub butCmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCmdClear.Click
        TxtCmd.Text = ""
    End Sub

    ''' <summary>
    ''' Appends at the end of the text, not at the caret, and adds no space or line break.
    ''' </summary>
    Private Sub butCmdInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCmdInsert.Click
        TxtCmd.Text += cmbCMD.Text
    End Sub

    ''' <summary>
    ''' Steps the progress bar from 0 to 1000 on the UI thread as a visual only; it tracks no work.
    ''' prbCmd.Maximum must be at least 1000, or setting Value past it raises an error.
    ''' </summary>
    Private Sub PrbCmdAct()
        prbCmd.Value = 0
        prbCmd.Visible = True
        Dim i As Integer
        For i = 0 To 999
            prbCmd.Value += 1
        Next
        prbCmd.Visible = False
    End Sub

    '登录设置
    Private Sub LoadLogon()
        ' A value of "None" leaves the box with the text it already had.
        Dim objDat As Object
        objDat = ReadReg("", "SOFTWARE\Microsoft\Windows NT\CurrentVersion\Winlogon", "Logonprompt", False)
        If CStr(objDat) <> "None" Then txtLogon.Text = CStr(objDat)
        objDat = ReadReg("", "SOFTWARE\Microsoft\Windows NT\CurrentVersion\Winlogon", "LegalNoticeCaption", False)
        If CStr(objDat) <> "None" Then txtCaption.Text = CStr(objDat)
        objDat = ReadReg("", "SOFTWARE\Microsoft\Windows NT\CurrentVersion\Winlogon", "LegalNoticeText", False)
        If CStr(objDat) <> "None" Then txtLoInfo.Text = CStr(objDat)
    End Sub

    Private Sub ButLogonClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButLogonClear.Click
        txtLogon.Text = ""
        txtCaption.Text = ""
        txtLoInfo.Text = ""
    End Sub

    Private Sub butLogonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butLogonExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes all three values, empty ones included. SaveReg's results are not checked here, so the
    ''' success message and log entry appear in every case.
    ''' </summary>
    Private Sub butLogonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butLogonSave.Click
        Call SaveReg("", "SOFTWARE\Microsoft\Windows NT\CurrentVersion\Winlogon", "Logonprompt", txtLogon.Text)
        Call SaveReg("", "SOFTWARE\Microsoft\Windows NT\CurrentVersion\Winlogon", "LegalNoticeCaption", txtCaption.Text)
        Call SaveReg("", "SOFTWARE\Microsoft\Windows NT\CurrentVersion\Winlogon", "LegalNoticeText", txtLoInfo.Text)
        Call MessageBox.Show("系统个性化程序成功的保存了您的登录对话框设置！您再次登录系统时就可以看到效果了！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Call WriteLog("系统个性化程序成功的保存了您的登录对话框设置", EventLogEntryType.Information)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Only shows a message; no preview is made, and the button chosen in the box is ignored.
        Call MessageBox.Show("我晕，你竟然能点击到这个按钮？不过遗憾的是我还是无法为你提供预览服务！", "好像有人作弊", MessageBoxButtons.AbortRetryIgnore, MessageBoxIcon.Error)
    End Sub

    Private Sub LoadOem()
        ' The four registry values go straight into their boxes, and butOemSave requires all four
        ' to be non-empty before it saves.
        txtOEMSys.Text = ReadReg("", "SOFTWARE\Microsoft\Windows NT\CurrentVersion", "ProductName", False)
        txtOemUser.Text = ReadReg("", "SOFTWARE\Microsoft\Windows NT\CurrentVersion", "RegisteredOwner", False)
        txtOemORG.Text = ReadReg("", "SOFTWARE\Microsoft\Windows NT\CurrentVersion", "RegisteredOrganization", False)
        txtOemLk.Text = ReadReg("", "SOFTWARE\Microsoft\Windows NT\CurrentVersion", "ProductId", False)
        txtOem.Text = ReadIni("General", "Model", Environment.SystemDirectory & "\oeminfo.ini")
        txtOemAdd.Text = ReadIni("General", "Manufacturer", Environment.SystemDirectory & "\oeminfo.ini")
        ' These exact prompt strings are what butOemSave compares against before writing.
        If Trim(txtOem.Text) = "" Then txtOem.Text = "请输入OEM厂商名称"
        If Trim(txtOemAdd.Text) = "" Then txtOemAdd.Text = "请输入OEM厂商地址"
        txtOemInfo.Text = ""
        Dim i As Integer, st As String
        ' Only Line1 to Line5 are read. Lines of one character are dropped as well as empty ones,
        ' so a line holding just "A" is not shown.
        For i = 1 To 5
            st = Trim(ReadIni("Support Information", "Line" & i, Environment.SystemDirectory & "\oeminfo.ini"))
            If st.Length > 1 Then
                txtOemInfo.Text += st
                txtOemInfo.Text += vbCrLf
            End If
        Next
        If Trim(txtOemInfo.Text) = "" Then txtOemInfo.Text = "请在这里输入OEM信息"
        Dim f1 As New FileInfo(Environment.SystemDirectory & "\oemlogo.bmp")
        If f1.Exists Then
            ' The file path to the system logo is also where butOemSave copies a newly picked
            ' image.
            ' Read into memory, so the file is not held open and a save can replace or delete it.
            PicOem.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(Environment.SystemDirectory & "\oemlogo.bmp")), True)
            haveOemPic = True
        Else
            ' Image.FromFile keeps the placeholder file open for as long as the image is shown.
            PicOem.Image = Image.FromFile(Application.StartupPath & "\images\oem.bmp")
            haveOemPic = False
        End If
    End Sub

    Private Sub butOemSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOemSave.Click
        On Error Resume Next
        ' Only the four registry boxes are required; the model, manufacturer and support text may
        ' be empty.
        If Trim(txtOEMSys.Text) = "" Or Trim(txtOemUser.Text) = "" Or Trim(txtOemORG.Text) = "" Or Trim(txtOemLk.Text) = "" Then
            Call MessageBox.Show("对不起！[系统]和[注册到]下面的对话框必须填入一些信息！" & vbCrLf + "请重新填写，或者点击退出按钮。", "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' A value that is not written counts as an error (70, permission denied), reported below.
        If Not SaveReg("", "SOFTWARE\Microsoft\Windows NT\CurrentVersion", "ProductName", txtOEMSys.Text) Then Err.Raise(70)
        If Not SaveReg("", "SOFTWARE\Microsoft\Windows NT\CurrentVersion", "RegisteredOwner", txtOemUser.Text) Then Err.Raise(70)
        If Not SaveReg("", "SOFTWARE\Microsoft\Windows NT\CurrentVersion", "RegisteredOrganization", txtOemORG.Text) Then Err.Raise(70)
        If Not SaveReg("", "SOFTWARE\Microsoft\Windows NT\CurrentVersion", "ProductId", txtOemLk.Text) Then Err.Raise(70)
        Dim file1 As FileInfo
        ' A file is chosen only through ofdOem_FileOk. After butOemClear, ofdOem.FileName still
        ' holds the old pick, but haveOemPic is False, so the logo is deleted and not copied.
        ' CopyTo overwrites any existing logo.
        If Not ofdOem.FileName = "" And haveOemPic Then
            file1 = New FileInfo(ofdOem.FileName)
            file1.CopyTo(Environment.SystemDirectory & "\oemlogo.bmp", True)
        End If
        ' With no logo chosen, DeleteOemLogo removes any oemlogo.bmp so the system shows none.
        If haveOemPic = False Then
            Call DeleteOemLogo()
        End If
        ' A failure in the steps above was passed over; it is reported at the end. The ini writes
        ' below tell of a failure only by WritePrivateProfileString's result, which SaveIni drops.
        Dim failure As String = If(Err.Number > 0, Err.Description, "")
        Dim i As Integer
        ' The prompt texts that LoadOem shows in empty boxes are saved as empty.
        SaveIni("General", "Model", If(txtOem.Text = "请输入OEM厂商名称", "", txtOem.Text), Environment.SystemDirectory & "\oeminfo.ini")
        SaveIni("General", "Manufacturer", If(txtOemAdd.Text = "请输入OEM厂商地址", "", txtOemAdd.Text), Environment.SystemDirectory & "\oeminfo.ini")
        ' No key name removes the whole section, so support lines deleted in the box do not stay.
        SaveIni("Support Information", Nothing, Nothing, Environment.SystemDirectory & "\oeminfo.ini")
        ' Line i of the box goes to key Line(i+1), and blank lines are skipped without
        ' renumbering. For example, with the third line blank the keys are Line1, Line2 and Line4.
        ' LoadOem reads back only Line1 to Line5, so text saved past key Line5 does not show on
        ' the next load.
        For i = 0 To txtOemInfo.Lines.Length - 1
            If Trim(txtOemInfo.Lines.GetValue(i)) = "" Or txtOemInfo.Text = "请在这里输入OEM信息" Then
                Continue For
            Else
                SaveIni("Support Information", "Line" & (i + 1), txtOemInfo.Lines.GetValue(i), Environment.SystemDirectory & "\oeminfo.ini")
            End If
        Next i
        ' failure was captured before the ini writes, so only registry, copy and delete errors
        ' reach the message and the log.
        If failure <> "" Then
            Call MessageBox.Show("保存OEM设置信息时发生了一个错误：" & failure, "提示", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Call WriteLog("系统个性化设置程序在保存OEM设置信息的时候发生了一个错误。" & vbCrLf + failure, EventLogEntryType.Error)
        Else
            Call MessageBox.Show("您的OEM设置信息保存成功！您可以点击[预览]按钮看效果！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Call WriteLog("系统个性化设置程序成功的保存了您的OEM设置信息！", EventLogEntryType.Information)
        End If
    End Sub

    ''' <summary>
    ''' Refresh reloads the file's state from disk, so Exists reflects the file as it is now; a
    ''' missing file means nothing is done.
    ''' </summary>
    Private Sub DeleteOemLogo()
        Dim file1 As New FileInfo(Environment.SystemDirectory & "\oemlogo.bmp")
        file1.Refresh()
        If file1.Exists Then file1.Delete()
    End Sub

    ''' <summary>
    ''' Only shows the dialog; the picture and the flag change in ofdOem_FileOk, which runs only
    ''' when a file is accepted.
    ''' </summary>
    Private Sub butOpenImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOpenImage.Click
        ofdOem.Title = "选择一幅作为OEM标志的图片"
        ofdOem.Filter = "位图(*.bmp)|*.bmp"
        ofdOem.ShowDialog()
    End Sub

    Private Sub ofdOem_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ofdOem.FileOk
        ' Image.FromFile keeps the picked file open while it is shown; butOemSave copies from that
        ' same path.
        PicOem.Image = Image.FromFile(ofdOem.FileName)
        haveOemPic = True
    End Sub

    Private Sub butOemV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOemV.Click
        ' Opens the System Properties control panel applet, where the saved OEM details can be
        ' seen.
        Call Shell("rundll32.exe shell32.dll,Control_RunDLLAsUser sysdm.cpl", AppWinStyle.MinimizedFocus)
    End Sub

    Private Sub butOemExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOemExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears only the ini-backed boxes, to empty rather than to the prompt texts, and leaves the
    ''' registry boxes alone. With haveOemPic False, the next save deletes oemlogo.bmp.
    ''' </summary>
    Private Sub butOemClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOemClear.Click
        txtOem.Text = ""
        txtOemAdd.Text = ""
        txtOemInfo.Text = ""
        PicOem.Image = Nothing
        PicOem.Image = Image.FromFile(Application.StartupPath & "\images\oem.bmp")
        haveOemPic = False
    End Sub

    ''' <summary>
    ''' Each label here must match a Case string in lstDesk_SelectedIndexChanged and
    ''' butDeskEdit_Click exactly, since both handlers choose the folder by comparing the label
    ''' text.
    ''' </summary>
    Private Sub LoadDesk()
        lstDesk.Items.Add("IE Cookies")
        lstDesk.Items.Add("桌面")
        lstDesk.Items.Add("收藏")
        lstDesk.Items.Add("历史")
        lstDesk.Items.Add("程序")
        lstDesk.Items.Add("IE 缓存")
        lstDesk.Items.Add("My Music(我的音乐)")
        lstDesk.Items.Add("My Pictures(我的照片)")
        lstDesk.Items.Add("My Video(我的视频)")
        lstDesk.Items.Add("最近使用过的文件")
        lstDesk.Items.Add("发送到")
        lstDesk.Items.Add("启动")
        lstDesk.Items.Add("文档模板")
        lstDesk.Items.Add("CD刻录")
        lstDesk.Items.Add("我的文档")
        lstDesk.Items.Add("系统安装路径")
        lstDesk.Items.Add("驱动程序备份路径")
        Dim tmp As Object
        ' CheckBox2 is checked when lnkfile has no IsShortcut value; ButEditSave deletes the value
        ' when the box is checked and writes an empty one when it is not.
        tmp = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("lnkfile").GetValue("IsShortcut", "None")
        If tmp = "None" Then CheckBox2.Checked = True
        Dim linkBytes() As Byte
        Dim i As Integer
        ' The Explorer "link" value is a byte array. A sum of 0 means the shortcut name prefix is
        ' off. ButEditSave writes {0,0,0,0} (sum 0, checked) or {23,0,0,0} (sum 23, not checked).
        ' A missing value is Windows' default, the prefix on, and reads as {23,0,0,0}.
        linkBytes = If(TryCast(ReadReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Explorer", "link", False), Byte()), New Byte() {23, 0, 0, 0})
        tmp = 0
        For i = 0 To linkBytes.Length - 1
            tmp += Val(linkBytes(i))
        Next
        If Val(tmp) = 0 Then
            CheckBox3.Checked = True
        End If
        ' Val of "None" or of an empty value is 0, so a missing PaintDesktopVersion leaves
        ' CheckBox4 unchecked, and only 1 checks it.
        tmp = ReadReg("CurrentUser", "Control Panel\Desktop", "PaintDesktopVersion", False)
        If Val(tmp) = 1 Then CheckBox4.Checked = True
    End Sub

    ''' <summary>
    ''' Shows the current path for the chosen label. Most paths come from Environment.GetFolderPath;
    ''' My Video, CD burning, Programs and the two setup paths are read from the registry. A label
    ''' with no Case leaves the box as it was.
    ''' </summary>
    Private Sub lstDesk_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstDesk.SelectedIndexChanged
        Dim obj As Object
        obj = lstDesk.SelectedItem
        Select Case obj
            Case "IE Cookies"
                txtDeskDir.Text = Environment.GetFolderPath(Environment.SpecialFolder.Cookies)
            Case "桌面"
                txtDeskDir.Text = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            Case "收藏"
                txtDeskDir.Text = Environment.GetFolderPath(Environment.SpecialFolder.Favorites)
            Case "历史"
                txtDeskDir.Text = Environment.GetFolderPath(Environment.SpecialFolder.History)
            Case "程序数据"
                txtDeskDir.Text = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
            Case "IE 缓存"
                txtDeskDir.Text = Environment.GetFolderPath(Environment.SpecialFolder.InternetCache)
            Case "My Music(我的音乐)"
                txtDeskDir.Text = Environment.GetFolderPath(Environment.SpecialFolder.MyMusic)
            Case "My Pictures(我的照片)"
                txtDeskDir.Text = Environment.GetFolderPath(Environment.SpecialFolder.MyPictures)
            Case "My Video(我的视频)"
                txtDeskDir.Text = ReadReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "My Video", False)
            Case "最近使用过的文件"
                txtDeskDir.Text = Environment.GetFolderPath(Environment.SpecialFolder.Recent)
            Case "发送到"
                txtDeskDir.Text = Environment.GetFolderPath(Environment.SpecialFolder.SendTo)
            Case "启动"
                txtDeskDir.Text = Environment.GetFolderPath(Environment.SpecialFolder.Startup)
            Case "文档模板"
                txtDeskDir.Text = Environment.GetFolderPath(Environment.SpecialFolder.Templates)
            Case "CD刻录"
                txtDeskDir.Text = ReadReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "CD Burning", False)
            Case "系统安装路径"
                txtDeskDir.Text = ReadReg("", "SOFTWARE\Microsoft\Windows\CurrentVersion\Setup", "SourcePath", False)
            Case "驱动程序备份路径"
                txtDeskDir.Text = ReadReg("", "SOFTWARE\Microsoft\Windows\CurrentVersion\Setup", "DriverCachePath", False)
            Case "我的文档"
                txtDeskDir.Text = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            Case "开始菜单"
                txtDeskDir.Text = Environment.GetFolderPath(Environment.SpecialFolder.StartMenu)
            Case "程序"
                txtDeskDir.Text = ReadReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "Programs", False)
            Case Else
        End Select
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' An empty box opens nothing; any other text is passed to explorer.exe as its argument.
        If txtDeskDir.Text = "" Then Exit Sub
        Call Shell("explorer.exe " & txtDeskDir.Text, AppWinStyle.NormalFocus)
    End Sub

    ''' <summary>
    ''' Points the selected folder at a path the user picks. Most folders are written to both Shell
    ''' Folders and User Shell Folders under the current user; Programs and My Video go only to User
    ''' Shell Folders, and the two setup paths go to the machine-wide Setup key.
    ''' </summary>
    Private Sub butDeskEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDeskEdit.Click
        If lstDesk.SelectedIndex = -1 Then
            Call MessageBox.Show("对不起！请您先选择要修改的文件夹。", "提示", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim fb As New FolderBrowserDialog
        fb.ShowNewFolderButton = True
        fb.Description = "请您选择一个新的文件夹"
        fb.ShowDialog()
        ' A new dialog starts with an empty SelectedPath, so an empty value here means the user
        ' cancelled without picking a folder.
        If fb.SelectedPath = "" Then Exit Sub
        txtDeskDir.Text = fb.SelectedPath
        Dim selItem As Object
        selItem = lstDesk.SelectedItem
        Select Case selItem
            Case "IE Cookies"
                SaveReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Cookies", fb.SelectedPath)
                SaveReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "Cookies", fb.SelectedPath)
            Case "桌面"
                SaveReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Desktop", fb.SelectedPath)
                SaveReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "Desktop", fb.SelectedPath)
            Case "收藏"
                SaveReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Favorites", fb.SelectedPath)
                SaveReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "Favorites", fb.SelectedPath)
            Case "历史"
                SaveReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "History", fb.SelectedPath)
                SaveReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "History", fb.SelectedPath)
            Case "程序数据"
                SaveReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "AppData", fb.SelectedPath)
                SaveReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "AppData", fb.SelectedPath)
            Case "IE 缓存"
                SaveReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Cache", fb.SelectedPath)
                SaveReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "Cache", fb.SelectedPath)
            Case "My Music(我的音乐)"
                SaveReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "My Music", fb.SelectedPath)
                SaveReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "My Music", fb.SelectedPath)
            Case "My Pictures(我的照片)"
                SaveReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "My Pictures", fb.SelectedPath)
                SaveReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "My Pictures", fb.SelectedPath)
            Case "最近使用过的文件"
                SaveReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Recent", fb.SelectedPath)
                SaveReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "Recent", fb.SelectedPath)
            Case "发送到"
                SaveReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "SendTo", fb.SelectedPath)
                SaveReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "SendTo", fb.SelectedPath)
            Case "启动"
                SaveReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Startup", fb.SelectedPath)
                SaveReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "Startup", fb.SelectedPath)
            Case "文档模板"
                SaveReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Templates", fb.SelectedPath)
                SaveReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "Templates", fb.SelectedPath)
            Case "CD刻录"
                SaveReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "CD Burning", fb.SelectedPath)
                SaveReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "CD Burning", fb.SelectedPath)
            Case "系统安装路径"
                SaveReg("", "SOFTWARE\Microsoft\Windows\CurrentVersion\Setup", "SourcePath", fb.SelectedPath)
            Case "驱动程序备份路径"
                txtDeskDir.Text = SaveReg("", "SOFTWARE\Microsoft\Windows\CurrentVersion\Setup", "DriverCachePath", fb.SelectedPath)
            Case "我的文档"
                SaveReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Personal", fb.SelectedPath)
                SaveReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "Personal", fb.SelectedPath)
            Case "开始菜单"
                SaveReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Start Menu", fb.SelectedPath)
                SaveReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "Start Menu", fb.SelectedPath)
            Case "程序"
                SaveReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "Programs", fb.SelectedPath)
            Case "My Video(我的视频)"
                SaveReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "My Video", fb.SelectedPath)
            Case Else
        End Select
        txtDeskDir.Text = fb.SelectedPath
    End Sub

    ''' <summary>
    ''' Writes all three switches from the checkboxes in one go, whichever one changed. Opening
    ''' lnkfile writable needs rights to HKEY_CLASSES_ROOT.
    ''' </summary>
    Private Sub ButEditSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButEditSave.Click
        If CheckBox2.Checked = True Then
            ' The False argument makes DeleteValue do nothing, rather than raise an error, when
            ' IsShortcut is already missing.
            Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("lnkfile", True).DeleteValue("IsShortcut", False)
        Else
            Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("lnkfile", True).SetValue("IsShortcut", "")
        End If
        ' Dim linkBytes(3) gives four bytes, indexes 0 to 3. Only the first byte differs between the
        ' two states.
        Dim linkBytes(3) As Byte
        If CheckBox3.Checked = True Then
            linkBytes(0) = 0
            linkBytes(1) = 0
            linkBytes(2) = 0
            linkBytes(3) = 0
            SaveReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Explorer", "link", linkBytes)
        Else
            linkBytes(0) = 23
            linkBytes(1) = 0
            linkBytes(2) = 0
            linkBytes(3) = 0
            SaveReg("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Explorer", "link", linkBytes)
        End If
        ' The checked state stores 1 and the unchecked state stores 0, the only values LoadDesk
        ' tells apart.
        If CheckBox4.Checked = True Then
            SaveReg("CurrentUser", "Control Panel\Desktop", "PaintDesktopVersion", 1)
        Else
            SaveReg("CurrentUser", "Control Panel\Desktop", "PaintDesktopVersion", 0)
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the form like the other exit buttons do; the Closing handler then clears
        ' IsASetAct.
        Me.Close()
    End Sub
End Class

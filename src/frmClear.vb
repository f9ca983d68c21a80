''' <summary>
''' 系统清理: opened from the main menu's 系统清理 tile, which opens it only while IsFrmClearAct
''' is False.
''' </summary>
Public Class frmClear
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
    End Sub

    Private Sub frmClear_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        IsFrmClearAct = True
    End Sub

    Private Sub frmClear_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        IsFrmClearAct = False
    End Sub

    Private Sub butExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butExit.Click
        Me.Close()
    End Sub
End Class

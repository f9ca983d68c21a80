''' <summary>
''' 关于软件: the program's name and version, copyright and e-mail, opened from the main menu.
''' </summary>
Public Class frmabout
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
    End Sub

    Private Sub butOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOK.Click
        Me.Close()
    End Sub
End Class

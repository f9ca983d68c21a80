Imports Microsoft.Win32

''' <summary>系统服务 (frmServer) on the stand-in service control manager (stubs/ServiceProcess),
''' which lists the services seeded in the registry. Mono gives their key names in lowercase.</summary>
Public Class ServerTests
    Inherits HostTest

    Private Shared Function Open() As frmServer
        Return Host.OpenFromMenu(Of frmServer)(Function(m) m.picServ)
    End Function

    ''' <summary>
    ''' Finds the one row whose first column is the key name as listed. Single fails on zero matches
    ''' or on several.
    ''' </summary>
    Private Shared Function Row(ByVal server As frmServer, ByVal name As String) As ListViewItem
        Return server.lv1.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = name)
    End Function

    ''' <summary>
    ''' SubItems include the row's own text, so column 0 is the key name. The display name, status,
    ''' start type, service type and description follow, as ListsServicesAndDrivers shows.
    ''' </summary>
    Private Shared Function Cells(ByVal item As ListViewItem) As String()
        Return item.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text).ToArray()
    End Function

    ''' <summary>
    ''' Reads a service's Start value from the registry. The tests pair 2 with 自动 and 4 with 禁用 in
    ''' the list.
    ''' </summary>
    Private Shared Function Start(ByVal name As String) As Object
        Return Host.ReadValue(Registry.LocalMachine, "SYSTEM\CurrentControlSet\Services\" & name, "Start")
    End Function

    <Fact>
    Public Sub ListsServicesAndDrivers()
        Dim server As frmServer = Open()
        ' Eleven services are seeded, and the driver view lists five drivers separately.
        Assert.Equal(11, server.lv1.Items.Count)
        Assert.Equal({"alerter", "Alerter", "停止", "禁用", "Win32共享服务", "Notifies selected users and computers of administrative alerts."}, Cells(Row(server, "alerter")))
        ' Row colour follows state: stopped and disabled in red, running and automatic in orange,
        ' manual in blue.
        Assert.Equal(Color.Red, Row(server, "alerter").ForeColor)
        Assert.Equal({"运行", "自动"}, Cells(Row(server, "remoteregistry")).Skip(2).Take(2).ToArray())
        Assert.Equal(Color.Orange, Row(server, "remoteregistry").ForeColor)
        Assert.Equal({"手动", "Win32程序"}, Cells(Row(server, "ose")).Skip(3).Take(2).ToArray())
        Assert.Equal(Color.Blue, Row(server, "ose").ForeColor)
        ' Choosing 驱动程序 reloads the list with drivers only, in name order.
        server.ComboBox1.SelectedItem = "驱动程序"
        Assert.Equal({"atapi", "fastfat", "i8042prt", "ntfs", "tcpip"}, server.lv1.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray())
        ' For drivers the start-type column shows 未知, and the type column tells kernel drivers
        ' from file systems.
        Assert.Equal({"tcpip", "TCP/IP Protocol Driver", "运行", "未知", "内核驱动", "TCP/IP protocol driver."}, Cells(Row(server, "tcpip")))
        Assert.Equal("文件系统", Cells(Row(server, "ntfs"))(4))
        ' Typing 全部 filters nothing. Button1 reloads the services and sets the combo back to 系统服务.
        server.ComboBox1.Text = "全部"
        server.Button1.PerformClick()
        Assert.Equal("系统服务", server.ComboBox1.Text)
        Assert.Equal(11, server.lv1.Items.Count)
    End Sub

    <Fact>
    Public Sub DetailsStayWithTheirServiceWhereTheListSortsOtherwise()
        ' Listed as "w-b", "wa"; the list view sorts by words, "wa" before "w-b".
        For Each service As String() In {({"w-b", "4", "B service."}), ({"wa", "2", "A service."})}
            ' Each seeded key gets Type 16, which lists as Win32程序. Start 4 lists as 停止 and 禁用,
            ' and Start 2 lists as 运行 and 自动.
            Using key As RegistryKey = Registry.LocalMachine.CreateSubKey("SYSTEM\CurrentControlSet\Services\" & service(0))
                key.SetValue("DisplayName", service(0))
                key.SetValue("Type", 16)
                key.SetValue("Start", CInt(service(1)))
                key.SetValue("Description", service(2))
            End Using
        Next
        Dim server As frmServer = Open()
        ' Rows are looked up by name, so these checks show that each row's details come from its
        ' own key even though the list order differs from the read order.
        Assert.Equal({"wa", "wa", "运行", "自动", "Win32程序", "A service."}, Cells(Row(server, "wa")))
        Assert.Equal({"w-b", "w-b", "停止", "禁用", "Win32程序", "B service."}, Cells(Row(server, "w-b")))
        ' The two new rows come after the eleven seeded ones, in the list view's own order.
        Assert.Equal({"wa", "w-b"}, server.lv1.Items.Cast(Of ListViewItem)().Skip(11).Select(Function(i) i.Text).ToArray())
    End Sub

    <Fact>
    Public Sub EnableAndDisableTheCheckedServices()
        Dim server As frmServer = Open()
        ' Both buttons with nothing checked show the same message, and each needs one OK.
        Host.Answer(DialogResult.OK, DialogResult.OK)
        server.Button3.PerformClick()
        server.Button2.PerformClick()
        Assert.Equal({"您没有选择任何服务！请重新选择。", "您没有选择任何服务！请重新选择。"}, Host.Shown.ToArray())
        Row(server, "alerter").Checked = True
        Row(server, "themes").Checked = True
        ' Enabling writes Start 2 for each checked row and updates its start-type column.
        server.Button3.PerformClick()
        Assert.Equal(2, Start("Alerter"))
        Assert.Equal(2, Start("Themes"))
        Assert.Equal("自动", Cells(Row(server, "themes"))(3))
        Row(server, "remoteregistry").Checked = True
        ' Disabling asks first, and Cancel must leave RemoteRegistry at 2.
        Host.Answer(DialogResult.Cancel)
        server.Button2.PerformClick()
        Assert.Equal(2, Start("RemoteRegistry"))
        Host.Answer(DialogResult.OK)
        server.Button2.PerformClick()
        Assert.StartsWith("您真的要禁用这些服务吗？", Host.Shown.Last())
        Assert.Equal(4, Start("RemoteRegistry"))
        Assert.Equal("禁用", Cells(Row(server, "remoteregistry"))(3))
    End Sub

    <Fact>
    Public Sub RecommendDisablesTheSevenServices()
        Dim server As frmServer = Open()
        ' Recommend sets the seven named services to 4 with no answer queued, and leaves others
        ' such as helpsvc at 2.
        server.Button6.PerformClick()
        For Each name As String In {"Alerter", "ERSvc", "CiSvc", "Messenger", "ose", "RemoteRegistry", "TlntSvr"}
            Assert.Equal(4, Start(name))
        Next
        Assert.Equal(2, Start("helpsvc"))
        ' The list shows the change for ersvc without the form being reopened.
        Assert.Equal("禁用", Cells(Row(server, "ersvc"))(3))
    End Sub

    <Fact>
    Public Sub OutputWritesEveryListedService()
        Dim server As frmServer = Open()
        Dim file As String = Path.GetTempFileName()
        Host.ChooseFile(server.sfdsvr, file)
        Dim text As String = IO.File.ReadAllText(file)
        IO.File.Delete(file)
        ' Each service is written as six labelled lines joined by CRLF.
        Assert.Contains("服务名称：alerter" & vbCrLf & "友好名称：Alerter" & vbCrLf & "服务状态：停止" & vbCrLf & "启动类型：禁用" & vbCrLf & "服务类型：Win32共享服务" & vbCrLf & "服务说明：Notifies selected users", text)
        ' Splitting on the first label gives one more piece than there are services: 12 pieces for
        ' 11 services.
        Assert.Equal(11, Split(text, "服务名称：").Length - 1)
    End Sub
End Class

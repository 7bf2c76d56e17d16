''' <summary>
''' Drives device searches from the main window's menus and checks the tree, status bar and messages
''' that result. Each test makes the device group the selected node and clicks a menu item. It then
''' polls until the search ends, which shows as the tree being enabled again or the stop item being
''' hidden. The Program collection keeps these tests from running alongside the start tests, which
''' use the same Main form.
''' </summary>
<Collection("Program")>
Public Class SearchTests
    Private Function Group() As TreeNode
        ' Found devices are then checked as children of this selected group node.
        Main.DeviceList.SelectedNode = Main.DeviceList.Nodes(0)
        Return Main.DeviceList.Nodes(0)
    End Function

    <Fact>
    Public Sub SingleAddressSearchAddsTheDeviceWithItsTypeMenu()
        Ui(Sub()
            Dim node As TreeNode = Group()
            Main.lbComPortStatus.Text = ""
            Main.地址1ToolStripMenuItem.PerformClick()
            ' Polling for the tree to be enabled again means the search has finished before
            ' anything is checked.
            WaitFor(Function() Main.DeviceList.Enabled)
            ' The search's worker thread connects, and the shown window's status bar says so.
            Assert.NotEmpty(Main.lbComPortStatus.Text)
            Dim device As TreeNode = node.Nodes.Cast(Of TreeNode).Single()
            Assert.Equal("地址：01  CAP01", device.Text.TrimEnd())
            Assert.Equal(2, device.ImageIndex)
            Assert.Same(Main.ctMenuHart_JALLEREN_Cap_Press, device.ContextMenuStrip)
               End Sub)
    End Sub

    <Fact>
    Public Sub SearchingAnEmptyAddressWarnsAndLeavesNoDevice()
        Ui(Sub()
            Dim node As TreeNode = Group()
            Main.地址9ToolStripMenuItem.PerformClick()
            WaitFor(Function() Main.DeviceList.Enabled)
            Assert.Contains("查找地址[9]失败！", Shown)
            Assert.Empty(node.Nodes)
            ' With every slot offline the variable monitor has nothing to show.
            Assert.Null(Program.Click(Main.变量监视ToolStripMenuItem))
            Assert.Contains("没有在线设备！", Shown)
               End Sub)
    End Sub

    <Fact>
    Public Sub OnlineSearchFindsEveryListedDevice()
        Ui(Sub()
            Dim node As TreeNode = Group()
            Main.在线搜索ToolStripMenuItem.PerformClick()
            Assert.True(Main.menuStopComm.Visible)
            ' The stop item is visible only while the scan runs, so waiting for it to hide means
            ' every address has been tried.
            WaitFor(Function() Not Main.menuStopComm.Visible)
            Assert.Equal({"1", "2", "3", "4", "5", "6"}, node.Nodes.Cast(Of TreeNode).Select(Function(n) n.Name))
            Assert.Same(Main.ctMenuHart_JALLEREN_Si_Press, node.Nodes("2").ContextMenuStrip)
            Assert.Same(Main.ctMenuHart_JALLEREN_TEMP, node.Nodes("3").ContextMenuStrip)
               End Sub)
    End Sub

    <Fact>
    Public Sub StopEndsTheOnlineSearchAfterTheCurrentAddress()
        Ui(Sub()
            Dim node As TreeNode = Group()
            Main.在线搜索ToolStripMenuItem.PerformClick()
            ' Clicking stop straight after starting leaves the group without any device once the
            ' worker ends.
            Main.menuStopComm.PerformClick()
            WaitFor(Function() Not Main.menuStopComm.Visible)
            Assert.Empty(node.Nodes)
               End Sub)
    End Sub

    <Fact>
    Public Sub VariableMonitorShowsEachOnlineDevicesVariablesFromTheRig()
        Ui(Sub()
                        Online(1)
            SetRig(40, 20, 0)
            Dim frm As frmScan = Program.Click(Main.变量监视ToolStripMenuItem)
            Try
                ' The value cell fills in later than the form opens, so poll before reading row 1.
                WaitFor(Function() frm.Dgv1.Rows(1).Cells(1).Value IsNot Nothing)
                Assert.Equal(40.0, CDbl(frm.Dgv1.Rows(1).Cells(1).Value), 3)
                Assert.Equal("kPa", frm.Dgv1.Rows(1).Cells(2).Value)
                Assert.Equal("20.00", frm.Dgv1.Rows(1).Cells(3).Value)
            Finally
                frm.Close()
                ' Setting the rig's first value back to 0 keeps the 40 from reaching later tests
                ' in the collection.
                SetRig(0, 20, 0)
            End Try
               End Sub)
    End Sub
End Class

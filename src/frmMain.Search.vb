' Partial main MDI form that finds HART devices on addresses 0 to 15, lists them in a tree and
' opens per-device tool windows from each node's context menu. A search first clears every device
' slot with Offline_Set and the selected node's children, then locks the UI and starts a
' BackgroundWorker that passes the address and this form to the comms object. A single-address
' search runs once; the online search restarts bgwCycle from its completion handler with
' Cycle_Search_Count raised by one, until the count reaches 16 or the run is cancelled. Found
' devices are added by ImportDevice, whose node Tag holds the address string that every
' tool-window handler forwards.
Imports System.Windows.Forms

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private WithEvents wrkSearchSingle As System.ComponentModel.BackgroundWorker
    Private WithEvents bgwCycle As System.ComponentModel.BackgroundWorker

    ''' <summary>
    ''' Passes the progress values straight to mdGlobal.Disp_Percent.
    ''' </summary>
    Public Sub DispPerResult(ByVal per As Integer, ByVal max As Integer)
        Call mdGlobal.Disp_Percent(per, max)
    End Sub

    ''' <summary>
    ''' Result of a one-address search: when flag is True the device is added under the currently
    ''' selected node and marked online; when it is False only a warning box naming the address is
    ''' shown.
    ''' </summary>
    Public Sub GetSingleDeviceResult(ByVal addr As Byte, ByVal flag As Boolean)
        Dim node As TreeNode = DeviceList.SelectedNode
        If flag = True Then
            Call ImportDevice(addr, node)
            m_Device_Param(addr).OnlineFlag = True
        Else
            m_Device_Param(addr).OnlineFlag = False
            MsgBox("查找地址[" + addr.ToString + "]失败！", MsgBoxStyle.Exclamation, "警告")
        End If
    End Sub

    ''' <summary>
    ''' Result of one step of the online search: the device is always added, because this sub has no
    ''' failure flag.
    ''' </summary>
    Public Sub GetCycleDeviceResult(ByVal addr As Byte)
        Dim node As TreeNode = DeviceList.SelectedNode
        Call ImportDevice(addr, node)
        m_Device_Param(addr).OnlineFlag = True
    End Sub

    ''' <summary>
    ''' Locks the comms menu, device tree and splitter while a search or command runs; the wait
    ''' cursor is set by the callers, not here.
    ''' </summary>
    Public Sub Disable_Opt()
        CommStripMenuItem.Enabled = False
        DeviceList.Enabled = False
        Splitter1.Enabled = False
    End Sub

    ''' <summary>
    ''' Undoes Disable_Opt and also puts the cursor back to the default.
    ''' </summary>
    Public Sub Enable_Opt()
        CommStripMenuItem.Enabled = True
        DeviceList.Enabled = True
        Splitter1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Resets all 16 device slots (0 to 15) to offline and gives each one fresh zeroed buffers of
    ''' fixed size: 6-byte ID, 512-byte confirmation data and EEPROM images, 6-point temperature
    ''' tables and 16-point linearisation tables. Called before every search so no data from an
    ''' earlier scan is left in a slot.
    ''' </summary>
    Private Sub Offline_Set()
        Dim i As Byte
        For i = 0 To 15
            m_Device_Param(i).OnlineFlag = False
            m_Device_Connection(i).abyUniqueID = New Byte(5) {}
            m_Device_Confirmation(i).aby_Data = New Byte(511) {}
            m_Device_Param(i).EEPROM = New Byte(511) {}
            m_Device_Param(i).TC_SP = New Single(5) {}
            m_Device_Param(i).TC_LT_Padc = New Single(5) {}
            m_Device_Param(i).TC_LT_Padc_Back = New Single(5) {}
            m_Device_Param(i).TC_LT_Tadc = New Single(5) {}
            m_Device_Param(i).TC_MT_Padc = New Single(5) {}
            m_Device_Param(i).TC_MT_Padc_Back = New Single(5) {}
            m_Device_Param(i).TC_MT_Tadc = New Single(5) {}
            m_Device_Param(i).TC_HT_Padc = New Single(5) {}
            m_Device_Param(i).TC_HT_Padc_Back = New Single(5) {}
            m_Device_Param(i).TC_HT_Tadc = New Single(5) {}
            m_Device_Param(i).Mfr_Lin_SP = New Single(15) {}
            m_Device_Param(i).Mfr_Lin_Up = New Single(15) {}
            m_Device_Param(i).Mfr_Lin_Down = New Single(15) {}
            m_Device_Param(i).User_Lin_SP = New Single(15) {}
            m_Device_Param(i).User_Lin_Up = New Single(15) {}
            m_Device_Param(i).User_Lin_Down = New Single(15) {}
            m_Device_Param(i).TC_LT = 0
            m_Device_Param(i).TC_MT = 0
            m_Device_Param(i).TC_HT = 0
        Next i

    End Sub

    ''' <summary>
    ''' Rebuilds the tree with a single root node named "HART", which carries the group context menu
    ''' and is the parent that searches add devices under.
    ''' </summary>
    Private Sub Import_Root_TreeList()
        Dim nodeNew As New TreeNode()
        With Me.DeviceList
            .Nodes.Clear()
            Try
                'add group1
                nodeNew.Name = "HART"
                nodeNew.Text = "HART设备组"
                nodeNew.ImageIndex = 0
                nodeNew.ContextMenuStrip = ctMenuHart
                .Nodes.Add(nodeNew)
            Catch nErr As Exception

            End Try
        End With

    End Sub

    ''' <summary>
    ''' Adds one device node under fnode: Name and Tag are the address as text, and the label shows
    ''' the address padded to two digits plus the device tag, so address 3 reads "03". Also marks
    ''' the slot online.
    ''' </summary>
    Public Sub ImportDevice(ByVal shtAddr As Byte, ByVal fnode As TreeNode)
        Dim snode As New TreeNode
        snode.Name = shtAddr.ToString
        snode.Tag = shtAddr.ToString
        snode.Text = "地址：" & shtAddr.ToString("00") + "  " + m_Device_Param(shtAddr).strTag

        m_Device_Param(shtAddr).OnlineFlag = True

        ' Only when the low six bits of the manufacturer ID are zero is the device type used to
        ' pick the icon and menu; for example 64 And 63 = 0 takes the type branch, while 37 And 63
        ' = 37 falls to the universal icon 10 and menu.
        If (m_Device_Connection(shtAddr).byManuId And 63) = 0 Then
            Select Case m_Device_Connection(shtAddr).byDevId
                Case JALLEREN_MFR_TYPE.TEMP
                    snode.ImageIndex = 1
                    snode.SelectedImageIndex = 1
                    snode.ContextMenuStrip = ctMenuHart_JALLEREN_TEMP
                Case JALLEREN_MFR_TYPE.CAP
                    snode.ImageIndex = 2
                    snode.SelectedImageIndex = 2
                    snode.ContextMenuStrip = ctMenuHart_JALLEREN_Cap_Press
                Case JALLEREN_MFR_TYPE.SI
                    snode.ImageIndex = 3
                    snode.SelectedImageIndex = 3
                    snode.ContextMenuStrip = ctMenuHart_JALLEREN_Si_Press
                Case JALLEREN_MFR_TYPE.HP
                    snode.ImageIndex = 4
                    snode.SelectedImageIndex = 4
                    snode.ContextMenuStrip = ctMenuHart_JALLEREN_HP
                Case JALLEREN_MFR_TYPE.MV
                    snode.ImageIndex = 5
                    snode.SelectedImageIndex = 5
                    snode.ContextMenuStrip = ctMenuHart_JALLEREN_MV
                Case Else
                    snode.ImageIndex = &HA
                    snode.SelectedImageIndex = &HA
                    snode.ContextMenuStrip = ctMenuHart_Universal
            End Select
        Else
            snode.ImageIndex = &HA
            snode.SelectedImageIndex = &HA
            snode.ContextMenuStrip = ctMenuHart_Universal
        End If
        ' ExpandAll keeps the new child visible right after it is added.
        fnode.Nodes.Add(snode)
        fnode.ExpandAll()
    End Sub

    ''' <summary>
    ''' Opens the port settings as an MDI child, tagged with the same "HART" key that frmMain_Load
    ''' passes to Read_Port.
    ''' </summary>
    Private Sub menuHartPortSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuHartPortSet.Click
        Dim fPort As New frmPort()
        fPort.MdiParent = Me
        fPort.Tag = "HART"
        fPort.Show()
    End Sub

    ''' <summary>
    ''' Polls both background workers at 20 ms intervals before the port is shut down. An online
    ''' search is stopped after its current address, as 停止通讯 does; DoEvents lets the workers'
    ''' Invoke calls and completions run meanwhile.
    ''' </summary>
    Private Sub ShutDownAllActivities()
        ' The loop exits only after a pass in which neither worker reports IsBusy.
        Dim bWrkActive As Boolean
        bWrkActive = True
        Cycle_Search_Count = 16
        While bWrkActive = True
            bWrkActive = False
            If wrkSearchSingle.IsBusy Or bgwCycle.IsBusy Then
                bWrkActive = True
                Application.DoEvents()
                System.Threading.Thread.Sleep(20) 'Sleep for 20 milliseconds
            End If
        End While
    End Sub

    ''' <summary>
    ''' Order matters here: the workers are waited out before Terminate, so no search is still using
    ''' the comms object when it is shut down.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Refresh()
        Call ShutDownAllActivities()
        Call m_cHartComms.Terminate()
    End Sub

    ''' <summary>
    ''' Setup order: driver license check, comm flag cleared, root tree node built, comms object
    ''' created, then the saved "HART" port is read and connected.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        HartDLL.BHDrv_ValidateLicense(New System.Text.StringBuilder("demo_user"), New System.Text.StringBuilder("YOUR_LICENSE_KEY"))
        PressControls.CommFlag = False
        Import_Root_TreeList()
        m_cHartComms = New CCom
        Dim nCommPort = PortName_To_Num(mdDataBase.Read_Port("HART"))
        Call Comm_Connect(nCommPort)
        ' Progress bar takes the status strip width left over after the two labels and a 20-pixel
        ' margin, e.g. 800 - 200 - 150 - 20 = 430; SizeChanged repeats this.
        ToolStripProgressBar1.Width = StatusStrip.Width - lbLastError.Width - lbComPortStatus.Width - 20

        Dim testAdc As Single = 2909716.0F
        Dim testResult1 As Single
        Dim coefs1() As Double = {-0.49963379, 3.657573E-06, -1.9931973E-14, -8.2738741E-22, -3.8609274E-25}
        testResult1 = mdLinear.Sum_Power(5, testAdc, coefs1)
        Dim coefs2() As Double = {-4.2268947E-25, 8.3967842E-32, -4.166101E-39}
        Dim testResult2 As Single
        testResult2 = mdLinear.Sum_Power(3, 10092520.0F, coefs2)
    End Sub

    Private Sub frmMain_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ToolStripProgressBar1.Width = StatusStrip.Width - lbLastError.Width - lbComPortStatus.Width - 20
    End Sub

    ''' <summary>
    ''' Runs on the worker thread; it reads Search_Single_Device_Addr, which Search_Single sets
    ''' before starting the worker.
    ''' </summary>
    Private Sub wrkSearchSingle_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles wrkSearchSingle.DoWork
        m_cHartComms.SearchSingleDeviceInWrkThread(Search_Single_Device_Addr, Me)
    End Sub

    ''' <summary>
    ''' Runs back on the UI thread once the single search ends, undoing Search_Single's lock, wait
    ''' cursor and status text.
    ''' </summary>
    Private Sub wrkSearchSingle_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles wrkSearchSingle.RunWorkerCompleted
        Call Enable_Opt()
        Me.Cursor = Cursors.Default
        lbLastError.Text = ""
    End Sub

    ''' <summary>
    ''' Needs a selected tree node, because that node's children are cleared here and found devices
    ''' are later added under the node selected at that time.
    ''' </summary>
    Private Sub Search_Single(ByVal addr As Byte)
        Dim node As TreeNode
        Call Offline_Set()
        node = DeviceList.SelectedNode
        node.Nodes.Clear()

        Call Disable_Opt()
        ' The address is stored in the shared field before RunWorkerAsync, since DoWork takes it
        ' from there rather than from an argument.
        Search_Single_Device_Addr = addr
        lbLastError.Text = "正在查找地址[" + addr.ToString + "]……"
        Me.Cursor = Cursors.WaitCursor
        wrkSearchSingle.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Makes a right-click select the node, so context-menu handlers that read SelectedNode act on
    ''' the node that was clicked.
    ''' </summary>
    Private Sub DeviceList_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles DeviceList.NodeMouseClick
        DeviceList.SelectedNode = e.Node
    End Sub

    ''' <summary>
    ''' Each address menu item 0 to 15 starts a single search at its own address.
    ''' </summary>
    Private Sub 地址0ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 地址0ToolStripMenuItem.Click
        Call Search_Single(0)
    End Sub

    Private Sub 地址1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 地址1ToolStripMenuItem.Click
        Call Search_Single(1)
    End Sub

    Private Sub 地址2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 地址2ToolStripMenuItem.Click
        Call Search_Single(2)
    End Sub

    Private Sub 地址3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 地址3ToolStripMenuItem.Click
        Call Search_Single(3)
    End Sub

    Private Sub 地址4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 地址4ToolStripMenuItem.Click
        Call Search_Single(4)
    End Sub

    Private Sub 地址5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 地址5ToolStripMenuItem.Click
        Call Search_Single(5)
    End Sub

    Private Sub 地址6ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 地址6ToolStripMenuItem.Click
        Call Search_Single(6)
    End Sub

    Private Sub 地址7ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 地址7ToolStripMenuItem.Click
        Call Search_Single(7)
    End Sub

    Private Sub 地址8ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 地址8ToolStripMenuItem.Click
        Call Search_Single(8)
    End Sub

    Private Sub 地址9ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 地址9ToolStripMenuItem.Click
        Call Search_Single(9)
    End Sub

    Private Sub 地址10ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 地址10ToolStripMenuItem.Click
        Call Search_Single(10)
    End Sub

    Private Sub 地址11ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 地址11ToolStripMenuItem.Click
        Call Search_Single(11)
    End Sub

    Private Sub 地址12ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 地址12ToolStripMenuItem.Click
        Call Search_Single(12)
    End Sub

    Private Sub 地址13ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 地址13ToolStripMenuItem.Click
        Call Search_Single(13)
    End Sub

    Private Sub 地址14ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 地址14ToolStripMenuItem.Click
        Call Search_Single(14)
    End Sub

    Private Sub 地址15ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 地址15ToolStripMenuItem.Click
        Call Search_Single(15)
    End Sub

    ''' <summary>
    ''' Starts the online search at address 0; the stop item is shown only while this cycle runs.
    ''' </summary>
    Private Sub 在线搜索ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 在线搜索ToolStripMenuItem.Click
        Dim nodeInstru As TreeNode
        Call Offline_Set()

        Cycle_Search_Count = 0

        lbLastError.Text = "正在查找地址[" + Cycle_Search_Count.ToString + "]……"
        menuStopComm.Visible = True
        nodeInstru = DeviceList.SelectedNode
        nodeInstru.Nodes.Clear()
        Me.Cursor = Cursors.WaitCursor
        Call Disable_Opt()
        bgwCycle.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' One worker run searches only the address currently in Cycle_Search_Count.
    ''' </summary>
    Private Sub bgwCycle_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwCycle.DoWork
        m_cHartComms.SearchCycleDeviceInWrkThread(Cycle_Search_Count, Me)
    End Sub

    ''' <summary>
    ''' Raises the count after each address and restarts the worker while it is under 16 and the run
    ''' was not cancelled. After address 15 the count becomes 16 and the cycle ends; a stop request
    ''' sets it to 16, so the next completion raises it to 17 and ends the cycle too.
    ''' </summary>
    Private Sub bgwCycle_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwCycle.RunWorkerCompleted
        Call HandleComPortStatus()
        Cycle_Search_Count += 1
        If (Cycle_Search_Count < 16) And (e.Cancelled = False) Then
            lbLastError.Text = "正在查找地址[" + Cycle_Search_Count.ToString + "]……"
            bgwCycle.RunWorkerAsync()
        Else
            menuStopComm.Visible = False
            ' End of the cycle: the progress bar is cleared, the port status refreshed and the UI
            ' unlocked.
            Call Disp_Percent(0, 16)
            Call HandleComPortStatus()
            Call Enable_Opt()
            lbLastError.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Does not stop the worker at once; the address now being searched finishes and the completion
    ''' handler then sees the count out of range.
    ''' </summary>
    Private Sub menuStopComm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuStopComm.Click
        Cycle_Search_Count = 16
    End Sub

    ''' <summary>
    ''' Like the other tool-window handlers below, opens an MDI child whose Tag is the selected
    ''' node's address string, so a device node (not the root) must be selected.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        Dim info As New frmInfo()
        info.MdiParent = Me
        info.Tag = DeviceList.SelectedNode.Tag
        Me.Refresh()
        info.Show()
    End Sub

    Private Sub 传感器增益设置ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 传感器增益设置ToolStripMenuItem.Click
        Dim frm As New frmSi_Gain()
        frm.MdiParent = Me
        frm.Tag = DeviceList.SelectedNode.Tag
        Me.Refresh()
        frm.Show()
    End Sub

    Private Sub ToolStripMenuItem26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem26.Click
        Dim info As New frmInfo()
        info.MdiParent = Me
        info.Tag = DeviceList.SelectedNode.Tag
        Me.Refresh()
        info.Show()
    End Sub

    Private Sub ToolStripMenuItem27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem27.Click
        Dim frm As New frmLoopCal()
        frm.MdiParent = Me
        frm.Tag = DeviceList.SelectedNode.Tag
        Me.Refresh()
        frm.Show()
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Dim cfg As New frmCfg()
        cfg.MdiParent = Me
        cfg.Tag = DeviceList.SelectedNode.Tag
        Me.Refresh()
        cfg.Show()
    End Sub

    Private Sub ToolStripMenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem12.Click
        Dim hartAddr As New frmSet_ShtAddress()
        hartAddr.MdiParent = Me
        hartAddr.Tag = DeviceList.SelectedNode.Tag
        Me.Refresh()
        hartAddr.Show()
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Dim frm As New frmLoopCal()
        frm.MdiParent = Me
        frm.Tag = DeviceList.SelectedNode.Tag
        Me.Refresh()
        frm.Show()
    End Sub

    Private Sub ToolStripMenuItem35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem35.Click
        Dim hart_Addr As New frmSet_ShtAddress()
        hart_Addr.MdiParent = Me
        hart_Addr.Tag = DeviceList.SelectedNode.Tag
        Me.Refresh()
        hart_Addr.Show()
    End Sub

    Private Sub ToolStripMenuItem25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem25.Click
        Dim cfg As New frmCfg()
        cfg.MdiParent = Me
        cfg.Tag = DeviceList.SelectedNode.Tag
        Me.Refresh()
        cfg.Show()
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        Dim frm As New frmWP_Point_Offset()
        frm.MdiParent = Me
        frm.Tag = DeviceList.SelectedNode.Tag
        Me.Refresh()
        frm.Show()
    End Sub

    ''' <summary>
    ''' Backup runs on the UI thread and blocks until Cmd_138 returns; Refresh repaints the disabled
    ''' controls first and Disp_Percent(1, 1) shows a full bar while waiting.
    ''' </summary>
    Private Sub ToolStripMenuItem36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem36.Click
        Dim Short_Addr As Byte
        Call Disable_Opt()
        Me.Refresh()
        Call Disp_Percent(1, 1)
        ' The Tag string is converted to Byte implicitly, so a node with Tag "7" gives address 7.
        Short_Addr = DeviceList.SelectedNode.Tag
        If m_cHartComms.Cmd_138(Short_Addr, Backup_Recovery.Backup) Then
            MsgBox("备份成功！", MsgBoxStyle.Information, "提示")
        Else
            MsgBox("备份失败！", MsgBoxStyle.Exclamation, "提示")
        End If
        Call Enable_Opt()
        Call Disp_Percent(0, 1)
    End Sub

    ''' <summary>
    ''' Same blocking pattern as backup, but asks Cmd_138 for a restore of factory values.
    ''' </summary>
    Private Sub ToolStripMenuItem39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem39.Click
        Dim Short_Addr As Byte
        Call Disable_Opt()
        Me.Refresh()
        Call Disp_Percent(1, 1)
        Short_Addr = DeviceList.SelectedNode.Tag
        If m_cHartComms.Cmd_138(Short_Addr, Backup_Recovery.Recovery) Then
            MsgBox("恢复出厂值成功！", MsgBoxStyle.Information, "提示")
        Else
            MsgBox("恢复出厂值失败！", MsgBoxStyle.Exclamation, "提示")
        End If
        Call Enable_Opt()
        Call Disp_Percent(0, 1)
    End Sub

    ''' <summary>
    ''' Opens the density window for the selected device in the same way as the other tool windows.
    ''' </summary>
    Private Sub 密度设置液位ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 密度设置液位ToolStripMenuItem.Click
        Dim frm As New frmDensity()
        frm.MdiParent = Me
        frm.Tag = DeviceList.SelectedNode.Tag
        Me.Refresh()
        frm.Show()
    End Sub

End Class

' Menu handlers of the main MDI window that open child forms for the device picked in DeviceList,
' run backup and factory-restore commands, and open pressure-controller windows. Most device
' handlers copy the selected tree node's Tag into the child form's Tag, so a node must be selected
' before they run. The two controller handlers check the saved controller port against the HART
' modem port, clear the PressControls flags, open a child form docked at the top, and then disable
' the controller menus. Backup and restore run synchronously between Disable_Opt and Enable_Opt,
' with Disp_Percent showing progress.
Imports System.IO.Ports
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub FlukeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlukeToolStripMenuItem.Click
        Dim con_port As UInt16

        ' Read_Port gives the saved port name for the "控制器" key, and PortName_To_Num turns it into
        ' a number. The same-port test runs first, so if both numbers are 0 the user sees the
        ' same-port warning, not the invalid-port one.
        con_port = PortName_To_Num(Read_Port("控制器"))
        If con_port = m_cHartComms.ComPort Then
            MsgBox("控制器的串口号和HART调制解调器的串口号相同！", MsgBoxStyle.Exclamation, "警告")
            Exit Sub
        End If
        If con_port = 0 Then
            MsgBox("无效的串口号！", MsgBoxStyle.Exclamation, "警告")
            Exit Sub
        End If
        ' Both PressControls flags are cleared before the new controller window opens, so no other
        ' controller-type flag stays set while it runs.
        PressControls.c7250xi = False
        PressControls.cPPC4E = False
        ' Refresh repaints the main form before the child form is created and shown.
        Refresh()
        Dim frm As New frmPPC4EX
        frm.MdiParent = Me
        frm.Top = 0
        frm.Dock = DockStyle.Top
        ' The checked port number is passed to the child through conPort; no connection is made in
        ' this handler.
        frm.conPort = con_port
        frm.Show()
        控制器CToolStripMenuItem.Enabled = False
        menuControlsPortSet.Enabled = False
    End Sub

    ''' <summary>
    ''' Same checks and steps as the Fluke handler; the only difference is that it opens frmRuska.
    ''' </summary>
    Private Sub RusskaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RusskaToolStripMenuItem.Click
        Dim con_port As UInt16
        con_port = PortName_To_Num(Read_Port("控制器"))
        If con_port = m_cHartComms.ComPort Then
            MsgBox("控制器的串口号和HART调制解调器的串口号相同！", MsgBoxStyle.Exclamation, "警告")
            Exit Sub
        End If
        If con_port = 0 Then
            MsgBox("无效的串口号！", MsgBoxStyle.Exclamation, "警告")
            Exit Sub
        End If
        PressControls.c7250xi = False
        PressControls.cPPC4E = False
        Refresh()
        Dim frm As New frmRuska
        frm.MdiParent = Me
        frm.Top = 0
        frm.Dock = DockStyle.Top
        frm.conPort = con_port
        frm.Show()
        控制器CToolStripMenuItem.Enabled = False
        menuControlsPortSet.Enabled = False
    End Sub
    Private Sub menuControlsPortSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuControlsPortSet.Click
        Dim frNew As New frmPort
        frNew.MdiParent = Me
        ' The Tag "控制器" tells frmPort which saved port to show and save. frmPort disables the main
        ' form's options while it is open.
        frNew.Tag = "控制器"

        frNew.Show()
    End Sub

    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click
        Dim frm As frmPress_Sens_Init
        frm = New frmPress_Sens_Init()
        frm.MdiParent = Me
        ' SelectedNode.Tag carries the device address, which the backup handler reads as a Byte.
        ' With no node selected, SelectedNode is Nothing and this line throws.
        frm.Tag = DeviceList.SelectedNode.Tag
        Refresh()
        frm.Show()

    End Sub

    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click
        Dim frm As New frmCap_TC
        frm.MdiParent = Me
        frm.Tag = DeviceList.SelectedNode.Tag
        Refresh()
        frm.Show()
    End Sub

    Private Sub ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem10.Click
        Dim frm As New frmCap_Linear
        frm.MdiParent = Me
        ' The Tag picks the mode of frmCap_Linear: "制造商" here and in the 线性补偿 handler, "用户" in the
        ' user range handler.
        frm.Tag = "制造商"
        Refresh()
        frm.Show()
    End Sub


    Private Sub 组态ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 组态ToolStripMenuItem.Click
        Dim frm As new frmCfg()
        frm.MdiParent = Me
        frm.Tag = DeviceList.SelectedNode.Tag
        Refresh()
        frm.Show()
    End Sub

    Private Sub 基本信息ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 基本信息ToolStripMenuItem.Click
        Dim frm As new frmInfo()
        frm.MdiParent = Me
        frm.Tag = DeviceList.SelectedNode.Tag
        Refresh()
        frm.Show()
    End Sub

    Private Sub 电流微调ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 电流微调ToolStripMenuItem.Click
        Dim frm As New frmLoopCal
        frm.MdiParent = Me
        frm.Tag = DeviceList.SelectedNode.Tag
        Refresh()
        frm.Show()
    End Sub

    Private Sub 小数位数设置ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 小数位数设置ToolStripMenuItem.Click
        Dim frm As New frmWP_Point_Offset
        frm.MdiParent = Me
        frm.Tag = DeviceList.SelectedNode.Tag
        Refresh()
        frm.Show()
    End Sub

    Private Sub 介质密度液位ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 介质密度液位ToolStripMenuItem.Click
        Dim frm As New frmDensity
        frm.MdiParent = Me
        frm.Tag = DeviceList.SelectedNode.Tag
        Refresh()
        frm.Show()
    End Sub

    Private Sub 更改地址ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 更改地址ToolStripMenuItem.Click
        Dim frm As New frmSet_ShtAddress
        frm.MdiParent = Me
        frm.Tag = DeviceList.SelectedNode.Tag
        Refresh()
        frm.Show()
    End Sub

    Private Sub 备份数据ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 备份数据ToolStripMenuItem.Click
        Dim Polled_Address As Byte
        ' Options are disabled and the form repainted before Cmd_138 because the call blocks the
        ' UI thread, and nothing repaints until it returns.
        Disable_Opt()
        Refresh()
        Disp_Percent(1, 1)

        ' Tag is converted implicitly to Byte, so a value outside 0 to 255 raises an overflow
        ' error here.
        Polled_Address = DeviceList.SelectedNode.Tag

        ' Cmd_138 with Backup_Recovery.Backup; its Boolean result picks the success or failure
        ' message.
        If m_cHartComms.Cmd_138(Polled_Address, Backup_Recovery.Backup) Then
            MsgBox("备份成功！", MsgBoxStyle.Information, "提示")
        Else
            MsgBox("备份失败！", MsgBoxStyle.Exclamation, "提示")
        End If
        ' MsgBox is modal, so options stay disabled and progress stays shown until the user closes
        ' the message.
        Enable_Opt()
        Disp_Percent(0, 1)
    End Sub

    Private Sub 恢复出厂值ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 恢复出厂值ToolStripMenuItem.Click
        Dim Polled_Address As Byte
        Disable_Opt()
        Refresh()
        Disp_Percent(1, 1)

        Polled_Address = DeviceList.SelectedNode.Tag

        ' Same command as the backup handler, sent with Backup_Recovery.Recovery instead.
        If m_cHartComms.Cmd_138(Polled_Address, Backup_Recovery.Recovery) Then
            MsgBox("恢复出厂值成功！", MsgBoxStyle.Information, "提示")
        Else
            MsgBox("恢复出厂值失败！", MsgBoxStyle.Exclamation, "提示")
        End If
        Enable_Opt()
        Disp_Percent(0, 1)
    End Sub

    Private Sub 传感器初始化ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 传感器初始化ToolStripMenuItem.Click
        Dim frm As New frmPress_Sens_Init
        frm.MdiParent = Me
        frm.Tag = DeviceList.SelectedNode.Tag
        Refresh()
        frm.Show()
    End Sub

    Private Sub 传感器状态ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 传感器状态ToolStripMenuItem.Click
        Dim frm As New frmCap_State
        frm.MdiParent = Me
        frm.Tag = DeviceList.SelectedNode.Tag
        Refresh()
        frm.Show()
    End Sub

    Private Sub 温度补偿ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 温度补偿ToolStripMenuItem1.Click
        Dim frm As New frmCap_TC
        frm.MdiParent = Me
        frm.Tag = DeviceList.SelectedNode.Tag
        Refresh()
        frm.Show()
    End Sub

    Private Sub 线性补偿ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 线性补偿ToolStripMenuItem.Click
        Dim frm As New frmCap_Linear
        frm.MdiParent = Me
        frm.Tag = "制造商"
        Refresh()
        frm.Show()
    End Sub

    Private Sub 用户量程校准ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 用户量程校准ToolStripMenuItem1.Click
        Dim frm As New frmCap_Linear
        frm.MdiParent = Me
        ' "用户" makes frmCap_Linear work in user-range mode instead of "制造商" mode.
        frm.Tag = "用户"
        Refresh()
        frm.Show()
    End Sub

    Private Sub 用户量程校准状态ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 用户量程校准状态ToolStripMenuItem.Click
        Dim frm As New frmCap_UserLinearFlag
        frm.MdiParent = Me
        frm.Tag = DeviceList.SelectedNode.Tag
        Refresh()
        frm.Show()
    End Sub

    ''' <summary>
    ''' Opens frmInfo exactly as the 基本信息 handler does.
    ''' </summary>
    Private Sub ToolStripMenuItem37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem37.Click
        Dim frm As New frmInfo()
        frm.MdiParent = Me
        frm.Tag = DeviceList.SelectedNode.Tag
        Refresh()
        frm.Show()
    End Sub

    Private Sub ToolStripMenuItem24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem24.Click
        Dim frm As New frmCfg
        frm.MdiParent = Me
        frm.Tag = DeviceList.SelectedNode.Tag
        Refresh()
        frm.Show()
    End Sub

    Private Sub ToolStripMenuItem38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem38.Click
        Dim frm As New frmLoopCal
        frm.MdiParent = Me
        frm.Tag = DeviceList.SelectedNode.Tag
        Refresh()
        frm.Show()
    End Sub

    Private Sub ToolStripMenuItem65_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem65.Click
        Dim frm As New frmSet_ShtAddress
        frm.MdiParent = Me
        frm.Tag = DeviceList.SelectedNode.Tag
        Refresh()
        frm.Show()
    End Sub

    Private Sub 温ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 温ToolStripMenuItem.Click
        Dim frm As New frmTemp_MfrConfig
        frm.MdiParent = Me
        frm.Tag = DeviceList.SelectedNode.Tag
        Refresh()
        frm.Show()
    End Sub

    Private Sub ToolStripMenuItem60_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem60.Click
        Dim frm As New frmTemp_MfrCal
        frm.MdiParent = Me
        frm.Tag = DeviceList.SelectedNode.Tag
        Refresh()
        frm.Show()
    End Sub

    Private Sub 变量监视ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 变量监视ToolStripMenuItem.Click
        Dim j As Byte
        Dim count As Byte = 0
        Dim frm As frmScan
        ' Checks m_Device_Param slots 0 to 15, so count can reach at most 16, which fits in a
        ' Byte.
        For j = 0 To 15
            If m_Device_Param(j).OnlineFlag = True Then
                count = count + 1
            End If
        Next
        ' frmScan opens only if at least one device is online. It gets no Tag, unlike the
        ' per-device forms.
        If count = 0 Then
            MsgBox("没有在线设备！", MsgBoxStyle.Exclamation, "警告")
            Exit Sub
        End If
        frm = New frmScan()
        frm.MdiParent = Me
        Refresh()
        frm.Show()
    End Sub

End Class

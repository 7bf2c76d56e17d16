''' <summary>
''' Each test puts a device in the tree with Online and opens a window from the main menu. It then
''' works the window's controls, or calls its routines by name through Run, and checks both what the
''' window shows and what the device holds. It checks the device by re-reading it through
''' m_cHartComms into m_Device_Param. Tests share one program and run one at a time, so any test
''' that changes a device puts the values back in a Finally block, for example range 0..100 kPa,
''' address 6, serial 100004 and rig pressure 0. Warnings are checked through the message texts
''' recorded in Shown.
''' </summary>
<Collection("Program")>
Public Class DeviceFormTests
    Private Function Open(ByVal addr As Byte, ByVal item As ToolStripMenuItem) As Form
                Online(addr)
        ' If the item opens no new child window, Nothing comes back and the cast in the caller
        ' gives Nothing too.
        Return Program.Click(item)
    End Function

    <Fact>
    Public Sub InfoReadsAndWritesMessageTagDateAndAssembly()
        Ui(Sub()
            Dim frm As frmInfo = Open(4, Main.基本信息ToolStripMenuItem)
            ' The window's initial read fills the tag and enables the set button only when it has
            ' finished.
            WaitFor(Function() frm.btSet.Enabled AndAlso frm.txtTag.Text <> "")
            frm.txtMessage.Text = "hello world"
            frm.txtTag.Text = "PT101"
            frm.txtDescriptor.Text = "LINE 2"
            frm.txtYear.Text = "2026" : frm.txtMonth.Text = "3" : frm.txtDay.Text = "7"
            frm.txtAssemblyNumber.Text = "1234"
            frm.btSet.PerformClick()
            ' The node text carries the address as two digits, so the wait ends once the new tag
            ' has reached the tree.
            WaitFor(Function() Main.DeviceList.SelectedNode.Text = "地址：04  PT101")
            frm.Close()
            ' And, not AndAlso, makes all three re-reads run even if one fails, and each one
            ' refreshes m_Device_Param(4).
            Assert.True(m_cHartComms.Cmd_12(4) And m_cHartComms.Cmd_13(4) And m_cHartComms.Cmd_16(4))
            ' The message reads back in capitals, unlike the lower-case text typed.
            Assert.Equal("HELLO WORLD", m_Device_Param(4).strMessage.Trim())
            Assert.Equal("LINE 2", m_Device_Param(4).strDescriptor.Trim())
            ' Year, month and day read back as eight digits, with month and day padded to two.
            Assert.Equal("20260307", m_Device_Param(4).strDateStr)
            Assert.Equal(1234, m_Device_Param(4).lFinalAssemblyNumber)
               End Sub)
    End Sub

    <Fact>
    Public Sub InfoWarnsOnAnEmptyFieldAndShowsAFailedWrite()
        Ui(Sub()
            ' The bar's maximum is set to 1 first, so the 4 checked below can only have come from
            ' the window's load.
            Main.ToolStripProgressBar1.Maximum = 1
            Dim frm As frmInfo = Open(4, Main.基本信息ToolStripMenuItem)
            WaitFor(Function() frm.btSet.Enabled AndAlso frm.txtTag.Text <> "")
            ' The read that Load starts runs on the window's thread, so its four steps show in
            ' the main window's status bar.
            Assert.Equal(4, Main.ToolStripProgressBar1.Maximum)
            frm.txtMessage.Text = ""
            ' Write_Info is called directly with address 4, so it runs to its end before the next
            ' line.
            Run(frm, "Write_Info", CByte(4))
            Assert.Contains("消息不得为空！", Shown)
            ' An empty assembly number stops the write before anything is sent.
            frm.txtMessage.Text = "NOT SENT" : frm.txtAssemblyNumber.Text = ""
            Run(frm, "Write_Info", CByte(4))
            Assert.Contains("装配号不得为空！", Shown)
            ' The message is re-read from the device to show that the blocked write left it
            ' unchanged.
            Assert.True(m_cHartComms.Cmd_12(4))
            Assert.NotEqual("NOT SENT", m_Device_Param(4).strMessage.Trim())
            ' A write that fails part way is shown, and the window is given back.
            frm.txtAssemblyNumber.Text = "12a"
            frm.btSet.PerformClick()
            ' The count of 3 is the two warnings above plus the box for this failed write.
            WaitFor(Function() frm.btSet.Enabled AndAlso Shown.Count = 3)
            frm.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub ConfigurationWritesRangeDampingAndFunctionAndShowsLiveValues()
        Ui(Sub()
            SetRig(50, 20, 0)
            Dim frm As frmCfg = Open(4, Main.组态ToolStripMenuItem)
            Try
                WaitFor(Function() frm.txtScanPV.Text <> "" AndAlso frm.Panel1.Enabled)
                ' The rig's 50 kPa shows within two decimals before anything is written.
                Assert.Equal(50.0, CDbl(frm.txtScanPV.Text), 2)
                frm.txtZero.Text = "0" : frm.txtSpan.Text = "400" : frm.txtDamp.Text = "1.5"
                frm.cbFunction.Text = "Square Root"
                frm.btWrite.PerformClick()
                ' 50 of 0..400 is 12.5 %, and the square root function makes it 35.36 %, 9.657 mA.
                WaitFor(Function() frm.txtScanCurrent.Text = "9.6569" AndAlso frm.Panel1.Enabled)
                ' Cmd_15 refreshes the upper range and damping held for device 4.
                Assert.True(m_cHartComms.Cmd_15(4))
                Assert.Equal(400.0F, m_Device_Param(4).fPV_Upper)
                Assert.Equal(1.5F, m_Device_Param(4).fPV_Damp)
            Finally
                ' The transfer function is put back to Linear and the range to 0..100 kPa, so
                ' other tests see a straight 4 to 20 mA line.
                m_cHartComms.Cmd_47(4, "Linear")
                m_cHartComms.Cmd_35(4, "kPa", 0, 100)
                frm.Close()
                SetRig(0, 20, 0)
            End Try
            ' Closing waits for the live reading under way, and starts no other.
            Assert.False(CType(Member(frm, "wrkScan"), ComponentModel.BackgroundWorker).IsBusy)
               End Sub)
    End Sub

    <Fact>
    Public Sub UnitChangeConvertsTheRangeAndZeroingMovesThePrimaryVariable()
        Ui(Sub()
            SetRig(30, 20, 0)
            Dim frm As frmCfg = Open(4, Main.组态ToolStripMenuItem)
            Try
                WaitFor(Function() frm.txtSpan.Text = "100" AndAlso frm.Panel1.Enabled, 3000)
                frm.cbCfgPVUnit.SelectedItem = "MPa"
                ' The range converts from 100 kPa to 0.1 MPa, and converting back must give 100
                ' again.
                WaitFor(Function() frm.txtSpan.Text = "0.1")
                frm.cbCfgPVUnit.SelectedItem = "kPa"
                WaitFor(Function() frm.txtSpan.Text = "100")
                ' 量程下限 moves to the present value and keeps the span.
                frm.btLowOffset.PerformClick()
                ' With the rig at 30 and range 0..100, the lower value becomes 30 and the upper
                ' value 100 + 30 = 130.
                WaitFor(Function() frm.txtZero.Text = "30")
                Assert.Equal("130", frm.txtSpan.Text)
                ' 清零 makes the present value the zero.
                frm.btZeroOffset.PerformClick()
                WaitFor(Function() frm.txtScanPV.Text = "0.000")
            Finally
                m_cHartComms.Cmd_35(4, "kPa", 0, 100)
                ' Zeros are written to the four EEPROM bytes from offset 16 of device 4, which the
                ' Finally clears along with the range.
                m_Device_Param(4).EEPROM(16) = 0 : m_Device_Param(4).EEPROM(17) = 0 : m_Device_Param(4).EEPROM(18) = 0 : m_Device_Param(4).EEPROM(19) = 0
                m_cHartComms.Cmd_129_P(4, m_Device_Param(4).EEPROM, 16, 4)
                frm.Close()
                SetRig(0, 20, 0)
            End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' While the device at 1 does not answer (a unique ID no device has), stopping can't release
    ''' the loop and the dialog keeps no close box; once it answers again, stopping does.
    ''' </summary>
    Private Sub StopOnlyOnceTheDeviceAnswers(ByVal frm As frmLoopCal, ByVal stopButton As Button, ByVal warning As String)
        m_Device_Connection(1).abyUniqueID(4) = &HEE
        stopButton.PerformClick()
        Assert.Contains(warning, Shown)
        Assert.False(frm.ControlBox)
        ' The connection record at address 1 is refreshed by Cmd_0 succeeding, and only after that
        ' does the second stop succeed.
        Assert.True(m_cHartComms.Cmd_0(1))
        stopButton.PerformClick()
        Assert.True(frm.ControlBox)
    End Sub

    <Fact>
    Public Sub LoopTestFixesTheCurrentUntilStopped()
        Ui(Sub()
            Dim frm As frmLoopCal = Open(1, Main.电流微调ToolStripMenuItem)
            frm.btStartChk.PerformClick()
            frm.rbtCheck4.Checked = True
            ' The fourth choice fixes the loop at 12 mA, as Cmd_2 reads back.
            frm.btSendChkData.PerformClick()
            Assert.True(m_cHartComms.Cmd_2(1))
            Assert.Equal(12.0F, m_Device_Param(1).fPV_Current)
            StopOnlyOnceTheDeviceAnswers(frm, frm.btStopChk, "退出固定回路电流失败!")
            Assert.True(m_cHartComms.Cmd_2(1))
            ' Released, the current follows the rig again: 0 kPa in 0..100 is 0 %, which is 4 mA.
            Assert.Equal(4.0F, m_Device_Param(1).fPV_Current)
            frm.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub LoopCalibrationShowsABadReadingAndKeepsTheDialogUntilTheLoopIsReleased()
        Ui(Sub()
            Dim frm As frmLoopCal = Open(1, Main.电流微调ToolStripMenuItem)
            frm.btStartCal.PerformClick()
            frm.txtTheor.SelectedItem = "4mA"
            ' "4.0x" is not a number, so exactly one box appears and nothing is sent.
            frm.txtCal.Text = "4.0x" : frm.btSendCalData.PerformClick()
            Assert.Single(Shown)
            StopOnlyOnceTheDeviceAnswers(frm, frm.btStopCal, "退出固定电流模式失败!")
            frm.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub DecimalPointWriteProtectionAndZeroOffsetAreWrittenAndReadBack()
        Ui(Sub()
            Dim frm As frmWP_Point_Offset = Open(4, Main.小数位数设置ToolStripMenuItem)
            Try
                frm.cbPoint.Text = "2" : frm.btSet_Point.PerformClick()
                frm.cbWP.Text = "Yes" : frm.btSet_wp.PerformClick()
                frm.txtZeroOffset.Text = "1.5" : frm.btSet_Offset.PerformClick()
                frm.btRd.PerformClick()
                Assert.Equal("2", frm.cbPoint.Text)
                Assert.Equal("Yes", frm.cbWP.Text)
                ' With two decimal places set, the offset of 1.5 reads back as "1.50".
                Assert.Equal("1.50", frm.txtZeroOffset.Text)
            Finally
                frm.cbWP.Text = "No" : frm.btSet_wp.PerformClick()
                frm.txtZeroOffset.Text = "0" : frm.btSet_Offset.PerformClick()
                frm.Close()
            End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub DensityIsWrittenAndReadBackAndAnEmptyValueWarns()
        Ui(Sub()
            Dim frm As frmDensity = Open(1, Main.介质密度液位ToolStripMenuItem)
            ' The density shows with three decimals, and 1 is the value the test puts back at the
            ' end.
            Assert.Equal("1.000", frm.txtDensity.Text)
            frm.txtDensity.Text = "0.85" : frm.btWr.PerformClick()
            frm.btRd.PerformClick()
            Assert.Equal("0.850", frm.txtDensity.Text)
            frm.txtDensity.Text = "" : frm.btWr.PerformClick()
            Assert.Contains("密度参数不得为空！", Shown)
            frm.txtDensity.Text = "1" : frm.btWr.PerformClick()
            frm.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub BackupAndRestoreBringBackTheSavedEeprom()
        Ui(Sub()
                        Online(6)
            ' eep refers to the same array that m_Device_Param(6) holds, so PutFloat writes
            ' straight into the device's stored copy.
            Dim eep() As Byte = m_Device_Param(6).EEPROM
            ' 2.5 goes at EEPROM offset 4, and Cmd_129_P writes those 4 bytes to device 6.
            HartDLL.BHDrv_PutFloat(2.5F, 4, eep(0), 1)
            Assert.True(m_cHartComms.Cmd_129_P(6, eep, 4, 4))
            Main.备份数据ToolStripMenuItem.PerformClick()
            HartDLL.BHDrv_PutFloat(3.5F, 4, eep(0), 1)
            Assert.True(m_cHartComms.Cmd_129_P(6, eep, 4, 4))
            Main.恢复出厂值ToolStripMenuItem.PerformClick()
            Assert.Equal({"备份成功！", "恢复出厂值成功！"}, Shown)
            ' Cmd_130_P reads the 4 bytes at offset 4 back into m_Device_Param(6).EEPROM, so the
            ' check sees the restored 2.5, not the 3.5 written after the backup.
            Assert.True(m_cHartComms.Cmd_130_P(6, 4, 4))
            Assert.Equal(2.5F, HartDLL.BHDrv_PickFloat(4, m_Device_Param(6).EEPROM(0), 1))
               End Sub)
    End Sub

    <Fact>
    Public Sub ShortAddressChangeMovesTheDeviceAndItsNode()
        Ui(Sub()
            Dim frm As frmSet_ShtAddress = Open(6, Main.更改地址ToolStripMenuItem)
            Try
                ' The list's index is the new address, so index 9 moves the device to address 9.
                frm.ComboBox1.SelectedIndex = 9
                WaitFor(Function() frm.lbCurrAddr.Text = "09" AndAlso frm.Panel1.Enabled)
                Assert.Equal("9", Main.DeviceList.SelectedNode.Tag)
                ' This fails only if address 6 still answers with byError 5.
                Assert.False(m_cHartComms.Cmd_0(6) AndAlso m_Device_Connection(6).byError = 5)
                Assert.True(m_cHartComms.Cmd_13(9))
                ' The device keeps its tag when it moves to address 9.
                Assert.Equal("CAP06", m_Device_Param(9).strTag.Trim())
            Finally
                frm.ComboBox1.SelectedIndex = 6
                WaitFor(Function() frm.lbCurrAddr.Text = "06" AndAlso frm.Panel1.Enabled)
                frm.Close()
            End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub SensorInitialisationWritesOneOrAllDevices()
        Ui(Sub()
            Dim frm As frmPress_Sens_Init = Open(4, Main.传感器初始化ToolStripMenuItem)
            Try
                ' Device 4's serial number shows on opening as 100004.
                Assert.Equal("100004", frm.txtSn.Text)
                frm.txtSn.Text = "00A0F0" : frm.txtSensorLow.Text = "-10" : frm.txtSensorUp.Text = "200"
                frm.btSet.PerformClick()
                frm.btRead.PerformClick()
                Assert.Equal({"00A0F0", "-10", "200"}, {frm.txtSn.Text, frm.txtSensorLow.Text, frm.txtSensorUp.Text})
                ' For all devices the serial number counts on in tree order.
                Dim group As TreeNode = Main.DeviceList.Nodes(0)
                ' Emptying the group and adding 4 then 6 fixes the tree order that the set-all
                ' numbering follows.
                group.Nodes.Clear()
                Online(4) : Online(6)
                frm.btSetAll.PerformClick()
                Assert.True(m_cHartComms.Cmd_130_P(6, 20, 3))
                ' Device 4 gets 00A0F0 and the next device in tree order, 6, gets 00A0F1, read as
                ' 3 bytes at EEPROM offset 20.
                Assert.Equal(&HA0F1UI, HartDLL.BHDrv_PickInt24(20, m_Device_Param(6).EEPROM(0), 1))
                frm.txtSn.Text = "" : frm.btSet.PerformClick()
                Assert.Contains("传感器序列号不得为空！", Shown)
            Finally
                frm.txtSensorLow.Text = "0" : frm.txtSensorUp.Text = "100"
                frm.txtSn.Text = "100004" : frm.btSet.PerformClick()
                Main.DeviceList.SelectedNode = Main.DeviceList.Nodes(0).Nodes("6")
                ' Device 6's original serial is written through the same two routines the window
                ' uses, with node 6 selected first.
                frm.txtSn.Text = "100006" : Run(frm, "Import_Init_Data", CByte(6), CByte(0)) : Run(frm, "Write_Sensor_Init", CByte(6))
                frm.Close()
            End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub SiGainIsShownWrittenAndChangesTheCode()
        Ui(Sub()
            SetRig(500, 20, 0)
            ' The device at address 1 is added so its row appears in the grid, but its code is not
            ' polled.
            Online(1)
            Dim frm As frmSi_Gain = Open(2, Main.传感器增益设置ToolStripMenuItem)
            Try
                ' Row 2 is the board at address 2. The wait holds until its gain shows "8" and its
                ' code has been read.
                WaitFor(Function() "8".Equals(frm.Dgv1.Rows(2).Cells(4).Value) AndAlso frm.Dgv1.Rows(2).Cells(3).Value IsNot Nothing)
                Assert.Equal(35000.0F, CSng(frm.Dgv1.Rows(2).Cells(3).Value))
                ' Only the Si boards' codes are polled, not the Cap's at 1.
                Pump(600)
                Assert.Null(frm.Dgv1.Rows(1).Cells(3).Value)
                ' Gain index 4 shows as "16" and index 3, restored below, shows as "8". At the
                ' rig's 500, the higher gain moves the code from 35000 to 60000.
                Run(frm, "Write_Gain", CByte(2), CByte(4))
                Assert.True(m_cHartComms.Cmd_133_P(2))
                Assert.Equal(60000.0F, m_Device_Param(2).fPVCode)
                ' Clicking the gain cell offers the stored gain and writes nothing.
                frm.Dgv1.CurrentCell = frm.Dgv1.Rows(2).Cells(4)
                ' The cell click is raised by calling the handler, since a grid cell has no
                ' PerformClick.
                Run(frm, "Dgv1_CellClick", frm.Dgv1, New DataGridViewCellEventArgs(4, 2))
                Dim gain As ComboBox = Member(frm, "cmb_Gain")
                Assert.True(gain.Visible)
                Assert.Equal("16", gain.Text)
            Finally
                Run(frm, "Write_Gain", CByte(2), CByte(3))
                frm.Close()
                SetRig(0, 20, 0)
            End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub SiGainClosedWhileReadingLeavesNoReadRunning()
        Ui(Sub()
            Online(4)
            Dim frm As frmSi_Gain = Open(2, Main.传感器增益设置ToolStripMenuItem)
            ' Closed as a board's read is shown, so that read's completion comes after the close.
            Dim closing As Boolean
            AddHandler frm.Dgv1.CellValueChanged, Sub(sender, e)
                                                      ' The flag lets only the first value change queue a
                                                      ' Close, so later changes while closing queue no
                                                      ' more.
                                                      If Not closing Then frm.BeginInvoke(New MethodInvoker(AddressOf frm.Close))
                                                      closing = True
                                                  End Sub
            WaitFor(Function() frm.IsDisposed)
            Pump(500)
            ' Neither worker may still be busy once the closed window has pumped its queued
            ' completions.
            Assert.False(CType(Member(frm, "wrkReadSensInfo"), ComponentModel.BackgroundWorker).IsBusy)
            Assert.False(CType(Member(frm, "wrkReadCode"), ComponentModel.BackgroundWorker).IsBusy)
               End Sub)
    End Sub

    <Fact>
    Public Sub SensorStateShowsTheStatusWordAndWarnsWhenTheReadFails()
        Ui(Sub()
            SetRig(0, 25, 0)
            Dim frm As frmCap_State = Open(1, Main.传感器状态ToolStripMenuItem)
            ' With the rig at 25 degrees, the window shows these status, high, low and code values
            ' on opening.
            Assert.Equal({"00000000", "2.750", "2.250", "22500"}, {frm.txtState.Text, frm.txtCH.Text, frm.txtCL.Text, frm.txtSVCode.Text})
            ' No device was put at address 12, so the read fails, a warning is shown and the
            ' status box is cleared.
            Run(frm, "Read_State", CByte(12))
            Assert.Contains("读传感器状态失败！", Shown)
            Assert.Equal("", frm.txtState.Text)
            frm.Close()
            SetRig(0, 20, 0)
               End Sub)
    End Sub

    <Fact>
    Public Sub UserCalibrationIsEnabledAndDisabled()
        Ui(Sub()
            Dim frm As frmCap_UserLinearFlag = Open(4, Main.用户量程校准状态ToolStripMenuItem)
            Assert.Equal("禁用", frm.cmbFlag.Text)
            frm.cmbFlag.Text = "启用" : frm.btWrite.PerformClick()
            frm.btRead.PerformClick()
            Assert.Equal("启用", frm.cmbFlag.Text)
            ' Enabling is stored in device 4's EEPROM byte 73 as 187.
            Assert.Equal(187, m_Device_Param(4).EEPROM(73))
            frm.cmbFlag.Text = "禁用" : frm.btWrite.PerformClick()
            frm.Close()
               End Sub)
    End Sub
End Class

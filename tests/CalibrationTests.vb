''' <summary>
''' Tests for the calibration windows, each running on the UI thread through Ui and opening its
''' window by clicking the menu item through Program.Click. A test puts devices online, sets the rig
''' with SetRig (pressure, temperature, third value), drives the window's buttons or private methods
''' through Run, and then checks m_Device_Param, EEPROM values read back over HART, and the messages
''' collected in Shown. The tests share one collection, so they run one at a time over the shared
''' device table, device tree and rig, and several put the rig back to SetRig(0, 20, 0) afterwards.
''' </summary>
<Collection("Program")>
Public Class CalibrationTests
    ''' <summary>
    ''' The calibration windows list every device in the tree, so each test keeps only its own.
    ''' </summary>
    Private Function Open(ByVal addr As Byte, ByVal item As ToolStripMenuItem) As Form
        ' Clearing the tree first means that, after Online, addr is the only device listed, so the
        ' window opened next works on it alone.
        Main.DeviceList.Nodes(0).Nodes.Clear()
        Online(addr)
        Return Program.Click(item)
    End Function

    ''' <summary>
    ''' Takes the single at byte offset at from EEPROM(0) of the device; the tests call Cmd_130_P
    ''' first so that the block read covers the offsets they pick.
    ''' </summary>
    Private Function EepromFloat(ByVal addr As Byte, ByVal at As Integer) As Single
        Return HartDLL.BHDrv_PickFloat(CByte(at), m_Device_Param(addr).EEPROM(0), 1)
    End Function

    <Fact>
    Public Sub TemperatureCompensationDownloadsAFitThatReadsThePressureAtAnyTemperature()
        Ui(Sub()
               Dim frm As frmCap_TC = Open(5, Main.温度补偿ToolStripMenuItem1)
               Try
                   ' Three zones with the rig at -20, 20 and 60 degrees; each zone restarts on the
                   ' up stroke at point 1.
                   For Each zone In {Tuple.Create("低温", -20.0F), Tuple.Create("常温", 20.0F), Tuple.Create("高温", 60.0F)}
                       frm.cmbTemp.Text = zone.Item1 : frm.cmbUP_Down.Text = "上行程" : frm.cmbCount.Text = "1"
                       ' Up 1 to 5, then down 5 to 1, the window stepping on by itself.
                       For i As Integer = 1 To 10
                           ' cmbCount.Text is read on every pass because the window moves it on
                           ' after each reading, so the rig pressure always matches the point
                           ' about to be read.
                           SetRig(m_Device_Param(5).TC_SP(CByte(frm.cmbCount.Text)), zone.Item2, 0)
                           Run(frm, "Read_All_ADC")
                       Next
                   Next
                   ' The write button is only waited for after all readings are done; the window
                   ' enables it itself.
                   WaitFor(Function() frm.btWrCurr.Enabled)
                   ' The private download is invoked for address 5 with False and must report
                   ' success.
                   Assert.True(Run(frm, "Download_TC_Param", CByte(5), False))
                   ' 40 degrees is none of the three zones, so reading 60 kPa within one decimal
                   ' shows the downloaded fit holds between the zones too.
                   SetRig(60, 40, 0)
                   Assert.True(m_cHartComms.Cmd_131_P(5))
                   Assert.Equal(60.0, m_Device_Param(5).fPV_Linear_AD, 1)
               Finally
                   frm.Close()
                   SetRig(0, 20, 0)
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub CompensationDataIsSavedUnderTheSerialNumberAndImportedBack()
        Ui(Sub()
               Dim frm As frmCap_TC = Open(5, Main.温度补偿ToolStripMenuItem1)
               Try
                   ' One value in each of three different arrays, so that save and import are
                   ' checked across all of them.
                   m_Device_Param(5).TC_LT_Tadc(1) = -20 : m_Device_Param(5).TC_MT_Padc(3) = 0.5F : m_Device_Param(5).TC_HT_Padc_Back(5) = 0.875F
                   frm.btSave.PerformClick()
                   Assert.Equal("保存温补数据成功！", Shown.Last())
                   ' Zeroing them first means the values asserted next can only come from the
                   ' import.
                   m_Device_Param(5).TC_LT_Tadc(1) = 0 : m_Device_Param(5).TC_MT_Padc(3) = 0 : m_Device_Param(5).TC_HT_Padc_Back(5) = 0
                   frm.btImport.PerformClick()
                   Assert.Equal({-20.0F, 0.5F, 0.875F}, {m_Device_Param(5).TC_LT_Tadc(1), m_Device_Param(5).TC_MT_Padc(3), m_Device_Param(5).TC_HT_Padc_Back(5)})
                   ' Saving again asks first; No keeps the stored record.
                   Answer = DialogResult.No
                   frm.btSave.PerformClick()
                   ' 100005 is the number the record was stored under, so the second save finds it
                   ' and asks before overwriting.
                   Assert.Contains("编号[100005]的温补数据已经存在，要覆盖吗？", Shown)
                   Assert.Contains("编号[100005]的温补数据未保存！" & vbCrLf, Shown)
               Finally
                   frm.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub SiCompensationRecordsTheTemperatureCodeAndSiLinearOpensTheManufacturerCalibration()
        Ui(Sub()
               ' At 25 degrees and zero pressure, device 2 gives the temperature and pressure
               ' codes asserted below for point 1 at 常温.
               SetRig(0, 25, 0)
               Dim frm As frmCap_TC = Open(2, Main.ToolStripMenuItem9)
               frm.cmbTemp.Text = "常温" : frm.cmbUP_Down.Text = "上行程" : frm.cmbCount.Text = "1"
               Run(frm, "Read_All_ADC")
               Assert.Equal(22500.0F, m_Device_Param(2).TC_MT_Tadc(1))
               Assert.Equal(10000.0F, m_Device_Param(2).TC_MT_Padc(1))
               frm.Close()
               ' The Si linear menu item opens the linear window under the manufacturer
               ' calibration title.
               Dim linear As frmCap_Linear = Program.Click(Main.ToolStripMenuItem10)
               Assert.Equal("制造商线性校准", linear.Text)
               linear.Close()
               SetRig(0, 20, 0)
           End Sub)
    End Sub

    <Fact>
    Public Sub CompensationSetPointsChangeOnlyOnOkAndStayEachDevicesOwn()
        Ui(Sub()
               Main.DeviceList.Nodes(0).Nodes.Clear()
               ' Two devices with different sensor ranges, so the test can show each keeps its own
               ' set points.
               Online(2) : Online(5)
               Dim frm As frmCap_TC = Program.Click(Main.温度补偿ToolStripMenuItem1)
               Dim ok As Boolean = False
               ' The set point dialog is modal and PerformClick blocks until it closes; this timer
               ' finds it while open, stops itself so it acts once, types 10 as the first point,
               ' and presses OK or closes it.
               Dim typing As New Timer With {.Interval = 50}
               AddHandler typing.Tick, Sub()
                                           For Each dialog As frmTC_ResetSP In Application.OpenForms.OfType(Of frmTC_ResetSP)().ToList()
                                               typing.Stop()
                                               dialog.txtStandP1.Text = "10"
                                               If ok Then dialog.btOK.PerformClick() Else dialog.Close()
                                           Next
                                       End Sub
               ' The dialog shows the first device's points; closed without OK it changes nothing.
               typing.Start()
               frm.btResetSP.PerformClick()
               ' Closing without OK leaves point 5 at 1000 for device 2 and 100 for device 5.
               Assert.Equal({1000.0F, 100.0F}, {m_Device_Param(2).TC_SP(5), m_Device_Param(5).TC_SP(5)})
               ok = True : typing.Start()
               frm.btResetSP.PerformClick()
               ' With OK, both listed devices take 10 as point 1, not only the first one.
               Assert.Equal({10.0F, 10.0F}, {m_Device_Param(2).TC_SP(1), m_Device_Param(5).TC_SP(1)})
               frm.Close()
               ' Opened again, each device spreads its points over its own sensor range.
               frm = Program.Click(Main.温度补偿ToolStripMenuItem1)
               ' Reopening the window spreads the points over each sensor range again, so point 5
               ' is 1000 and 100 once more.
               Assert.Equal({1000.0F, 100.0F}, {m_Device_Param(2).TC_SP(5), m_Device_Param(5).TC_SP(5)})
               frm.Close()
           End Sub)
    End Sub

    ''' <summary>
    ''' Collects an up- and a down-stroke reading at each set point, as the operator does.
    ''' </summary>
    Private Sub Collect(ByVal frm As frmCap_Linear, ByVal sp() As Single, ByVal code As Func(Of Single))
        ' Set points are used from index 1 up to the count; index 0 is never read.
        For i As Integer = 1 To CInt(frm.cmbCount.Text)
            Dim target As Single = sp(i)
            SetRig(target, 20, 0)
            ' The device reading lags the rig change, so each point waits until the code is within
            ' 0.01 of its target.
            WaitFor(Function() Math.Abs(code() - target) < 0.01)
            frm.cmbPoint.Text = i.ToString
            ' Both strokes are read at every point, since a point with no readings stops the
            ' download, as the end of the next test shows.
            frm.cmbUP_Down.Text = "上行程" : frm.btRdCurr.PerformClick()
            frm.cmbUP_Down.Text = "下行程" : frm.btRdCurr.PerformClick()
        Next
    End Sub

    <Fact>
    Public Sub ManufacturerLinearCalibrationWritesTheFitToTheEeprom()
        Ui(Sub()
               Dim frm As frmCap_Linear = Open(5, Main.线性补偿ToolStripMenuItem)
               Try
                   frm.cmbCount.Text = "3"
                   ' With count 3, device 5's default manufacturer set points are 0, 50 and 100.
                   Assert.Equal({0.0F, 50.0F, 100.0F}, m_Device_Param(5).Mfr_Lin_SP.Skip(1).Take(3))
                   Collect(frm, m_Device_Param(5).Mfr_Lin_SP, Function() m_Device_Param(5).fPV_Linear_AD)
                   frm.btWrCurr.PerformClick()
                   Assert.Contains("下载地址[5]线性参数成功!", Shown)
                   ' Readings equal to the set points give a fit error below 0.001.
                   Assert.True(Math.Abs(CDbl(frm.lbError.Text)) < 0.001)
                   ' Reads 60 EEPROM bytes from offset 76, so the floats at 80, 84 and 88 come
                   ' from the device itself.
                   Assert.True(m_cHartComms.Cmd_130_P(5, 76, 60))
                   Assert.Equal(1.0, EepromFloat(5, 80), 3)
                   Assert.Equal(CSng(linearA(2)), EepromFloat(5, 84))
                   Assert.Equal(0.0F, EepromFloat(5, 88))
                   ' A point without readings stops the download.
                   frm.cmbCount.Text = "4"
                   ' Count 4 with only three points collected leaves point 4 empty.
                   frm.btWrCurr.PerformClick()
                   Assert.Contains("采集数据不完整！", Shown)
               Finally
                   frm.Close()
                   SetRig(0, 20, 0)
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub SetPointDialogChangesTheSetPointsOfEveryListedDevice()
        Ui(Sub()
               Online(1)
               Online(5)
               Dim frm As frmCap_Linear = Program.Click(Main.线性补偿ToolStripMenuItem)
               Dim typing As New Timer With {.Interval = 50}
               AddHandler typing.Tick, Sub()
                                           For Each dialog As frmLinear_ResetSP In Application.OpenForms.OfType(Of frmLinear_ResetSP)().ToList()
                                               typing.Stop()
                                               dialog.txt1.Text = "10"
                                               dialog.btOK.PerformClick()
                                           Next
                                       End Sub
               typing.Start()
               frm.btResetSP.PerformClick()
               Assert.Equal({10.0F, 10.0F}, {m_Device_Param(5).Mfr_Lin_SP(1), m_Device_Param(1).Mfr_Lin_SP(1)})
               Assert.Equal("10", frm.Dgv1.Rows(0).Cells(1).Value)
               frm.Close()
           End Sub)
    End Sub

    <Fact>
    Public Sub UserRangeCalibrationWritesTheFitAndTheRange()
        Ui(Sub()
               Dim frm As frmCap_Linear = Open(5, Main.用户量程校准ToolStripMenuItem1)
               Try
                   Assert.Equal("用户量程校准", frm.Text)
                   frm.cmbCount.Text = "2"
                   Collect(frm, m_Device_Param(5).User_Lin_SP, Function() m_Device_Param(5).fUser_Linear_AD)
                   frm.btWrCurr.PerformClick()
                   Assert.Contains("下载地址[5]线性参数成功!", Shown)
                   ' Two blocks are read: 60 bytes from 136 for the fit and 8 bytes from 229 for
                   ' the range.
                   Assert.True(m_cHartComms.Cmd_130_P(5, 136, 60) And m_cHartComms.Cmd_130_P(5, 229, 8))
                   Assert.Equal(1.0, EepromFloat(5, 140), 3)
                   Assert.Equal(0.0F, EepromFloat(5, 144))
                   ' The range limits at 229 and 233 are the two set points, 0 and 100, and the
                   ' power is 2 for two points.
                   Assert.Equal({0.0F, 100.0F}, {EepromFloat(5, 229), EepromFloat(5, 233)})
                   Assert.Equal(2, m_Device_Param(5).User_Linear_Power)
               Finally
                   frm.Close()
                   SetRig(0, 20, 0)
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub TemperatureAdvancedConfigurationWritesSensorTypeWireAndColdJunction()
        Ui(Sub()
               Dim frm As frmTemp_MfrConfig = Open(3, Main.温ToolStripMenuItem)
               Try
                   ' Set, then read back, to show the sensor type and wire resistance reach the
                   ' device.
                   frm.cmbSensorType.Text = "Cu100" : frm.txtWireRes.Text = "1.5" : frm.btSet.PerformClick()
                   frm.btRead.PerformClick()
                   Assert.Equal({"Cu100", "1.5"}, {m_Device_Param(3).strTemp_Type, frm.txtWireRes.Text})
                   frm.cmbSensorType.Text = "K" : frm.cmbColdEnable.Text = "开启" : frm.btSet.PerformClick()
                   frm.btRead.PerformClick()
                   Assert.Equal({"K", "开启"}, {frm.cmbSensorType.Text, frm.cmbColdEnable.Text})
                   ' An empty and a non-numeric wire resistance both give the same prompt, nothing
                   ' else is shown, and Panel1 stays enabled.
                   frm.cmbSensorType.Text = "Pt100" : frm.txtWireRes.Text = "" : frm.btSet.PerformClick()
                   frm.txtWireRes.Text = "1.5x" : frm.btSet.PerformClick()
                   Assert.Equal({"请输入导线电阻！", "请输入导线电阻！"}, Shown)
                   Assert.True(frm.Panel1.Enabled)
               Finally
                   frm.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub TemperatureManufacturerCalibrationFitsTheRangeAndDownloadsAll()
        Ui(Sub()
               Dim frm As frmTemp_MfrCal = Open(3, Main.ToolStripMenuItem60)
               Try
                   frm.cbType.Text = "400ohms"
                   Assert.Equal("400ohms", frm.lbDispST.Text)
                   Dim boxes() As TextBox = {frm.txt11, frm.txt12, frm.txt13, frm.txt14, frm.txt15}
                   Dim reads() As Button = {frm.btRd1, frm.btRd2, frm.btRd3, frm.btRd4, frm.btRd5}
                   For i As Integer = 0 To 4
                       ' Each step raises the rig's third value by 100 and the code by 10000; at i
                       ' = 2 the rig gets 200 and the window waits for 220000.
                       Dim code As String = (200000 + 10000 * i).ToString
                       SetRig(0, 20, 100 * i)
                       WaitFor(Function() frm.lbAD.Text = code)
                       reads(i).PerformClick()
                   Next
                   ' The range the device took meanwhile is the one checked, as it is the one sent.
                   m_cHartComms.Cmd_128_T(3, m_cHartComms.Get_Temp_SensorType_Code("80mV"))
                   Assert.True(m_cHartComms.Cmd_131_T(3))
                   frm.btWrC.PerformClick()
                   Assert.Equal({"采集数据不完整！"}, Shown)
                   Shown.Clear()
                   ' Back on 400ohms the download succeeds, and a rig value of 250 reads as 250.
                   m_cHartComms.Cmd_128_T(3, m_cHartComms.Get_Temp_SensorType_Code("400ohms"))
                   Assert.True(m_cHartComms.Cmd_131_T(3))
                   frm.btWrC.PerformClick()
                   Assert.Contains("下载[400ohms]线性数据成功！", Shown)
                   SetRig(0, 20, 250)
                   Assert.True(m_cHartComms.Cmd_3(3))
                   Assert.Equal(250.0, m_Device_Param(3).fPV, 0)
                   ' 全部 needs every range collected, then downloads them all.
                   frm.btWrA.PerformClick()
                   Assert.Contains("采集数据不完整！", Shown)
                   For Each row As String In {"2", "3", "4", "5"}
                       For i As Integer = 0 To 4
                           ' Copies the first row's codes into rows 2 to 5 by control name, txt21
                           ' up to txt55.
                           CType(frm.Controls.Find("txt" & row & (i + 1).ToString, True)(0), TextBox).Text = boxes(i).Text
                       Next
                   Next
                   frm.btWrA.PerformClick()
                   Assert.Contains("下载全部参数成功！", Shown)
                   ' Each range reads through the fit of its own row: the same codes stand for 250 Ω and 2500 Ω.
                   frm.cbType.Text = "400ohms"
                   Assert.True(m_cHartComms.Cmd_3(3))
                   Assert.Equal(250.0, m_Device_Param(3).fPV, 0)
                   frm.cbType.Text = "4000ohms"
                   Assert.True(m_cHartComms.Cmd_3(3))
                   Assert.Equal(2500.0, m_Device_Param(3).fPV, 0)
               Finally
                   frm.Close()
                   SetRig(0, 20, 0)
               End Try
               ' Closed, the window reads no more codes.
               Pump(300)
               Assert.False(CType(Member(frm, "wkScan"), ComponentModel.BackgroundWorker).IsBusy)
           End Sub)
    End Sub
End Class

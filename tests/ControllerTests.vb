Imports System.IO

<Collection("Program")>
Public Class ControllerTests
    ''' <summary>
    ''' Puts the controller stand-in on the PTY COM2 in the program's folder, as the start script does.
    ''' </summary>
    Private Function StartController() As Process
        ' The controller build output is reached by going four folders up from the program's
        ' folder, so the test project must be built beside it in that layout.
        Dim exe As String = Path.GetFullPath(Path.Combine(Folder, "../../../../stubs/Controller/bin/Release/net48/Controller.exe"))
        ' socat makes a raw pseudo-terminal without echo, links it as COM2 in the program's
        ' folder, and runs the controller under mono on its other end. The controller then answers
        ' whatever the program writes to COM2.
        Dim info As New ProcessStartInfo("socat", "PTY,link=COM2,raw,echo=0 EXEC:""mono " & exe & """") With {.WorkingDirectory = Folder, .UseShellExecute = False}
        ' The controller process starts without any LD_PRELOAD that the test run carries.
        info.EnvironmentVariables.Remove("LD_PRELOAD")
        ' The link a killed controller left behind would count as there.
        File.Delete(Path.Combine(Folder, "COM2"))
        Dim controller As Process = Process.Start(info)
        ' The window must not open before the link exists, so the wait holds until socat has made
        ' it.
        WaitFor(Function() File.Exists(Path.Combine(Folder, "COM2")))
        Return controller
    End Function

    Private Function RigPressure() As String
        ' First throws if rig.txt has no pressure line. SetRig always writes one, so a missing
        ' line means the file was overwritten elsewhere.
        Return File.ReadAllLines(Path.Combine(Folder, "rig.txt")).First(Function(l) l.StartsWith("pressure="))
    End Function

    <Fact>
    Public Sub Ppc4exShowsThePressureSetsAutoRangeDrivesAndVents()
        Ui(Sub()
               Dim controller As Process = StartController()
               Dim frm As frmPPC4EX = Program.Click(Main.FlukeToolStripMenuItem)
               Try
                   ' These values come from the window's first read cycle: auto range 200 and
                   ' pressure 0.
                   WaitFor(Function() frm.txt_AutoSpan.Text = "200" AndAlso frm.lbPPC4E_Press.Text = "0.000000")
                   Assert.Equal("表压", frm.cmb_AutoSpan_Unit.Text)
                   frm.txt_AutoSpan.Text = "300" : frm.btPPC4E_AutoSpanSet.PerformClick()
                   ' The write is given time to reach the controller before the read, so the read
                   ' cannot see the old 200.
                   Pump(500)
                   frm.btPPC4E_AutoSpan_Read.PerformClick()
                   WaitFor(Function() frm.txt_AutoSpan.Text = "300")
                   frm.txtSet.Text = "30" : frm.btOK.PerformClick()
                   WaitFor(Function() frm.lbPPC4E_Press.Text = "30.000000" AndAlso frm.lbPPC4E_Status.Visible)
                   ' rig.txt shows that the set point reached the controller, not only the
                   ' window's label.
                   Assert.Equal("pressure=30", RigPressure())
                   frm.btVent.PerformClick()
                   WaitFor(Function() frm.lbPPC4E_Press.Text = "0.000000")
               Finally
                   frm.btQuit.PerformClick()
                   controller.Kill()
               End Try
               ' Quitting gives the controller menu item back, even when an assertion above threw.
               Assert.True(Main.控制器CToolStripMenuItem.Enabled)
           End Sub)
    End Sub

    <Fact>
    Public Sub Controller7250xiShowsPressureUnitModeAndStabilitySetsAndVents()
        Ui(Sub()
               Dim controller As Process = StartController()
               ' The controller is set to absolute.
               Using port As New IO.Ports.SerialPort("COM2", 9600) With {.ReadTimeout = 3000}
                   port.Open()
                   port.Write("ARANGE=200,kPa,A" & vbCrLf)
                   ' ReadLine waits for the controller's reply, or at most the 3 s timeout, so the
                   ' absolute range is in place before the window's first read.
                   port.ReadLine()
               End Using
               Dim frm As frmRuska = Program.Click(Main.RusskaToolStripMenuItem)
               Try
                   WaitFor(Function() frm.lbPress.Text = "0.0000" AndAlso frm.lbCon_Mode.Text = "测量")
                   ' "kPa" and "绝压" follow from the kPa and A fields sent in ARANGE.
                   Assert.Equal({"kPa", "绝压"}, {frm.lbUnit.Text, frm.lbSens_Mode.Text})
                   frm.txtSet.Text = "25" : frm.btOK.PerformClick()
                   WaitFor(Function() frm.lbPress.Text = "25.0000" AndAlso frm.lbCon_Mode.Text = "控制" AndAlso frm.lbStable.Visible)
                   Assert.Equal("pressure=25", RigPressure())
                   frm.btVent.PerformClick()
                   WaitFor(Function() frm.lbCon_Mode.Text = "排放" AndAlso frm.lbPress.Text = "0.0000")
               Finally
                   frm.Close()
                   controller.Kill()
               End Try
               ' Closed by its window button, the window lets go of the port as 关闭 does.
               Assert.False(CType(Member(frm, "conCom"), IO.Ports.SerialPort).IsOpen)
           End Sub)
    End Sub

    <Fact>
    Public Sub ControllerPortSameAsHartOrZeroIsRefused()
        Ui(Sub()
               Try
                   Save_Port("控制器", "COM1")
                   ' Click returns Nothing because the refusal opens no child window. COM1 is the
                   ' port that the warning below calls the HART modem's.
                   Assert.Null(Program.Click(Main.FlukeToolStripMenuItem))
                   Save_Port("控制器", "COM0")
                   Assert.Null(Program.Click(Main.RusskaToolStripMenuItem))
                   ' Both warnings are recorded, in the order the two clicks raised them.
                   Assert.Equal({"控制器的串口号和HART调制解调器的串口号相同！", "无效的串口号！"}, Shown)
               Finally
                   ' Later tests expect the controller on COM2, where StartController puts it.
                   Save_Port("控制器", "COM2")
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub AutomaticCompensationStepsToTheNextSetPointOnceTheControllerIsStable()
        Ui(Sub()
               Dim controller As Process = StartController()
               Dim ppc As frmPPC4EX = Program.Click(Main.FlukeToolStripMenuItem)
               ' The window's first cycle reads the auto range; a run started before it has ended
               ' loses its set point to that cycle.
               WaitFor(Function() ppc.txt_AutoSpan.Text = "200" AndAlso PressControls.Opt_Code = 0)
               ' The group is emptied so that device 5 is the only one the compensation run works
               ' on.
               Main.DeviceList.Nodes(0).Nodes.Clear()
               Online(5)
               Dim frm As frmCap_TC = Program.Click(Main.温度补偿ToolStripMenuItem1)
               Try
                   frm.cmbTemp.Text = "常温" : frm.cmbUP_Down.Text = "上行程" : frm.cmbCount.Text = "2"
                   WaitFor(Function() frm.chkAuto.Enabled)
                   frm.chkAuto.Checked = True
                   frm.btAuto.PerformClick()
                   ' Point 2 is 25 kPa; after 30 stable ticks the window reads it and drives to point 3.
                   WaitFor(Function() frm.cmbCount.Text = "3", 40000)
                   ' The reading taken at point 2 is stored at index 2 and must equal 0.3 to three
                   ' decimals.
                   Assert.Equal(0.3F, m_Device_Param(5).TC_MT_Padc(2), 3)
                   ' The controller is now driving to point 3's set point of 50.
                   WaitFor(Function() ppc.lbPPC4E_Press.Text = "50.000000")
                   frm.btAuto.PerformClick()
               Finally
                   frm.Close()
                   ppc.Close()
                   controller.Kill()
                   ' The controller has moved rig.txt's pressure, so the rig is put back to 0 kPa
                   ' and 20 degrees for the next test.
                   SetRig(0, 20, 0)
               End Try
               Assert.False(CType(Member(ppc, "conCom"), IO.Ports.SerialPort).IsOpen)
           End Sub)
    End Sub
End Class

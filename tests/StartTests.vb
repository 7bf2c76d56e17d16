''' <summary>
''' Checks what the main window shows after start-up, and the COM port names that Save_Port stores
''' and Read_Port reads back. It also checks that the port dialogs refuse an empty choice without
''' changing the saved port.
''' </summary>
<Collection("Program")>
Public Class StartTests
    <Fact>
    Public Sub StartShowsTheDeviceGroupAndTheSavedHartPortStatus()
        Ui(Sub()
                        Assert.Equal("HART设备组", Main.DeviceList.Nodes(0).Text)
            Assert.Contains(Main.lbComPortStatus.Text, {"Com Port O.K.", "Connected to Device..."})
               End Sub)
    End Sub

    <Fact>
    Public Sub SavedPortsAreReadBackFromTheDatabase()
        Ui(Sub()
                        Try
                Assert.True(Save_Port("HART", "COM4"))
                Assert.True(Save_Port("控制器", "COM6"))
                Assert.Equal("COM4", Read_Port("HART"))
                Assert.Equal("COM6", Read_Port("控制器"))
                ' A name with nothing saved reads back as the text Err, not as an empty string.
                Assert.Equal("Err", Read_Port("打印机"))
            Finally
                ' Putting COM1 and COM2 back matters because the dialog test expects the HART port
                ' to read COM1.
                Save_Port("HART", "COM1")
                Save_Port("控制器", "COM2")
            End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub PortDialogsWarnOnAnEmptyChoice()
        Ui(Sub()
                        For Each item As ToolStripMenuItem In {Main.menuHartPortSet, Main.menuControlsPortSet}
                Dim frm As frmPort = Program.Click(item)
                ' The saved COM names are not among this machine's port names, so nothing is chosen.
                frm.cmbPort.SelectedIndex = -1
                frm.btOK.PerformClick()
                Assert.Contains("请选择正确的串口号！", Shown)
                frm.Close()
            Next
            ' The refused empty choice leaves the saved HART port at COM1.
            Assert.Equal("COM1", Read_Port("HART"))
               End Sub)
    End Sub
End Class

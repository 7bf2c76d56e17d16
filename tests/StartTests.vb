Public Class StartTests
    <Fact>
    Public Sub StartShowsTheDeviceGroupAndTheSavedHartPortStatus()
        Program.Start()
        Assert.Equal("HART设备组", Main.DeviceList.Nodes(0).Text)
        Assert.Equal("Com Port O.K.", Main.lbComPortStatus.Text)
    End Sub
End Class

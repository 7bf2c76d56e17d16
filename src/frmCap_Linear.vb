''' <summary>
''' Calibrates the linearity of the devices listed in the main window's tree. Set points are spread
''' over each sensor's range, a code is captured at each point on the up and down stroke, and a
''' fitted set of coefficients is written to the device. On load it reads each device's sensor
''' limits and serial number and sets the point count, which spreads the points. It then starts a
''' background worker that keeps reading the selected device's code until the form closes. The
''' form's Tag chooses whether the user or the manufacturer arrays, coefficients and EEPROM area are
''' used.
''' </summary>
Public Class frmCap_Linear
    ''' <summary>
    ''' Address of the device selected in ListBox1; the worker, capture, download and grid all act
    ''' on it.
    ''' </summary>
    Dim ScanADCAddress As Byte
    ''' <summary>
    ''' Never placed on the form; it only serves as the flag that keeps the worker restarting.
    ''' </summary>
    Dim chkScan As New CheckBox
    ''' <summary>
    ''' Which readings are taken, by address, point and stroke (0 up, 1 down). A reading may be 0.
    ''' </summary>
    Dim Collected(15, 15, 1) As Boolean

    ''' <summary>
    ''' Tag "制造商" calibrates the Cmd_131_P code and "用户" the Cmd_135_P code.
    ''' </summary>
    Public Sub Disp_ADC(ByVal addr As Byte, ByVal flag As Boolean, ByVal dev As HartDLL.T_strParam)
        ' A failed read shows "Comm Err" and leaves the stored code as it was.
        If flag Then
            lbAD.Text = Linear_AD(dev).ToString("0.00000#")
        Else
            lbAD.Text = "Comm Err"
        End If
    End Sub

    ''' <summary>
    ''' Any Tag other than "用户" falls through to the manufacturer value, here and in SP, Up and
    ''' Down.
    ''' </summary>
    Private Function Linear_AD(ByVal dev As HartDLL.T_strParam) As Single
        If Me.Tag = "用户" Then Return dev.fUser_Linear_AD
        Return dev.fPV_Linear_AD
    End Function

    ''' <summary>
    ''' Returns the device's own array, so writing an element through it changes m_Device_Param;
    ''' points use indexes 1 to n.
    ''' </summary>
    Private Function SP(ByVal addr As Byte) As Single()
        If Me.Tag = "用户" Then Return m_Device_Param(addr).User_Lin_SP
        Return m_Device_Param(addr).Mfr_Lin_SP
    End Function

    Private Function Up(ByVal addr As Byte) As Single()
        If Me.Tag = "用户" Then Return m_Device_Param(addr).User_Lin_Up
        Return m_Device_Param(addr).Mfr_Lin_Up
    End Function

    Private Function Down(ByVal addr As Byte) As Single()
        If Me.Tag = "用户" Then Return m_Device_Param(addr).User_Lin_Down
        Return m_Device_Param(addr).Mfr_Lin_Down
    End Function

    Private Sub frmCap_Linear_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Undoes the Disable_Opt call made on load.
        frmMain.Enable_Opt()
    End Sub

    Private Sub frmCap_Linear_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Clearing the flag stops RunWorkerCompleted from starting another read.
        chkScan.Checked = False
    End Sub

    Private Sub frmCap_Linear_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        frmMain.Disable_Opt()
        Me.Text = If(Me.Tag = "用户", "用户量程校准", "制造商线性校准")
        ListBox1.Items.Clear()
        ' Devices are the children of each group node, named by their address; these names are
        ' later converted to Byte.
        For Each tnControl As TreeNode In frmMain.DeviceList.Nodes
            For Each tvn As TreeNode In tnControl.Nodes
                ListBox1.Items.Add(tvn.Name)
            Next
        Next
        ' Must come before the count is set, since spreading the points uses the sensor limits
        ' read here.
        Read_Online_Device_Sensor_Info()
        For i As Byte = 2 To 15
            cmbCount.Items.Add(i.ToString)
        Next
        ' Selecting the count spreads the set points, and selecting the device shows them.
        cmbCount.Text = "5"
        ' Sets ScanADCAddress and fills the grid before the worker first reads.
        ListBox1.SelectedIndex = 0
        chkScan.Checked = True
        ' Started only here; each later run is started by the completed handler.
        wkRdADC.RunWorkerAsync()
    End Sub

    Private Sub Read_Online_Device_Sensor_Info()
        Dim addr As Byte
        Dim strError As String = ""
        For Each item As String In ListBox1.Items
            addr = item
            ' The sensor limits are two floats at 197 and 201, the serial number three bytes at 20.
            If m_cHartComms.Cmd_130_P(addr, PRESS_EEPROM.SENSOR_LOW, 8) AndAlso m_cHartComms.Cmd_130_P(addr, PRESS_EEPROM.SN, 3) Then
                m_Device_Param(addr).fPV_SensLower = HartDLL.BHDrv_PickFloat(PRESS_EEPROM.SENSOR_LOW, m_Device_Param(addr).EEPROM(0), HartDLL.LSB_FIRST)
                m_Device_Param(addr).fPV_SensUpper = HartDLL.BHDrv_PickFloat(PRESS_EEPROM.SENSOR_HIGH, m_Device_Param(addr).EEPROM(0), HartDLL.LSB_FIRST)
                m_Device_Param(addr).strPV_SensSn = HartDLL.BHDrv_PickInt24(PRESS_EEPROM.SN, m_Device_Param(addr).EEPROM(0), HartDLL.LSB_FIRST).ToString("X6")
            Else
                ' Failures are gathered into one message, and the device stays in the list with
                ' the limits it already had.
                strError &= "读取[地址" & addr.ToString & "]传感器信息失败！" & vbCrLf
            End If
        Next
        If strError <> "" Then
            MsgBox(strError, MsgBoxStyle.Exclamation, "警告")
        End If
    End Sub

    ''' <summary>
    ''' Spreads the points evenly over each device's sensor range: 0 to 100 with 5 points gives 0,
    ''' 25, 50, 75 and 100 at indexes 1 to 5.
    ''' </summary>
    Private Sub Average_Distribution()
        Dim n As Byte = cmbCount.Text
        ' A new spread invalidates every capture of every device.
        Array.Clear(Collected, 0, Collected.Length)
        For Each item As String In ListBox1.Items
            Dim addr As Byte = item
            Dim low As Single = m_Device_Param(addr).fPV_SensLower
            ' The count list starts at 2, so the divisor is never zero; for example, -100 to 100
            ' with 3 points gives a step of 100, so the points are -100, 0 and 100.
            Dim stp As Single = (m_Device_Param(addr).fPV_SensUpper - low) / (n - 1)
            For i As Byte = 1 To n
                SP(addr)(i) = low + stp * (i - 1)
            Next
        Next
    End Sub

    Private Sub Disp_Select_Device_Info(ByVal addr As Byte)
        Dim n As Byte = cmbCount.Text
        lbAddress.Text = addr.ToString
        lbSN.Text = m_Device_Param(addr).strPV_SensSn
        lbSensorLowLimit.Text = m_Device_Param(addr).fPV_SensLower.ToString
        lbSensorUpLimit.Text = m_Device_Param(addr).fPV_SensUpper.ToString
        ' Row i-1 shows point i.
        Dgv1.RowCount = n
        For i As Byte = 1 To n
            Dgv1.Rows(i - 1).Cells(0).Value = i
            Dgv1.Rows(i - 1).Cells(1).Value = SP(addr)(i).ToString("0.#####")
            Dgv1.Rows(i - 1).Cells(2).Value = Up(addr)(i).ToString("0.00000#")
            Dgv1.Rows(i - 1).Cells(3).Value = Down(addr)(i).ToString("0.00000#")
        Next
    End Sub

    Private Sub cmbCount_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbCount.SelectedIndexChanged
        cmbPoint.Items.Clear()
        For i As Byte = 1 To CByte(cmbCount.Text)
            cmbPoint.Items.Add(i.ToString)
        Next
        Average_Distribution()
        ' At the first count change during load nothing is selected yet, so the grid is filled
        ' later by the selection handler.
        If ListBox1.SelectedItem IsNot Nothing Then Disp_Select_Device_Info(ScanADCAddress)
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        ScanADCAddress = CType(ListBox1.SelectedItem.ToString, Byte)
        Disp_Select_Device_Info(ScanADCAddress)
    End Sub

    Private Sub wkRdADC_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles wkRdADC.DoWork
        ' The address is taken as the run starts, so a new selection is read from the next run on.
        m_cHartComms.CapLinearReadADInWrkThread(ScanADCAddress, Me)
    End Sub

    Private Sub wkRdADC_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles wkRdADC.RunWorkerCompleted
        If chkScan.Checked Then wkRdADC.RunWorkerAsync()
    End Sub

    Private Sub btResetSP_Click(sender As System.Object, e As System.EventArgs) Handles btResetSP.Click
        Dim frm As New frmLinear_ResetSP
        ' The dialog starts from the current device's set points.
        frm.bPoint = cmbCount.Text
        For i As Byte = 1 To frm.bPoint
            frm.fSp(i) = SP(ScanADCAddress)(i)
        Next
        ' As in the temperature compensation, a dialog ended with OK gives every device the same
        ' set points.
        If frm.ShowDialog() = DialogResult.OK Then
            ' Captures are cleared only when new points are accepted.
            Array.Clear(Collected, 0, Collected.Length)
            For Each item As String In ListBox1.Items
                For i As Byte = 1 To frm.bPoint
                    SP(CByte(item))(i) = frm.fSp(i)
                Next
            Next
        End If
        frm.Close()
        Disp_Select_Device_Info(ScanADCAddress)
    End Sub

    ''' <summary>
    ''' Stores the code last shown for the selected device as the chosen point's up- or down-stroke
    ''' reading.
    ''' </summary>
    Private Sub btRdCurr_Click(sender As System.Object, e As System.EventArgs) Handles btRdCurr.Click
        If cmbPoint.Text = "" Or cmbUP_Down.Text = "" Then
            MsgBox("请选择压力点和行程！", MsgBoxStyle.Exclamation, "警告")
            Exit Sub
        End If
        Dim i As Byte = cmbPoint.Text
        ' The stroke's list index marks the capture, while its text chooses which array gets the
        ' code.
        Collected(ScanADCAddress, i, cmbUP_Down.SelectedIndex) = True
        If cmbUP_Down.Text = "上行程" Then
            ' Stores the last code the worker left in the device parameters; it does not read the
            ' device again.
            Up(ScanADCAddress)(i) = Linear_AD(m_Device_Param(ScanADCAddress))
        Else
            Down(ScanADCAddress)(i) = Linear_AD(m_Device_Param(ScanADCAddress))
        End If
        Disp_Select_Device_Info(ScanADCAddress)
    End Sub

    Private Sub btWrCurr_Click(sender As System.Object, e As System.EventArgs) Handles btWrCurr.Click
        For i As Byte = 1 To CByte(cmbCount.Text)
            ' Every point from 1 to n needs both strokes captured since the last spread or reset;
            ' otherwise nothing is written.
            If Not (Collected(ScanADCAddress, i, 0) And Collected(ScanADCAddress, i, 1)) Then
                MsgBox("采集数据不完整！", MsgBoxStyle.Exclamation, "警告")
                Exit Sub
            End If
        Next
        ' Options stay disabled while the write is in progress.
        gbOpt.Enabled = False
        If Download_Linear_Param(ScanADCAddress) Then
            MsgBox("下载地址[" & ScanADCAddress.ToString & "]线性参数成功!", MsgBoxStyle.Information, "提示")
        Else
            MsgBox("下载地址[" & ScanADCAddress.ToString & "]线性参数失败！", MsgBoxStyle.Exclamation, "提示")
        End If
        gbOpt.Enabled = True
    End Sub

    ''' <summary>
    ''' Fits the set points against the mean of the up and down codes with n coefficients for n
    ''' points and writes them, with the unused of the 15 slots zero, to the device's EEPROM.
    ''' </summary>
    Private Function Download_Linear_Param(ByVal addr As Byte) As Boolean
        Dim n As Byte = cmbCount.Text
        Dim x(n), y(n) As Double
        For i As Byte = 1 To n
            ' An up code of 1.2 and a down code of 1.4 give x = 1.3.
            x(i) = (Up(addr)(i) + Down(addr)(i)) / 2
            y(i) = SP(addr)(i)
        Next
        Linear(x, y, n - 1)
        ' Shows the fit's error for the points just used.
        lbError.Text = Lin_Error(n, x, linearA, y).ToString("0.00000#")
        Dim offset As UShort = If(Me.Tag = "用户", PRESS_EEPROM.USER_LINEAR_COEFF, PRESS_EEPROM.MFR_LINEAR_COEFF)
        ' 15 floats of 4 bytes make the 60 bytes written below; for example, with n = 5, slots 0
        ' to 4 hold coefficients and 5 to 14 are zeroed, so a fit with more points done earlier
        ' leaves nothing behind.
        For i As Byte = 0 To 14
            FloatToBytes(If(i < n, CSng(linearA(i)), 0), m_Device_Param(addr).EEPROM, offset + i * 4)
        Next
        ' On failure the recorded power is left unchanged.
        If Not m_cHartComms.Cmd_129_P(addr, m_Device_Param(addr).EEPROM, offset, 60) Then
            Return False
        End If
        If Me.Tag = "用户" Then
            m_Device_Param(addr).User_Linear_Power = n
            ' The user range runs from the lowest to the highest set point.
            FloatToBytes(SP(addr).Skip(1).Take(n).Min(), m_Device_Param(addr).EEPROM, PRESS_EEPROM.User_LINEAR_Zero)
            FloatToBytes(SP(addr).Skip(1).Take(n).Max(), m_Device_Param(addr).EEPROM, PRESS_EEPROM.User_LINEAR_Span)
            ' Writes the 8 bytes starting at the zero offset, which take in the two floats stored
            ' above.
            Return m_cHartComms.Cmd_129_P(addr, m_Device_Param(addr).EEPROM, PRESS_EEPROM.User_LINEAR_Zero, 8)
        End If
        ' The manufacturer path writes only the coefficients.
        m_Device_Param(addr).Mfr_Linear_Power = n
        Return True
    End Function
End Class

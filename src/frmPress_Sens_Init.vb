''' <summary>
''' Reads and writes a pressure transmitter's initialization data (sensor serial number, sensor
''' range limits and user zero/span) over HART for the device whose address is passed in the form's
''' Tag. Reading uses Cmd_130_P to fill the shared m_Device_Param(addr).EEPROM buffer, and fields
''' are then picked from it at PRESS_EEPROM offsets into the text boxes. Writing runs in two stages:
''' Import_Init_Data packs the text boxes into that same buffer, then Write_Sensor_Init sends two
''' blocks with Cmd_129_P and finishes with Cmd_42. Set writes one device; Set All writes every
''' device in frmMain's device tree, each getting a serial number one higher than the previous.
''' Main-form operations are disabled while this form is open.
''' </summary>
Public Class frmPress_Sens_Init

    '当前地址
    Dim CurrentAddress As Byte

    ''' <summary>
    ''' Re-enables the main-form operations that the Load handler disabled, so the two calls pair up
    ''' over the form's lifetime.
    ''' </summary>
    Private Sub frmPress_Sens_Init_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        frmMain.Enable_Opt()
    End Sub

    '清空文本框内容
    Private Sub Clr_TextBox()
        txtSn.Text = ""
        txtSensorLow.Text = ""
        txtSensorUp.Text = ""
        txtZero.Text = ""
        txtSpan.Text = ""
    End Sub

    ''' <summary>
    ''' Fills the text boxes from two Cmd_130_P reads of length 19, one starting at DENSITY and one
    ''' at SENSOR_LOW. The second read is attempted only if the first succeeds, so a first failure
    ''' leaves every box empty after Clr_TextBox.
    ''' </summary>
    Private Sub Read_Init(ByVal addr As Byte)
        '清空文本框的内容
        Call Clr_TextBox()

        '设置进度指示
        Call Disp_Percent(1, 2)
        '禁用设置群组
        Panel1.Enabled = False

        If m_cHartComms.Cmd_130_P(addr, PRESS_EEPROM.DENSITY, 19) Then
            ' Each read lands in m_Device_Param(addr).EEPROM(0), and values are picked at their
            ' PRESS_EEPROM offsets, least significant byte first. The serial is shown as six hex
            ' digits, so 0xA1 appears as 0000A1, which is the form Import_Init_Data parses back.
            txtSn.Text = BHDrv_PickInt24(PRESS_EEPROM.SN, m_Device_Param(addr).EEPROM(0), LSB_FIRST).ToString("X6")
            txtZero.Text = BHDrv_PickFloat(PRESS_EEPROM.ZERO, m_Device_Param(addr).EEPROM(0), LSB_FIRST).ToString
            txtSpan.Text = BHDrv_PickFloat(PRESS_EEPROM.SPAN, m_Device_Param(addr).EEPROM(0), LSB_FIRST).ToString
            '设置进度指示
            Call Disp_Percent(2, 2)
            If m_cHartComms.Cmd_130_P(addr, PRESS_EEPROM.SENSOR_LOW, 19) Then
                txtSensorLow.Text = BHDrv_PickFloat(PRESS_EEPROM.SENSOR_LOW, m_Device_Param(addr).EEPROM(0), LSB_FIRST).ToString
                txtSensorUp.Text = BHDrv_PickFloat(PRESS_EEPROM.SENSOR_HIGH, m_Device_Param(addr).EEPROM(0), LSB_FIRST).ToString
            Else
                MsgBox("读传感器初始信息失败！", MsgBoxStyle.Exclamation, "警告")
            End If
        Else
            MsgBox("读传感器初始信息失败！", MsgBoxStyle.Exclamation, "警告")
        End If
        ' Reached after both the success and the failure paths, so the panel and the progress
        ' indicator are restored either way.
        Panel1.Enabled = True
        '设置进度指示
        Call Disp_Percent(0, 2)
    End Sub

    Private Sub frmPress_Sens_Init_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The caller must put the device address in Tag before showing the form. It is kept in
        ' CurrentAddress for every later read and write.
        CurrentAddress = MyBase.Tag
        frmMain.Disable_Opt()
        Read_Init(CurrentAddress)
    End Sub

    Private Sub btRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRead.Click
        Read_Init(CurrentAddress)
    End Sub

    '导入初始化数据
    Private Function Import_Init_Data(ByVal addr As Byte, ByVal snoffset As Byte) As Boolean
        ' Only updates the in-memory EEPROM image for addr; nothing reaches the device until
        ' Write_Sensor_Init. DAMP, DENSITY and ZERO_OFFSET are forced to 0.2, 1.0 and 0 rather
        ' than taken from input. A parse failure shows one message and returns False, but any
        ' fields stored before the failing one stay changed in the buffer.
        Try
            '开关量输出模式
            Call BHDrv_PutFloat(0.2F, PRESS_EEPROM.DAMP, m_Device_Param(addr).EEPROM(0), LSB_FIRST)
            '开关量输出模式
            Call BHDrv_PutFloat(1.0F, PRESS_EEPROM.DENSITY, m_Device_Param(addr).EEPROM(0), LSB_FIRST)
            '量程下限，Zero
            Call BHDrv_PutFloat(Single.Parse(txtZero.Text), PRESS_EEPROM.ZERO, m_Device_Param(addr).EEPROM(0), LSB_FIRST)
            '量程上限，Span
            Call BHDrv_PutFloat(Single.Parse(txtSpan.Text), PRESS_EEPROM.SPAN, m_Device_Param(addr).EEPROM(0), LSB_FIRST)
            '回差
            Call BHDrv_PutFloat(0.0F, PRESS_EEPROM.ZERO_OFFSET, m_Device_Param(addr).EEPROM(0), LSB_FIRST)

            '传感器序列号
            Dim u32SnValue As UInt64
            ' The serial text is read as hexadecimal and snoffset is added before the 24-bit
            ' store; for example, text 0000FF with offset 2 becomes 0x101.
            u32SnValue = CInt("&H" & txtSn.Text) + snoffset
            Call BHDrv_PutInt24(u32SnValue, PRESS_EEPROM.SN, m_Device_Param(addr).EEPROM(0), LSB_FIRST)

            '传感器量程下限，SensorZero
            Call BHDrv_PutFloat(Single.Parse(txtSensorLow.Text), PRESS_EEPROM.SENSOR_LOW, m_Device_Param(addr).EEPROM(0), LSB_FIRST)
            '传感器量程上限，Span
            Call BHDrv_PutFloat(Single.Parse(txtSensorUp.Text), PRESS_EEPROM.SENSOR_HIGH, m_Device_Param(addr).EEPROM(0), LSB_FIRST)
        Catch ex As Exception
            MsgBox("参数输入有误！", MsgBoxStyle.Exclamation, "警告")
            Return False
        End Try

        Return True
    End Function

    '写传感器初始化数据
    Private Function Write_Sensor_Init(ByVal addr As Byte) As Boolean
        ' Sends 23 units of the buffer starting at DAMP, then 8 starting at SENSOR_LOW, then
        ' Cmd_42. The first command that fails returns False, and the later steps are skipped.
        If m_cHartComms.Cmd_129_P(addr, m_Device_Param(addr).EEPROM, PRESS_EEPROM.DAMP, 23) = False Then
            Return False
        End If

        If m_cHartComms.Cmd_129_P(addr, m_Device_Param(addr).EEPROM, PRESS_EEPROM.SENSOR_LOW, 8) = False Then
            Return False
        End If
        '执行宏
        If m_cHartComms.Cmd_42(addr) = False Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Only emptiness is checked here. Non-numeric or non-hex text is caught by the exception
    ''' handler in Import_Init_Data, after the user has already confirmed.
    ''' </summary>
    Private Sub btSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSet.Click
        '检查输入是否合法
        If txtSn.Text = "" Then
            MsgBox("传感器序列号不得为空！", MsgBoxStyle.Exclamation, "警告")
            txtSn.Focus()
            Return
        End If

        If txtSensorLow.Text = "" Then
            MsgBox("传感器传感器量程下限不得为空！", MsgBoxStyle.Exclamation, "警告")
            txtSensorLow.Focus()
            Return
        End If

        If txtSensorUp.Text = "" Then
            MsgBox("传感器传感器量程上限不得为空！", MsgBoxStyle.Exclamation, "警告")
            txtSensorUp.Focus()
            Return
        End If

        If txtZero.Text = "" Then
            MsgBox("用户量程下限不得为空！", MsgBoxStyle.Exclamation, "警告")
            txtZero.Focus()
            Return
        End If

        If txtSpan.Text = "" Then
            MsgBox("用户量程上限不得为空！", MsgBoxStyle.Exclamation, "警告")
            txtSpan.Focus()
            Return
        End If

        Dim szTipInfo As String
        szTipInfo = "传感器序列号是传感器唯一的身份标识，是导入历史温补数据和历史线性数据的唯一依据！" & vbCrLf
        szTipInfo &= "传感器序列号一旦设置，不建议修改！" & vbCrLf
        szTipInfo &= "初始化数据同时也将作为出厂备份的数据！确定要设置吗？"
        If MsgBoxResult.No = MsgBox(szTipInfo, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "提示") Then
            Return
        End If

        ' Offset 0 keeps the serial exactly as typed for a single device.
        If False = Import_Init_Data(CurrentAddress, 0) Then
            Return
        End If

        '禁用设置群组
        Panel1.Enabled = False
        '设置进度指示
        Call Disp_Percent(1, 1)

        If Not Write_Sensor_Init(CurrentAddress) Then
            MsgBox("设置传感器初始化参数失败！", MsgBoxStyle.Exclamation, "警告")
        End If
        Panel1.Enabled = True
        '设置进度指示
        Call Disp_Percent(0, 1)
    End Sub

    ''' <summary>
    ''' Uses the same checks and confirmation as btSet_Click, then makes two passes over the device
    ''' tree's second-level nodes, whose Tag holds each device address.
    ''' </summary>
    Private Sub btSetAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSetAll.Click
        Dim tnDeviceMain As TreeNode
        Dim tnDevice As TreeNode
        Dim Offset As Byte
        Dim szErrInfo As String
        Dim u8Count As Byte
        Dim u8DevAddr As Byte
        '检查输入是否合法
        If txtSn.Text = "" Then
            MsgBox("传感器序列号不得为空！", MsgBoxStyle.Exclamation, "警告")
            txtSn.Focus()
            Return
        End If

        If txtSensorLow.Text = "" Then
            MsgBox("传感器传感器量程下限不得为空！", MsgBoxStyle.Exclamation, "警告")
            txtSensorLow.Focus()
            Return
        End If

        If txtSensorUp.Text = "" Then
            MsgBox("传感器传感器量程上限不得为空！", MsgBoxStyle.Exclamation, "警告")
            txtSensorUp.Focus()
            Return
        End If

        If txtZero.Text = "" Then
            MsgBox("用户量程下限不得为空！", MsgBoxStyle.Exclamation, "警告")
            txtZero.Focus()
            Return
        End If

        If txtSpan.Text = "" Then
            MsgBox("用户量程上限不得为空！", MsgBoxStyle.Exclamation, "警告")
            txtSpan.Focus()
            Return
        End If

        Dim szTipInfo As String
        szTipInfo = "传感器序列号是传感器唯一的身份标识，是导入历史温补数据和历史线性数据的唯一依据！" & vbCrLf
        szTipInfo &= "传感器序列号一旦设置，不建议修改！" & vbCrLf
        szTipInfo &= "初始化数据同时也将作为出厂备份的数据！确定要设置吗？"
        If MsgBoxResult.No = MsgBox(szTipInfo, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "提示") Then
            Return
        End If

        ' Offset counts devices in tree order and doubles as the serial increment, so with three
        ' devices and serial 000100 they receive 000100, 000101 and 000102. After the loop it is
        ' the device count, used as the progress total.
        Offset = 0
        '导入所有在线设备的初始信息
        For Each tnDeviceMain In frmMain.DeviceList.Nodes
            For Each tnDevice In tnDeviceMain.Nodes
                ' All buffers are filled before any write. One bad import aborts before any device
                ' is written, though the buffers of devices imported earlier were already updated.
                If Not Import_Init_Data(tnDevice.Tag, Offset) Then
                    MsgBox("设置错误！", MsgBoxStyle.Exclamation, "警告")
                    Return
                End If
                Offset += 1
            Next
        Next

        '禁用设置群组
        Panel1.Enabled = False
        '设置到所有设备
        u8Count = 0
        szErrInfo = ""
        For Each tnDeviceMain In frmMain.DeviceList.Nodes
            For Each tnDevice In tnDeviceMain.Nodes
                '设置进度指示
                Call Disp_Percent(u8Count, Offset)

                ' A write failure doesn't stop the pass. Each failing address is appended to
                ' szErrInfo and reported together at the end.
                u8DevAddr = tnDevice.Tag
                If False = Write_Sensor_Init(u8DevAddr) Then
                    szErrInfo &= "设置地址" & u8DevAddr.ToString & "传感器初始化失败！" & vbCrLf
                End If
                u8Count += 1
            Next
        Next

        If szErrInfo <> "" Then
            MsgBox(szErrInfo, MsgBoxStyle.Exclamation, "警告")
        End If

        ' Disp_Percent with 0 clears the indicator, as in the single-device paths.
        Panel1.Enabled = True
        '设置进度指示
        Call Disp_Percent(0, 100)
    End Sub
End Class

''' <summary>
''' Reads and writes the temperature sensor settings of the device whose address the caller puts in
''' the form's Tag, through HART commands on m_cHartComms whose replies land in m_Device_Param. The
''' sensor type decides which extra setting applies: resistance types use lead-wire resistance, the
''' thermocouple letters use cold-junction on/off, and the mV inputs use neither. That grouping is
''' repeated in reading, in selection changes, in validation and in writing. Load disables the main
''' form's options, which FormClosed enables again. Each device read or write disables Panel1 and
''' calls Disp_Percent(1, 1), then re-enables the panel and calls Disp_Percent(0, 1) on each way
''' out.
''' </summary>
Public Class frmTemp_MfrConfig
    Private CurrentAddress As Byte
    Private Sub frmTemp_MfrConfig_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        frmMain.Enable_Opt()
    End Sub
    Private Sub frmTemp_MfrConfig_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' The Tag is converted to Byte here, and every later read or write uses this address.
        CurrentAddress = Me.Tag
        frmMain.Disable_Opt()
        ' Reading at once makes the controls show the device's current values, not the designer
        ' defaults.
        Call Read_Temp_Mfr_Config(CurrentAddress)
    End Sub
    Private Sub Read_Temp_Mfr_Config(ByVal addr As Byte)
        Panel1.Enabled = False
        Call Disp_Percent(1, 1)
        ' On success the sensor type text is stored in m_Device_Param(addr).strTemp_Type. The
        ' follow-up read chosen below depends on that text.
        If m_cHartComms.Cmd_131_T(addr) Then
            cmbSensorType.Text = m_Device_Param(addr).strTemp_Type
            With cmbSensorType
                'Temp out use "Pt100","Pt1000","Cu50","Cu100","400ohms","4000ohms"
                If .Text = "Pt100" Or .Text = "Pt1000" Or .Text = "Cu50" Or .Text = "Cu100" Or .Text = "400ohms" Or .Text = "4000ohms" Then
                    cmbColdEnable.Enabled = False
                    cmbColdEnable.Text = ""
                    txtWireRes.Enabled = True
                    ' A failed follow-up read restores the panel and the progress display before
                    ' leaving, so the form stays usable. The sensor type already shown is kept.
                    If m_cHartComms.Cmd_133_T(addr) = False Then
                        MsgBox("读传感器导线电阻失败！", MsgBoxStyle.Exclamation, "警告")
                        Panel1.Enabled = True
                        Call Disp_Percent(0, 1)
                        Exit Sub
                    Else
                        txtWireRes.Text = m_Device_Param(addr).fTempWireRes.ToString
                    End If
                End If
                'Temp use "S","R","B","K","N","E","J","T"
                If .Text = "S" Or .Text = "R" Or .Text = "B" Or .Text = "K" Or .Text = "N" Or .Text = "E" Or .Text = "J" Or .Text = "T" Then
                    cmbColdEnable.Enabled = True
                    cmbColdEnable.Text = Nothing
                    txtWireRes.Enabled = False
                    txtWireRes.Text = ""
                    ' Cmd_136_T reads the cold-junction flag, and Get_Cold_OnOff turns it into
                    ' on/off text.
                    If m_cHartComms.Cmd_136_T(addr) = False Then
                        MsgBox("读冷端补偿开启状态失败！", MsgBoxStyle.Exclamation, "警告")
                        Panel1.Enabled = True
                        Call Disp_Percent(0, 1)
                        Exit Sub
                    Else
                        cmbColdEnable.Text = Get_Cold_OnOff(m_Device_Param(addr).bytTempColdOnOff)
                    End If
                End If
                ' A type that matches none of the three lists leaves both dependent controls as
                ' the lines above left them.
                If .Text = "80mV" Or .Text = "800mV" Then
                    cmbColdEnable.Enabled = False
                    cmbColdEnable.Text = ""
                    txtWireRes.Enabled = False
                    txtWireRes.Text = ""
                End If
            End With
        Else
            ' This is the only message for a failed type read. Control then falls through to the
            ' common restore below.
            MsgBox("读传感器分度号失败！", MsgBoxStyle.Exclamation, "警告")
        End If

        Panel1.Enabled = True
        Call Disp_Percent(0, 1)
    End Sub
    ''' <summary>
    ''' 0 gives the "off" text and 1 gives the "on" text. Any other byte, for example 2, gives a
    ''' single space, which Get_Cold_OnOff_Code maps to 255.
    ''' </summary>
    Private Function Get_Cold_OnOff(ByVal cof As Byte) As String
        Select Case cof
            Case 0
                Return "关闭"
            Case 1
                Return "开启"
            Case Else
                Return " "
        End Select
    End Function
    ''' <summary>
    ''' This is the inverse of Get_Cold_OnOff. Any other text, including "" or " ", returns 255, and
    ''' Write_Mfr_Config sends that value as it is.
    ''' </summary>
    Public Function Get_Cold_OnOff_Code(ByVal cofStr As String) As Byte
        Select Case cofStr
            Case "关闭"
                Return 0
            Case "开启"
                Return 1
            Case Else
                Return 255
        End Select
    End Function
    Private Sub btRead_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btRead.Click
        Call Read_Temp_Mfr_Config(CurrentAddress)
    End Sub

    ''' <summary>
    ''' This applies the same grouping as the read, but without any device I/O. For resistance types
    ''' the wire-resistance text is kept, so the previous value remains editable. Any type outside
    ''' the resistance and mV lists enables the cold-junction choice.
    ''' </summary>
    Private Sub cmbSensorType_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbSensorType.SelectedIndexChanged
        With cmbSensorType
            If .Text = "Pt100" Or .Text = "Pt1000" Or .Text = "Cu50" Or .Text = "Cu100" Or .Text = "400ohms" Or .Text = "4000ohms" Then
                cmbColdEnable.Text = " "
                cmbColdEnable.Enabled = False
                txtWireRes.Enabled = True
                cmbColdEnable.Text = Nothing
            ElseIf .Text = "80mV" Or .Text = "800mV" Then
                cmbColdEnable.Text = " "
                cmbColdEnable.Enabled = False
                txtWireRes.Enabled = False
                txtWireRes.Text = ""
                cmbColdEnable.Text = Nothing
            Else
                cmbColdEnable.Enabled = True
                txtWireRes.Enabled = False
                txtWireRes.Text = ""
            End If
        End With
    End Sub

    Private Sub btSet_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btSet.Click
        ' The checks stop at the first missing input and move focus to it, before any device write
        ' starts.
        If cmbSensorType.Text = "" Then
            MsgBox("请选择分度号！", MsgBoxStyle.Exclamation, "提示")
            cmbSensorType.Focus()
            Exit Sub
        End If
        If cmbSensorType.Text = "Pt100" Or cmbSensorType.Text = "Pt1000" Or _
             cmbSensorType.Text = "Cu50" Or cmbSensorType.Text = "Cu100" Or _
             cmbSensorType.Text = "400ohms" Or cmbSensorType.Text = "4000ohms" Then
            If Not IsNumeric(txtWireRes.Text) Then
                MsgBox("请输入导线电阻！", MsgBoxStyle.Exclamation, "提示")
                txtWireRes.Focus()
                Exit Sub
            End If
        ElseIf Not cmbSensorType.Text = "80mV" And Not cmbSensorType.Text = "800mV" Then
            If cmbColdEnable.Text = "" Then
                MsgBox("请选择冷端开启状态！", MsgBoxStyle.Exclamation, "提示")
                cmbColdEnable.Focus()
                Exit Sub
            End If
        End If
        'Set config
        Panel1.Enabled = False
        Call Disp_Percent(1, 1)
        ' Write_Mfr_Config already shows a message naming the step that failed, so a failure shows
        ' two messages.
        If Not Write_Mfr_Config() Then
            MsgBox("设置温度高级组态失败！", MsgBoxStyle.Exclamation, "警告")
        End If
        Panel1.Enabled = True
        Call Disp_Percent(0, 1)
    End Sub
    ''' <summary>
    ''' The sensor type is written first, then at most one dependent setting. If that second write
    ''' fails, the new type is already on the device. mV types write only the type.
    ''' </summary>
    Private Function Write_Mfr_Config() As Boolean
        'Write SensorType
        Dim bytSensorType As Byte = m_cHartComms.Get_Temp_SensorType_Code(cmbSensorType.Text)
        If Not m_cHartComms.Cmd_128_T(CurrentAddress, bytSensorType) Then
            MsgBox("写分度号失败！", MsgBoxStyle.Exclamation, "警告")
            Return False
        End If
        Dim fWireRes As Single

        Dim bytColdOnOffCode As Byte
        With cmbSensorType
            If .Text = "Pt100" Or .Text = "Pt1000" Or _
                .Text = "Cu50" Or .Text = "Cu100" Or _
                .Text = "400ohms" Or .Text = "4000ohms" Then
                ' Single.Parse follows the current culture; btSet_Click lets only a number
                ' through.
                fWireRes = Single.Parse(txtWireRes.Text)
                If m_cHartComms.Cmd_135_T(CurrentAddress, fWireRes) = False Then
                    MsgBox("写导线电阻失败！", MsgBoxStyle.Exclamation, "警告")
                    Return False
                End If
            End If
            'Temp use "S","R","B","K","N","E","J","T"
            If .Text = "S" Or .Text = "R" Or .Text = "B" Or .Text = "K" Or .Text = "N" Or .Text = "E" Or .Text = "J" Or .Text = "T" Then
                ' The cold-junction text shown by the combo is mapped back to 0 or 1 before it is
                ' sent with Cmd_137_T.
                bytColdOnOffCode = Get_Cold_OnOff_Code(cmbColdEnable.Text)
                If m_cHartComms.Cmd_137_T(CurrentAddress, bytColdOnOffCode) = False Then
                    MsgBox("写冷端启用标志失败！", MsgBoxStyle.Exclamation, "警告")
                    Return False
                End If
            End If
        End With
        Return True
    End Function
End Class

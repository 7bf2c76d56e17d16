''' <summary>
''' Form for viewing and changing one EEPROM byte at PRESS_EEPROM.USER_LINEAR_FLAG on the device
''' whose address arrives in the form's Tag. Loading and btRead read the byte through Cmd_130_P into
''' the cached m_Device_Param image, and the combo box is set from that cache. btWrite changes the
''' cached byte and sends it with Cmd_129_P. Main-form options stay disabled from load until the
''' form closes.
''' </summary>
Public Class frmCap_UserLinearFlag

    Dim CurrAddr As Byte

    Private Sub frmCap_UserLinearFlag_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        frmMain.Enable_Opt()
    End Sub

    Private Sub frmCap_UserLinearFlag_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        frmMain.Disable_Opt()

        ' Tag must already hold the device address when the form loads; it is converted to Byte
        ' here and reused by both buttons.
        CurrAddr = Me.Tag
        Read_Flag(CurrAddr)
    End Sub

    Private Sub Read_Flag(ByVal addr As Byte)
        Me.cmbFlag.Text = Nothing
        ' The group box stays disabled during the exchange so neither button can start another
        ' request mid-transfer.
        Me.GroupBox1.Enabled = False

        Disp_Percent(1, 1)
        If m_cHartComms.Cmd_130_P(addr, PRESS_EEPROM.USER_LINEAR_FLAG, 1) Then
            ' Only exactly 187 shows as enabled; any other byte, such as 0 or 255, shows as
            ' disabled.
            If m_Device_Param(addr).EEPROM(PRESS_EEPROM.USER_LINEAR_FLAG) = 187 Then
                Me.cmbFlag.Text = "启用"
            Else
                Me.cmbFlag.Text = "禁用"
            End If
        Else
            MsgBox("读取用户校准状态失败！", vbExclamation, "警告")
        End If
        Disp_Percent(0, 1)

        Me.GroupBox1.Enabled = True
    End Sub


    Private Sub btRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRead.Click
        Read_Flag(CurrAddr)
    End Sub

    Private Sub Write_Flag(ByVal addr As Byte)
        If Me.cmbFlag.Text = "" Then
            MsgBox("状态不得为空！", vbExclamation, "警告")
            Exit Sub
        End If

        Me.GroupBox1.Enabled = False
        ' Kept so the cache can be rolled back if sending fails or throws.
        Dim byOld As Byte = m_Device_Param(addr).EEPROM(PRESS_EEPROM.USER_LINEAR_FLAG)

        Try
            If Me.cmbFlag.Text = "启用" Then
                ' The cached memory image is changed before sending, since the write sends it; a
                ' failed write puts the old value back.
                m_Device_Param(addr).EEPROM(PRESS_EEPROM.USER_LINEAR_FLAG) = 187
            Else
                m_Device_Param(addr).EEPROM(PRESS_EEPROM.USER_LINEAR_FLAG) = 0
            End If

            Disp_Percent(1, 1)
            ' Sends one byte, starting at the flag offset, from the cached image.
            If Not m_cHartComms.Cmd_129_P(addr, m_Device_Param(addr).EEPROM, PRESS_EEPROM.USER_LINEAR_FLAG, 1) Then
                m_Device_Param(addr).EEPROM(PRESS_EEPROM.USER_LINEAR_FLAG) = byOld
                MsgBox("设置用户校准状态失败！", vbExclamation, "警告")
            End If
        Catch ex As Exception
            m_Device_Param(addr).EEPROM(PRESS_EEPROM.USER_LINEAR_FLAG) = byOld
            MsgBox(ex.Message, vbExclamation, "警告")
        End Try

        Me.GroupBox1.Enabled = True
        Disp_Percent(0, 1)
    End Sub

    Private Sub btWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btWrite.Click
        Write_Flag(CurrAddr)
    End Sub
End Class

''' <summary>
''' A dialog reads and writes three settings of one device: write protection, display decimal places
''' and zero offset. The device address comes from the form's Tag at load, and the main window is
''' disabled until the form closes. Each read fills m_Device_Param(addr).EEPROM through the HART
''' commands, and the form then shows values taken from that shared buffer. Each Set button first
''' stores its value at its own offset in the same buffer, then sends that byte range with
''' Cmd_129_P. Panel1 stays disabled while a write is under way.
''' </summary>
Public Class frmWP_Point_Offset

    ''' <summary>
    ''' Set once in Load, then used both as the device address and as the index into m_Device_Param
    ''' for every read and write.
    ''' </summary>
    Private CurrentAddress As Byte

#Region "Event Process"
    Private Sub frmWP_Point_Offset_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Pairs with Disable_Opt in Load so the main window is usable again.
        frmMain.Enable_Opt()
    End Sub

    Private Sub frmWP_Point_Offset_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        '禁能读写主窗口
        frmMain.Disable_Opt()
        '从窗体的Tag中取得地址号
        CurrentAddress = Me.Tag

        ' These items replace the designer's list, and btSet_wp_Click matches exactly "Yes" and
        ' "No", so the two lists must keep the same spelling.
        cbWP.Items.Clear()
        cbWP.Items.Add("Yes")
        cbWP.Items.Add("No")
        cbWP.Items.Add("Undefined")
        Read_Info(CurrentAddress)
    End Sub
#End Region

    ''' <summary>
    ''' The three reads are nested, so a failure stops the later reads and shows a single message.
    ''' The fields are cleared first so that no stale value stays on screen after a failed read.
    ''' </summary>
    Private Sub Read_Info(ByVal addr As Byte)
        Disp_Percent(1, 3)
        cbPoint.Text = Nothing
        cbWP.Text = Nothing
        txtZeroOffset.Text = ""

        '读写保护状态
        If (m_cHartComms.Cmd_15(addr)) Then
            ' Cmd_15 has succeeded by this point, so the text held in strWP is shown.
            cbWP.Text = m_Device_Param(addr).strWP
            Disp_Percent(2, 3)

            '读取显示小数位
            If (m_cHartComms.Cmd_130_P(addr, PRESS_EEPROM.DISP_POINT, 1)) Then
                ' The stored byte is shown as text, so a byte of 2 appears as "2".
                cbPoint.Text = m_Device_Param(addr).EEPROM(PRESS_EEPROM.DISP_POINT)
                Disp_Percent(3, 3)

                '读取设备零点迁移值
                If (m_cHartComms.Cmd_130_P(addr, PRESS_EEPROM.ZERO_OFFSET, 4)) Then
                    ' Offset 16 and length 4 must match the Cmd_130_P read here and the Cmd_129_P
                    ' write in btSet_Offset_Click.
                    txtZeroOffset.Text = HartDLL.BHDrv_PickFloat(PRESS_EEPROM.ZERO_OFFSET, m_Device_Param(addr).EEPROM(0), HartDLL.LSB_FIRST).ToString("0.00#####")
                Else
                    MsgBox("读设备零点迁移值失败！", vbExclamation, "警告")
                End If
            Else
                MsgBox("读设备显示小数位失败！", vbExclamation, "警告")
            End If
        Else
            MsgBox("读设备写保护失败！", vbExclamation, "警告")
        End If

        ' Every path through the nested reads reaches this line, so the progress display is always
        ' reset.
        Disp_Percent(0, 3)
    End Sub

    Private Sub btRd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRd.Click
        Read_Info(CurrentAddress)
    End Sub

    Private Sub btSet_wp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSet_wp.Click
        Dim wp As Byte

        ' Nothing is sent when no option has been chosen.
        If (cbWP.Text = "") Then
            MsgBox("请选择写保护选项!", vbExclamation, "警告")
            cbWP.Focus()
            Exit Sub
        End If

        ' Stops another button press from starting a second write while this one runs.
        Panel1.Enabled = False

        Select Case cbWP.Text
            Case "Yes"
                wp = 1
            Case "No"
                wp = 0
            Case Else
                ' Anything other than "Yes" or "No", including "Undefined", is written as 254.
                wp = 254
        End Select

        Disp_Percent(1, 1)

        '设置写保护选项
        m_Device_Param(CurrentAddress).EEPROM(PRESS_EEPROM.WRITE_PROTECTION) = wp
        ' Only the single byte at WRITE_PROTECTION is sent. The local buffer already holds the new
        ' value even if the send fails, until the next read.
        If Not (m_cHartComms.Cmd_129_P(CurrentAddress, m_Device_Param(CurrentAddress).EEPROM, PRESS_EEPROM.WRITE_PROTECTION, 1)) Then
            MsgBox("设置写保护选项失败!", vbExclamation, "警告")
        End If

        Disp_Percent(0, 1)
        Panel1.Enabled = True
    End Sub

    Private Sub btSet_Point_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSet_Point.Click
        If (cbPoint.Text = "") Then
            MsgBox("请选择显示小数位!", vbExclamation, "警告")
            cbPoint.Focus()
            Exit Sub
        End If

        Panel1.Enabled = False
        Disp_Percent(1, 1)

        '设置显示小数位
        m_Device_Param(CurrentAddress).EEPROM(PRESS_EEPROM.DISP_POINT) = cbPoint.Text

        ' The text in cbPoint was converted to a Byte when it was stored, so "3" is sent as the
        ' byte 3, alone.
        If Not (m_cHartComms.Cmd_129_P(CurrentAddress, m_Device_Param(CurrentAddress).EEPROM, PRESS_EEPROM.DISP_POINT, 1)) Then
            MsgBox("设置小数位失败!", vbExclamation, "警告")
        End If

        Disp_Percent(0, 1)
        Panel1.Enabled = True
    End Sub

    Private Sub btSet_Offset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSet_Offset.Click
        Try
            Dim fZeroOffset As Single

            If txtZeroOffset.Text = "" Then
                MsgBox("请输入有效的零点迁移值，单位必须为[kPa]!", vbExclamation, "警告")
                txtZeroOffset.Focus()
                Exit Sub
            Else
                ' Single.Parse throws on non-numeric text, and the Catch below reports it and
                ' refocuses the box.
                fZeroOffset = Single.Parse(txtZeroOffset.Text)
            End If

            Panel1.Enabled = False
            Disp_Percent(1, 1)

            '设置偏移值
            HartDLL.BHDrv_PutFloat(fZeroOffset, PRESS_EEPROM.ZERO_OFFSET, m_Device_Param(CurrentAddress).EEPROM(0), HartDLL.LSB_FIRST)

            ' BHDrv_PutFloat wrote the value lowest byte first into the shared buffer. Those four
            ' bytes are then sent together.
            If Not (m_cHartComms.Cmd_129_P(CurrentAddress, m_Device_Param(CurrentAddress).EEPROM, PRESS_EEPROM.ZERO_OFFSET, 4)) Then
                MsgBox("设置零点偏移值失败!", vbExclamation, "警告")
            End If

            Disp_Percent(0, 1)
            Panel1.Enabled = True

        Catch ex As Exception
            ' Any exception in the block is reported here, including a parse error from
            ' Single.Parse.
            MsgBox(ex.Message, vbExclamation, "警告")
            txtZeroOffset.Focus()
        End Try
    End Sub

    Private Sub txtOffset_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class

''' <summary>
''' Lets the user read and write one device's density over HART. Loading disables the main form's
''' options and reads the value for the address taken from Tag, and closing re-enables them. Writes
''' pack the parsed text into the shared EEPROM buffer and send those four bytes.
''' </summary>
Public Class frmDensity
    ''' <summary>
    ''' Every read and write indexes m_Device_Param with this address.
    ''' </summary>
    Dim CurrAddress As Byte

    Private Sub frmDensity_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        frmMain.Enable_Opt()
    End Sub

    Private Sub frmDensity_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        frmMain.Disable_Opt()

        CurrAddress = Me.Tag
        Refresh()

        Read_Density(CurrAddress)

    End Sub

    Private Sub Read_Density(ByVal addr As Byte)
        txtDensity.Text = ""
        ' Disabled while the request runs, then re-enabled whether it succeeds or fails.
        GroupBox1.Enabled = False

        Disp_Percent(1, 1)
        If m_cHartComms.Cmd_130_P(addr, PRESS_EEPROM.DENSITY, 4) Then
            ' The format keeps three to six decimals, so 1.5 shows as 1.500.
            txtDensity.Text = BHDrv_PickFloat(PRESS_EEPROM.DENSITY, m_Device_Param(addr).EEPROM(0), LSB_FIRST).ToString("0.000###")
        Else
            MsgBox("读密度失败！", MsgBoxStyle.Exclamation, "警告")
        End If
        GroupBox1.Enabled = True
        Disp_Percent(0, 1)

    End Sub

    Private Sub btRd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRd.Click
        Read_Density(CurrAddress)
    End Sub

    Private Sub btWr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btWr.Click
        Dim Density As Single
        If txtDensity.Text = "" Then
            MsgBox("密度参数不得为空！", MsgBoxStyle.Exclamation, "警告")
            txtDensity.Focus()
            Return
        Else
            Try
                ' Text that is not a number throws here, and the Catch below then shows the
                ' empty-field message.
                Density = Single.Parse(txtDensity.Text)
                ' The buffer is changed before sending, so after a failed write it still holds the
                ' new value.
                BHDrv_PutFloat(Density, PRESS_EEPROM.DENSITY, m_Device_Param(CurrAddress).EEPROM(0), LSB_FIRST)
                GroupBox1.Enabled = False
                Disp_Percent(1, 1)
                If Not m_cHartComms.Cmd_129_P(CurrAddress, m_Device_Param(CurrAddress).EEPROM, PRESS_EEPROM.DENSITY, 4) Then
                    MsgBox("写密度参数失败！", MsgBoxStyle.Exclamation, "警告")
                End If
                GroupBox1.Enabled = True
                Disp_Percent(0, 1)
            Catch ex As Exception
                MsgBox("密度参数不得为空！", MsgBoxStyle.Exclamation, "警告")
                txtDensity.Focus()
                Return
            End Try
        End If
    End Sub
 
End Class

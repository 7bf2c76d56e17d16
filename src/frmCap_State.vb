''' <summary>
''' Shows the sensor state of one device, whose address comes from Tag at load. Read_State blanks
''' the fields, locks the group and shows a full progress bar during the blocking Cmd_132_P call,
''' then fills in the values that call left in m_Device_Param; the read button repeats it.
''' </summary>
Public Class frmCap_State
    Dim CurrAddress As Byte

    Private Sub frmCap_State_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        frmMain.Enable_Opt()
    End Sub

    Private Sub frmCap_State_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Paired with Enable_Opt in FormClosed.
        frmMain.Disable_Opt()

        ' Tag is converted to Byte implicitly, so it must hold a numeric address from 0 to 255.
        CurrAddress = Me.Tag
        Refresh()

        Read_State(CurrAddress)
    End Sub

    Private Sub Read_State(ByVal addr As Byte)
        txtState.Text = ""
        txtCH.Text = ""
        txtCL.Text = ""
        txtSVCode.Text = ""
        GroupBox1.Enabled = False

        Disp_Percent(1, 1)
        If m_cHartComms.Cmd_132_P(addr) Then
            txtState.Text = m_Device_Param(addr).Cap_State.ToString("X8")
            txtCH.Text = m_Device_Param(addr).Cap_CH.ToString("0.000###")
            txtCL.Text = m_Device_Param(addr).Cap_CL.ToString("0.000###")
            txtSVCode.Text = m_Device_Param(addr).fSVCode.ToString("0.###")
        Else
            MsgBox("读传感器状态失败！", MsgBoxStyle.Exclamation, "警告")
        End If
        ' This runs on success and on failure, so after a failed read the fields stay blank.
        GroupBox1.Enabled = True
        Disp_Percent(0, 1)
    End Sub

    Private Sub btRd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRd.Click
        Read_State(CurrAddress)
    End Sub
End Class

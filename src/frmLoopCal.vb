''' <summary>
''' A form that drives the analog loop current of one device, either to trim the 4 mA and 20 mA
''' points (GroupBox1) or to hold the loop at chosen check values (GroupBox2). All device traffic
''' goes through m_cHartComms at CurrentAddress. Cmd_40 fixes the loop current, and a value of 0
''' leaves that mode. Cmd_45 and Cmd_46 send the metered reading for the 4 mA and 20 mA points.
''' Starting either mode disables the other group and hides the close box. Only a successful
''' Cmd_40(…, 0) in the matching Stop handler restores them. The main form's options are disabled
''' from Load until the form closes.
''' </summary>
Public Class frmLoopCal
    ''' <summary>
    ''' Set once in Load from the form's Tag, and passed as the device address to every Cmd_40,
    ''' Cmd_45 and Cmd_46 call.
    ''' </summary>
    Private CurrentAddress As Byte

    Private Sub frmLoopCal_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Undoes the Disable_Opt call made in Load, so the main form regains its options however
        ' this form is closed.
        frmMain.Enable_Opt()
    End Sub

    Private Sub frmLoopCal_Load(sender As Object, e As EventArgs) Handles Me.Load
        frmMain.Disable_Opt()
        ' The caller must put the address in Tag before showing the form. A value that CByte
        ' cannot convert to 0–255 throws here.
        CurrentAddress = CByte(Me.Tag)
    End Sub

    ''' <summary>
    ''' Prefills the expected meter reading for the current target in mA. With no target chosen,
    ''' txtCal is left as it is.
    ''' </summary>
    Private Sub rbtCal1_CheckedChanged(sender As Object, e As EventArgs) Handles rbtCal1.CheckedChanged
        If rbtCal1.Checked Then
            lbCalUnit.Text = "mA"
            Select Case txtTheor.Text
                Case "4mA"
                    txtCal.Text = "4.000"
                Case "20mA"
                    txtCal.Text = "20.000"
                Case Else
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The expected readings in volts use the same ratio that btSendCalData applies: volts × 4 =
    ''' mA. So 1.000 V pairs with 4 mA and 5.000 V with 20 mA.
    ''' </summary>
    Private Sub rbtCal2_CheckedChanged(sender As Object, e As EventArgs) Handles rbtCal2.CheckedChanged
        If rbtCal2.Checked Then
            lbCalUnit.Text = "V"
            Select Case txtTheor.Text
                Case "4mA"
                    txtCal.Text = "1.000"
                Case "20mA"
                    txtCal.Text = "5.000"
                Case Else
            End Select
        End If
    End Sub

    Private Sub btStartCal_Click(sender As Object, e As EventArgs) Handles btStartCal.Click
        btStartCal.Enabled = False
        btSendCalData.Enabled = True
        btStopCal.Enabled = True
        txtTheor.Enabled = True
        ' The list is rebuilt on each start, because btStopCal clears it.
        txtTheor.Items.Clear()
        txtTheor.Items.Add("4mA")
        txtTheor.Items.Add("20mA")
        txtCal.Enabled = True
        GroupBox2.Enabled = False
        ' Hiding the control box stops the form from being closed from the title bar while the
        ' loop may be held at a fixed current.
        Me.ControlBox = False
    End Sub

    Private Sub btStartChk_Click(sender As Object, e As EventArgs) Handles btStartChk.Click
        btStartChk.Enabled = False
        btSendChkData.Enabled = True
        btStopChk.Enabled = True
        GroupBox1.Enabled = False
        Me.ControlBox = False
        rbtCheck1.Enabled = True
        rbtCheck2.Enabled = True
        rbtCheck3.Enabled = True
        rbtCheck4.Enabled = True
        rbtCheck5.Enabled = True
        rbtCheck6.Enabled = True
        rbtCheck7.Enabled = True
        rbtCheck8.Enabled = True
        ' txtCheck stays disabled until rbtCheck8 is checked; see rbtCheck8_CheckedChanged.
        txtCheck.Enabled = False
    End Sub

    ''' <summary>
    ''' Choosing a target first drives the loop to that current. The user can then read the meter
    ''' and enter the value in txtCal.
    ''' </summary>
    Private Sub txtTheor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtTheor.SelectedIndexChanged
        Dim lpVal As Single
        Select Case txtTheor.Text
            Case "4mA"
                lpVal = 4.0F
            Case "20mA"
                lpVal = 20.0F
            Case Else
                Exit Sub
        End Select
        ' On failure, focus stays put and no calibration value has been sent.
        If Not (m_cHartComms.Cmd_40(CurrentAddress, lpVal)) Then
            MsgBox("进入固定电流模式失败!", MsgBoxStyle.Exclamation, "警告")
            Exit Sub
        End If
        txtCal.Focus()

    End Sub

    Private Sub btSendCalData_Click(sender As Object, e As EventArgs) Handles btSendCalData.Click
        Dim lpVal As Single
        Try
            If (txtCal.Text = "") Then
                MsgBox("请输入当前电流或电压表上的数值！", MsgBoxStyle.Exclamation, "警告")
                Exit Sub
            End If
            ' The group is disabled while the command runs and re-enabled on every path, including
            ' a parse exception, whose message is shown.
            GroupBox1.Enabled = False
            ' If no target is selected, neither case matches and nothing is sent. The group is
            ' still re-enabled below.
            Select Case txtTheor.Text
                Case "4mA"
                    Select Case lbCalUnit.Text
                        Case "mA"
                            lpVal = Single.Parse(txtCal.Text)
                        Case "V"
                            ' The volt reading is converted to mA before sending. For example, a
                            ' reading of 1.02 V sends 4.08 to Cmd_45.
                            lpVal = Single.Parse(txtCal.Text) * 4.0F
                        Case Else
                    End Select
                    If Not (m_cHartComms.Cmd_45(CurrentAddress, lpVal)) Then
                        MsgBox("校准4mA电流值失败！", MsgBoxStyle.Exclamation, "警告")
                        GroupBox1.Enabled = True
                        Exit Sub
                    End If
                Case "20mA"
                    Select Case lbCalUnit.Text
                        Case "mA"
                            lpVal = Single.Parse(txtCal.Text)
                        Case "V"
                            lpVal = Single.Parse(txtCal.Text) * 4.0F
                        Case Else
                    End Select
                    If Not (m_cHartComms.Cmd_46(CurrentAddress, lpVal)) Then
                        MsgBox("校准20mA电流值失败！", MsgBoxStyle.Exclamation, "警告")
                        GroupBox1.Enabled = True
                        Exit Sub
                    End If
            End Select
            GroupBox1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "警告")
            GroupBox1.Enabled = True
        End Try
    End Sub

    Private Sub btStopCal_Click(sender As Object, e As EventArgs) Handles btStopCal.Click
        ' Sending 0 leaves fixed-current mode. If this fails, the controls stay in calibration
        ' state, close box hidden, so the user can try again.
        If Not (m_cHartComms.Cmd_40(CurrentAddress, 0)) Then
            MsgBox("退出固定电流模式失败!", MsgBoxStyle.Exclamation, "警告")
            Exit Sub
        End If
        Me.ControlBox = True
        btStartCal.Enabled = True
        btSendCalData.Enabled = False
        btStopCal.Enabled = False
        txtTheor.Enabled = False
        ' Emptying the list leaves no selected target, so a later send does nothing until
        ' calibration is started again.
        txtTheor.Items.Clear()
        txtCal.Enabled = False
        txtCal.Text = ""
        GroupBox2.Enabled = True
    End Sub


    Private Sub btSendChkData_Click(sender As Object, e As EventArgs) Handles btSendChkData.Click
        Dim lpVal As Single
        Try
            ' The first checked option wins, and the presets run from 3.8 to 22 mA. If no option
            ' is checked, lpVal keeps its default 0, the same value that the Stop handlers send.
            If rbtCheck1.Checked Then
                lpVal = 3.8F
            ElseIf rbtCheck2.Checked Then
                lpVal = 4.0F
            ElseIf rbtCheck3.Checked Then
                lpVal = 8.0F
            ElseIf rbtCheck4.Checked Then
                lpVal = 12.0F
            ElseIf rbtCheck5.Checked Then
                lpVal = 16.0F
            ElseIf rbtCheck6.Checked Then
                lpVal = 20.0F
            ElseIf rbtCheck7.Checked Then
                lpVal = 22.0F
            ElseIf rbtCheck8.Checked Then
                If (txtCheck.Text = "") Then
                    MsgBox("请输入需要固定的电流值!", MsgBoxStyle.Exclamation, "提示")
                    txtCheck.Focus()
                    Exit Sub
                End If
                ' This inner Try catches a bad number separately, so the user gets a specific
                ' message and focus returns to the entry box. The group is still enabled at that
                ' point.
                Try
                    lpVal = Single.Parse(txtCheck.Text)
                Catch ex As Exception
                    MsgBox("输入的固定的电流值有误!", MsgBoxStyle.Exclamation, "提示")
                    txtCheck.Focus()
                    Exit Sub
                End Try
            End If
            ' The group is disabled only for the Cmd_40 call. The early exits above happen before
            ' this line, so they never leave it disabled.
            GroupBox2.Enabled = False
            If Not (m_cHartComms.Cmd_40(CurrentAddress, lpVal)) Then
                MsgBox("固定回路电流失败!", MsgBoxStyle.Exclamation, "警告")
                GroupBox2.Enabled = True
                Exit Sub
            End If
        Catch ex As Exception

        End Try
        ' This line is reached after success, or after the outer Catch silently swallows an
        ' exception. A failed Cmd_40 has already re-enabled the group before exiting.
        GroupBox2.Enabled = True
    End Sub

    ''' <summary>
    ''' Custom current entry is only possible while the eighth option is checked.
    ''' </summary>
    Private Sub rbtCheck8_CheckedChanged(sender As Object, e As EventArgs) Handles rbtCheck8.CheckedChanged
        If rbtCheck8.Checked Then
            txtCheck.Enabled = True
            txtCheck.Focus()
        Else
            txtCheck.Enabled = False
        End If
    End Sub

    Private Sub btStopChk_Click(sender As Object, e As EventArgs) Handles btStopChk.Click
        ' This works like btStopCal. If leaving fixed-current mode fails, the check controls and
        ' the hidden close box stay as they are, so the user can retry.
        If Not (m_cHartComms.Cmd_40(CurrentAddress, 0)) Then
            MsgBox("退出固定回路电流失败!", MsgBoxStyle.Exclamation, "警告")
            Exit Sub
        End If
        Me.ControlBox = True
        txtCheck.Text = ""
        btStartChk.Enabled = True
        btSendChkData.Enabled = False
        btStopChk.Enabled = False
        GroupBox1.Enabled = True
        rbtCheck1.Enabled = False
        rbtCheck2.Enabled = False
        rbtCheck3.Enabled = False
        rbtCheck4.Enabled = False
        rbtCheck5.Enabled = False
        rbtCheck6.Enabled = False
        rbtCheck7.Enabled = False
        rbtCheck8.Enabled = False
        txtCheck.Enabled = False
    End Sub

    Private Sub txtCheck_TextChanged(sender As Object, e As EventArgs) Handles txtCheck.TextChanged

    End Sub
End Class

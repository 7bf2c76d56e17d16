''' <summary>
''' Drives a serial-connected pressure controller from a form through a repeating poll cycle. Load
''' opens the port and starts wkCycle. Each background pass marshals Ruska_Cycle onto the form
''' thread, and RunWorkerCompleted starts the next pass while chkScan is checked. Buttons and the
''' Enter key only store a request in PressControls.Opt_Code, and the next cycle sends that command
''' and resets the code to 0. Every command waits in CommRcvWait until CommRcvTimer decides the
''' reply has stopped arriving.
''' </summary>
Public Class frmRuska
    ''' <summary>
    ''' Port number set by the caller before the form loads, turned into a name such as 3 giving
    ''' "COM3".
    ''' </summary>
    Public conPort As UInt16
    ''' <summary>
    ''' Never placed on the form; its Checked state only tells RunWorkerCompleted whether to start
    ''' another poll pass.
    ''' </summary>
    Dim chkScan As New CheckBox
    Dim conCom As New IO.Ports.SerialPort
    Dim CntStable As Integer
    ''' <summary>
    ''' Locks the setpoint, vent and measure controls while a request is pending, so a second
    ''' request cannot overwrite Opt_Code before the cycle handles it.
    ''' </summary>
    Private Sub Opt_Disable()
        gbSet.Enabled = False
        btVent.Enabled = False
        btMeas.Enabled = False
    End Sub
    Private Sub Opt_Enable()
        gbSet.Enabled = True
        btVent.Enabled = True
        btMeas.Enabled = True
    End Sub
    Private Delegate Sub delScanInfoResult()
    ''' <summary>
    ''' Runs on the BackgroundWorker thread but does no port work itself; Invoke blocks until
    ''' Ruska_Cycle finishes on the form thread, so every serial access and control update happens
    ''' there.
    ''' </summary>
    Private Sub ScanInWrkThread()
        'Assign the foreground delegate to the actual worker for completing the task in form's thread
        Dim cycleDelegate As New delScanInfoResult(AddressOf Ruska_Cycle)
        'Call this like a regular function to execute in this thread, or Invoke() for the form thread
        Try
            Me.Invoke(cycleDelegate) 'Actual worker call to the foreground
        Catch ex As Exception
            'swallow the error for now...
            '... generally when form is being closed as this results
            'in a call by closure to the form and it's controls
        End Try

    End Sub
    ''' <summary>
    ''' Opt_Code 0 means an ordinary status poll; codes 3, 4 and 5 each run once and then drop back
    ''' to 0, so polling resumes on the next pass.
    ''' </summary>
    Private Sub Ruska_Cycle()
        Select Case PressControls.Opt_Code
            Case 0
                Ruska_Scan()
            Case 3
                Ruska_Vent()
                Me.txtSet.Focus()
                PressControls.Opt_Code = 0
            Case 4
                Ruska_Press_Set(PressControls.fNextPress)
                Me.txtSet.Focus()
                PressControls.Opt_Code = 0
            Case 5
                Ruska_Meas_Mode()
                PressControls.Opt_Code = 0
        End Select
    End Sub
    ''' <summary>
    ''' Sends the vent command, and on either outcome (reply or timeout) re-enables the controls
    ''' that btVent_Click disabled.
    ''' </summary>
    Sub Ruska_Vent() 'russka 7250xi排放
        Dim strCom As String
        Dim strRcv As String
        Dim strSet
        strCom = "OUTP:MODE VENT" & vbLf
        Try
            ' Clearing old bytes first keeps a late reply from an earlier command from being read
            ' as this one's answer.
            conCom.DiscardInBuffer()
            conCom.Write(strCom) '排放命令
            If CommRcvWait(2500) = False Then
                Opt_Enable()
                Exit Sub
            End If
            strRcv = conCom.ReadExisting()
            strRcv = Replace(strRcv, ";", ",")
            strRcv = Replace(strRcv, " ", "")
            strSet = Split(strRcv, ",")
        Catch ex As Exception
        End Try
        Opt_Enable()
    End Sub
    Sub Ruska_MEAS() '测量
        Dim strCom As String
        Me.Enabled = False
        strCom = "OUTP:MODE MEAS" & vbLf
        conCom.Write(strCom)
        Me.Enabled = True
    End Sub

    Sub Ruska_Set_Press(ByVal unit As String, ByVal press As Single) '设压，是否为测量模式
        Dim strCom As String
        Me.Enabled = False
        ' Formatting with the invariant culture keeps a point as the decimal separator whatever
        ' the system locale is.
        strCom = "UNIT " & unit & ";:PRES " & press.ToString(Globalization.CultureInfo.InvariantCulture) & ";TOL 0.001;:OUTP:MODE CONTROL" & vbLf
        lbSet.Text = press.ToString("0.0000")
        txtSet.Text = ""
        conCom.Write(strCom)
        Me.Enabled = True
        txtSet.Focus()
    End Sub

    Private Sub frmRuska_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Hands control of the port settings back to the main form, and clears the shared flags
        ' that Load set.
        frmMain.控制器CToolStripMenuItem.Enabled = True
        frmMain.menuControlsPortSet.Enabled = True
        PressControls.CommFlag = False
        PressControls.c7250xi = False
    End Sub
    Private Sub frmRuska_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Unchecking stops RunWorkerCompleted from starting another cycle. The port is closed as
        ' the Quit button does, so the form can open it again.
        chkScan.Checked = False 'cause scan thread to exit
        If conCom.IsOpen Then
            conCom.Close()
        End If
    End Sub

    ''' <summary>
    ''' If the port fails to open, the poll loop is never started and the setpoint and vent controls
    ''' stay disabled.
    ''' </summary>
    Private Sub frmRuska_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Refresh()
        PressControls.c7250xi = True
        If Ruska_Rs232_Open(conPort) = False Then
            MsgBox("控制器连接失败！", MsgBoxStyle.Exclamation, "警告")
            Me.btVent.Enabled = False 'russka排放
            Me.gbSet.Enabled = False
            Exit Sub
        Else
            PressControls.CommFlag = True
        End If
        ' Must be set before RunWorkerAsync, because RunWorkerCompleted checks it to decide
        ' whether to start the next pass.
        chkScan.Checked = True 'enable thread loop
        PressControls.Opt_Code = 0
        wkCycle.RunWorkerAsync()
    End Sub
    ''' <summary>
    ''' Closes an already open port first, because settings such as PortName can only change while
    ''' it is closed; the link is then 9600 baud, 8 data bits, no parity and one stop bit.
    ''' </summary>
    Private Function Ruska_Rs232_Open(ByVal cPort As UInt16) As Boolean
        'open ruska rs232 serial port
        Try
            With conCom
                If .IsOpen Then
                    .Close()
                End If
                .PortName = "COM" & cPort.ToString
                .BaudRate = 9600
                .DataBits = 8
                .StopBits = IO.Ports.StopBits.One
                .Parity = IO.Ports.Parity.None
            End With
            conCom.Open()
            Return True
        Catch ex As Exception
            ' Closes a half-opened port so a later call can try again cleanly.
            If conCom.IsOpen Then
                conCom.Close()
            End If
            MessageBox.Show(ex.Message, "Connection Error", MessageBoxButtons.OK)
            Return False
        End Try
    End Function


    Private Sub btQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btQuit.Click
        If conCom.IsOpen Then
            conCom.Close()
        End If
        Me.Close()
    End Sub

    Private Sub txtSet_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSet.KeyPress
        If txtSet.Text = "" Then
            txtSet.Focus()
            Exit Sub
        Else
            ' Only the Enter key submits. CSng uses the current culture, and text it cannot
            ' convert leaves focus in the box without any message.
            If Asc(e.KeyChar) = 13 Then

                Try
                    PressControls.fNextPress = CSng(txtSet.Text)
                    Opt_Disable()
                    ' Code 4 makes the next cycle call Ruska_Press_Set with fNextPress.
                    PressControls.Opt_Code = 4
                Catch ex As Exception
                    txtSet.Focus()
                End Try
            End If
        End If

    End Sub

    Private Sub wkSetPress_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
    End Sub

    Private Sub btOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btOK.Click
        If txtSet.Text = "" Then
            txtSet.Focus()
            Exit Sub
        End If
        Try
            ' Unlike the Enter key path, a conversion failure here is shown to the user.
            PressControls.fNextPress = CSng(txtSet.Text)
            Opt_Disable()
            PressControls.Opt_Code = 4
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "警告")
        End Try
        txtSet.Focus()
    End Sub

    Private Sub btMeas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btMeas.Click
        Opt_Disable()
        PressControls.Opt_Code = 5
    End Sub

    Private Sub btVent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btVent.Click
        Opt_Disable()
        PressControls.Opt_Code = 3
    End Sub

    ''' <summary>
    ''' Treats the reply as complete once the receive buffer has grown and then kept the same byte
    ''' count for five ticks in a row. An empty buffer resets the counters.
    ''' </summary>
    Private Sub CommRcvTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommRcvTimer.Tick
        Static Last As UInt16
        Static Last1 As UInt16
        Try
            If conCom.BytesToRead < 1 Then
                Last1 = 0
                Last = 0
                Exit Sub
            End If

            ' A growing count means data is still arriving, so the quiet-tick count restarts.
            If conCom.BytesToRead > Last Then
                Last = conCom.BytesToRead
                Last1 = 0
                Exit Sub
            End If

            If Last = conCom.BytesToRead Then
                Last1 += 1
                If Last1 >= 5 Then
                    Try
                        PressControls.bRcvFinished = True
                        Last1 = 0
                        Last = 0
                    Catch ex As Exception
                    End Try
                End If
            End If
        Catch ex As Exception
            lbPress.Text = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the form thread, so DoEvents is what lets CommRcvTimer tick and set bRcvFinished.
    ''' Returns False once more than wtm milliseconds pass, such as 2500, measured with
    ''' Environment.TickCount.
    ''' </summary>
    Private Function CommRcvWait(ByVal wtm As UInt16) As Boolean
        Dim Last As Int32
        Last = Environment.TickCount
        ' Cleared before waiting so a completion flag from an earlier reply cannot end this wait
        ' at once.
        PressControls.bRcvFinished = False
        Do
            System.Threading.Thread.Sleep(10)
            Application.DoEvents()
            If PressControls.bRcvFinished = True Then
                Return True
            End If
        Loop Until Environment.TickCount - Last > wtm
        Return False
    End Function
    ''' <summary>
    ''' Asks for pressure, unit, output mode and sensing mode in one line, then updates the labels
    ''' and PressControls.bStable from the reply.
    ''' </summary>
    Sub Ruska_Scan() '扫描

        Dim strCom As String
        Dim strRcv As String
        Dim strSet

        Dim LimitPress As Single
        Dim LimitDP As Single
        Dim DP As Single
        Try
            strCom = "MEAS?;UNIT?;OUTP:MODE?;STAT?" & vbLf

            conCom.DiscardInBuffer()
            conCom.Write(strCom)

            plRusskaCommStatus.Visible = True

            If CommRcvWait(2500) = False Then
                plRusskaCommStatus.Visible = False
                Exit Sub
            End If


            strRcv = conCom.ReadExisting()
            ' Semicolons become commas and spaces are dropped, so a reply like
            ' "12.5;KPA;CONTROL;GAUGE" splits into four fields at indices 0 to 3.
            strRcv = Replace(strRcv, ";", ",")
            strRcv = Replace(strRcv, " ", "")
            strSet = Split(strRcv, ",")

            ' Fewer than four fields means a partial or unexpected reply; the pass is skipped and
            ' the labels keep their previous values.
            If UBound(strSet) < 3 Then
                Exit Sub
            End If

            PressControls.fPress = CSng(strSet(0))
            lbPress.Text = PressControls.fPress.ToString("0.0000")
            ' Deviation shown to the user is setpoint minus reading, for example 100 - 99.998 =
            ' 0.002.
            PressControls.fDP = PressControls.fNextPress - PressControls.fPress
            lbDec.Text = PressControls.fDP.ToString("0.0000")
            Select Case Trim(strSet(1).ToString)
                Case "KPA"
                    lbUnit.Text = "kPa"
                Case "PA"
                    lbUnit.Text = "Pa"
                Case "MPA"
                    lbUnit.Text = "MPa"
                Case "BAR"
                    lbUnit.Text = "Bar"
            End Select

            Select Case strSet(2)
                Case "CONTROL"
                    lbCon_Mode.Text = "控制"
                    DP = PressControls.fPress - PressControls.fNextPress
                    ' For readings of 20 or more, stability uses a relative band of 50 ppm of the
                    ' reading. For example, 100 gives 100*5/100000 = 0.005, so a reading of
                    ' 100.003 against a setpoint of 100 counts as stable. Below 20 a fixed band of
                    ' 0.001 is used.
                    LimitPress = (abs(PressControls.fPress) * 5) / 100000
                    If abs(PressControls.fPress) >= 20 Then
                        If abs(DP) < LimitPress Then
                            lbStable.Visible = True
                            PressControls.bStable = True
                        Else
                            lbStable.Visible = False
                            PressControls.bStable = False
                        End If

                    Else
                        LimitDP = 0.001
                        If abs(DP) < LimitDP Then
                            lbStable.Visible = True
                            PressControls.bStable = True
                        Else
                            lbStable.Visible = False
                            PressControls.bStable = False
                        End If
                    End If

                Case "MEASURE"
                    lbCon_Mode.Text = "测量"
                    lbStable.Visible = False
                Case "VENT"
                    lbCon_Mode.Text = "排放"
                    '绝压下不考虑零点稳定
                    If lbSens_Mode.Text = "表压" Then
                        ' This reads the sensing-mode label written in an earlier pass, because
                        ' this pass updates it only further down. The zero check applies only when
                        ' that label holds the text that GAUGE sets.
                        If PressControls.fPress > -0.002 And PressControls.fPress < 0.002 Then
                            lbStable.Visible = True
                            PressControls.bStable = True
                        Else
                            lbStable.Visible = False
                            PressControls.bStable = False
                        End If
                    End If
            End Select
            ' The last field still carries the line end.
            Select Case strSet(3).ToString.Trim
                Case "ABSOLUTE"
                    lbSens_Mode.Text = "绝压"


                Case "GAUGE"
                    lbSens_Mode.Text = "表压"


            End Select
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Always sends the setpoint in kPa, with the same tolerance and the switch to control mode in
    ''' one line. For example, 12.5 gives "UNIT kPa;:PRES 12.5;TOL 0.001;:OUTP:MODE CONTROL".
    ''' </summary>
    Sub Ruska_Press_Set(ByVal press As Single)
        Dim strCom As String, strRcv As String, strSet
        strCom = "UNIT kPa;:PRES " & press.ToString(Globalization.CultureInfo.InvariantCulture) & ";TOL 0.001;:OUTP:MODE CONTROL" & vbLf

        Try
            Opt_Disable()

            ' Format "0.0#####" keeps at least one decimal and up to six, so 12 shows as "12.0"
            ' and 12.3456 as "12.3456".
            lbSet.Text = press.ToString("0.0#####")
            txtSet.Text = press.ToString("0.0#####")


            conCom.DiscardInBuffer()
            conCom.Write(strCom)
            txtSet.Text = ""
            If CommRcvWait(2500) = False Then
                Opt_Enable()
                Exit Sub
            End If
            strRcv = conCom.ReadExisting()
            strRcv = Replace(strRcv, " ", "") '没有单位时保留数据
            strSet = Split(strRcv, ",")

        Catch ex As Exception
            Opt_Enable()
        End Try
        Opt_Enable()
        txtSet.Text = ""
    End Sub
    ''' <summary>
    ''' Switches the controller to measure mode, then waits for an answer so the next poll does not
    ''' mix with this reply.
    ''' </summary>
    Sub Ruska_Meas_Mode()
        Dim strCom As String, strRcv As String, strSet
        strCom = "OUTP:MODE MEAS" & vbLf
        Opt_Disable()
        Try
            conCom.DiscardInBuffer()
            conCom.Write(strCom)
            If CommRcvWait(2500) = False Then
                Opt_Enable()
                Exit Sub
            End If

            strRcv = conCom.ReadExisting()
            strRcv = Replace(strRcv, " ", "") '没有单位时保留数据
            strSet = Split(strRcv, ",")
        Catch ex As Exception
            Opt_Enable()
        End Try
        Opt_Enable()
    End Sub

    Private Sub wkCycle_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles wkCycle.DoWork
        ScanInWrkThread()
    End Sub

    ''' <summary>
    ''' Code 255 stops the loop even while chkScan is still checked; otherwise each completed pass
    ''' starts the next, which keeps polling going until the form closes.
    ''' </summary>
    Private Sub wkCycle_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles wkCycle.RunWorkerCompleted
        If PressControls.Opt_Code = 255 Then
            Exit Sub
        End If
        If chkScan.Checked Then
            wkCycle.RunWorkerAsync()
        End If

    End Sub

    Private Sub txtSet_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSet.TextChanged

    End Sub


End Class

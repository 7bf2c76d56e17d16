' Drives a pressure controller over a serial port through a polling loop. Load opens the port,
' queues an auto-range read and starts wkCycle. Each DoWork marshals PPC4E_Cycle onto the UI
' thread, which runs the one command selected by PressControls.Opt_Code, and RunWorkerCompleted
' restarts the worker while chkScan is checked and Opt_Code is not 255. Buttons only validate
' input, disable the inputs and set Opt_Code; the command routine re-enables them, and the cycle
' sets the code back to 0 so scanning resumes. Every command writes one line, waits in CommRcvWait
' for the flag CommRcvTimer_Tick raises once the receive buffer stops growing, then reads what
' arrived.
Imports System.Threading
Public Class frmPPC4EX
    ''' <summary>
    ''' Takes no arguments and returns nothing, matching PPC4E_Cycle so it can be passed to Invoke.
    ''' </summary>
    Private Delegate Sub delScanInfoResult()
    ''' <summary>
    ''' Port number that Load hands to Fluke_Rs232_Open, so it must be set before the form loads; 3
    ''' opens "COM3".
    ''' </summary>
    Public conPort As UInt16
    ''' <summary>
    ''' Created in code rather than placed on the form, so it acts only as the keep-scanning flag
    ''' tested when each cycle completes.
    ''' </summary>
    Dim chkScan As New CheckBox
    Dim conCom As New System.IO.Ports.SerialPort
    Dim CntStable As Integer
    '开始扫描线程
    Private Sub ScanInWrkThread()
        Dim myUpdate As New delScanInfoResult(AddressOf PPC4E_Cycle)
        Try
            ' Invoke runs PPC4E_Cycle synchronously on the UI thread, so this worker thread blocks
            ' until the command finishes and all serial I/O and control updates happen on the UI
            ' thread.
            Me.Invoke(myUpdate)
        Catch ex As Exception
            '主窗体关闭后，线程关闭时会有出错信息
        End Try
    End Sub
    '禁止所有按键和文本框输入
    Private Sub Opt_Disable()
        gbAutoSpan.Enabled = False
        gbSet.Enabled = False
        btVent.Enabled = False
    End Sub
    '使能所有按键和文本框输入
    Private Sub Opt_Enable()
        gbAutoSpan.Enabled = True
        gbSet.Enabled = True
        btVent.Enabled = True
    End Sub
    Private Sub PPC4E_Cycle()
        ' Code 0 polls the live reading; codes 1 to 4 are one-shot commands that set the code back
        ' to 0 afterwards; 255 is not handled here but stops the loop in
        ' wkCycle_RunWorkerCompleted.
        Select Case PressControls.Opt_Code
            '-----------------------------------------------------------------------------------------
            '扫描采集实时压力数据
            '-----------------------------------------------------------------------------------------
            Case 0
                PPC4E_Scan()

            '-----------------------------------------------------------------------------------------
            '读取自动量程信息
            '-----------------------------------------------------------------------------------------
            Case 1
                PPC4E_Read_AutoSpan()
                txtSet.Focus()
                ' Returning to 0 makes the next cycle go back to scanning instead of repeating the
                ' command.
                PressControls.Opt_Code = 0

            '-----------------------------------------------------------------------------------------
            '设置自动量程
            '-----------------------------------------------------------------------------------------
            Case 2
                PPC4E_SET_AutoSpan(PressControls.fAutoSpan, PressControls.fAutoSpanUnit)
                txtSet.Focus()
                PressControls.Opt_Code = 0
            '-----------------------------------------------------------------------------------------
            '排气
            '-----------------------------------------------------------------------------------------
            Case 3
                PPC4E_VENT()
                txtSet.Focus()
                PressControls.Opt_Code = 0

            '-----------------------------------------------------------------------------------------
            '打到目标压力点
            '-----------------------------------------------------------------------------------------
            Case 4
                PPC4E_Press_Set(PressControls.fNextPress)
                txtSet.Focus()
                PressControls.Opt_Code = 0
        End Select
    End Sub
    '======================================================================================
    '排放
    '======================================================================================
    Private Sub PPC4E_VENT()
        Dim cmdStr As String
        Dim getInfo As String
        Dim tmp
        ' The reply is only waited for and read, which empties the receive buffer before the next
        ' scan.
        cmdStr = "VENT=1" & vbCrLf
        Try
            '清发送接收缓冲
            conCom.DiscardInBuffer()
            '发送数据
            conCom.Write(cmdStr)
            '等待串口有反馈
            If CommRcvWait(2500) = False Then
                ' Inputs are re-enabled on timeout as well, otherwise the buttons disabled by
                ' btVent_Click would stay locked.
                Opt_Enable()
                Exit Sub
            End If

            getInfo = conCom.ReadExisting()
            '将";"替换成","
            getInfo = Replace(getInfo, ";", ",")
            '将(" ")空格去掉
            getInfo = Replace(getInfo, " ", "")
            '分解数组
            tmp = Split(getInfo, ",")
        Catch ex As Exception
        End Try
        ' Reached after a timeout-free exchange and after any exception, since the Catch is empty.
        Opt_Enable()
    End Sub
    '读取自动量程信息
    '使用“ARANGE?(1\n)的命令的返回值，分别代表“（0自动量程点）（1,2自动量程范围）（2单位）（3自动量程高电平）”
    '高电平"G"为表压模式，"A"为绝压模式；<Press expierence="0" slot="0" trimpoint="0" units="0"　/>　
    Private Sub PPC4E_Read_AutoSpan()
        Dim cmdStr As String
        Dim getInfo As String
        Dim tmp
        Try
            cmdStr = "ARANGE?" & vbCrLf
            '清发送接收缓冲
            conCom.DiscardInBuffer()
            '发送数据
            conCom.Write(cmdStr)
            '等待串口有反馈
            If CommRcvWait(2500) = False Then
                Opt_Enable()
                Exit Sub
            End If
            getInfo = conCom.ReadExisting()
            '将";"替换成","
            getInfo = Replace(getInfo, ";", ",")
            '将(" ")空格去掉
            getInfo = Replace(getInfo, " ", "")
            tmp = Split(getInfo, ",")

            ' Enabled before the reply is examined, so the early exits below still leave the
            ' inputs usable.
            Opt_Enable()
            If tmp Is Nothing Then
                txt_AutoSpan.Text = "Read Err"
                cmb_AutoSpan_Unit.Text = Nothing
                Exit Sub
            End If
            '控制器未插压力，无法读出自己的数据。
            If tmp(0) = "R" Or tmp(0) = "NR" Then
                Exit Sub
            Else
                ' A reply such as "1000;kPa;G" becomes "1000,kPa,G" after the replacements, giving
                ' "1000" here and "G" in field 2, which selects index 0.
                txt_AutoSpan.Text = tmp(0)
                ' The third field's letter is mapped to an index that follows the item order in
                ' cmb_AutoSpan_Unit (表压, 绝压, 负压), so reordering the items breaks this. It is
                ' the last field, so the line end is trimmed off.
                Select Case tmp(2).ToString.Trim
                    Case "G" '表压
                        cmb_AutoSpan_Unit.SelectedIndex = 0
                    Case "A" '绝压
                        cmb_AutoSpan_Unit.SelectedIndex = 1
                    Case "N" '负压
                        cmb_AutoSpan_Unit.SelectedIndex = 2
                End Select
            End If

        Catch ex As Exception
            Opt_Enable()
        End Try
    End Sub
    Private Sub wkRdAutoSpan_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)

        ' Restarts the scan loop only while the keep-scanning flag is set.
        If chkScan.Checked Then
            wkCycle.RunWorkerAsync()
        End If

    End Sub

    Private Sub PPC4E_SET_AutoSpan(ByVal Range As Single, ByVal pMode As String)
        Dim cmdStr As String
        Dim getInfo As String
        Dim tmp
        ' Invariant culture keeps "." as the decimal separator in any locale; a range of 100.5
        ' with mode "A" sends "ARANGE=100.5,kPa,A" plus CR LF, always in kPa.
        cmdStr = "ARANGE=" & Range.ToString(Globalization.CultureInfo.InvariantCulture) & ",kPa," & pMode & vbCrLf
        Try
            '清发送接收缓冲
            conCom.DiscardInBuffer()
            '发送数据
            conCom.Write(cmdStr)
            '等待串口有反馈
            If CommRcvWait(2500) = False Then
                Opt_Enable()
                Exit Sub
            End If

            getInfo = conCom.ReadExisting()
            '将(" ")空格去掉
            getInfo = Replace(getInfo, " ", "")
            '分解数组
            tmp = Split(getInfo, ",")
        Catch ex As Exception
        End Try
        Opt_Enable()

    End Sub
    Private Sub btPPC4E_AutoSpanSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPPC4E_AutoSpanSet.Click
        Try


            ' Stops before anything is queued when either the span or the mode is blank.
            If txt_AutoSpan.Text = "" Or cmb_AutoSpan_Unit Is Nothing Or cmb_AutoSpan_Unit.Text = "" Then
                MsgBox("请设置自动量程满量程和单位！", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "警告")
                txt_AutoSpan.Focus()
                Exit Sub
            End If
            ' Inverse of the letter mapping in PPC4E_Read_AutoSpan; text matching no case leaves
            ' fAutoSpanUnit at its previous value.
            Select Case cmb_AutoSpan_Unit.Text
                Case "表压"
                    PressControls.fAutoSpanUnit = "G"
                Case "绝压"
                    PressControls.fAutoSpanUnit = "A"
                Case "负压"
                    PressControls.fAutoSpanUnit = "N"
            End Select
            ' Parsed with the current culture; text that fails to parse jumps to the Catch, so
            ' Opt_Code is never set and nothing is sent.
            PressControls.fAutoSpan = Single.Parse(txt_AutoSpan.Text)
            Opt_Disable()
            ' Setting the code is what queues the command; the next PPC4E_Cycle sends it using the
            ' two values stored above.
            PressControls.Opt_Code = 2

        Catch ex As Exception
            txt_AutoSpan.Focus()
        End Try
    End Sub
    Public Sub PPC4E_Press_Set(ByVal press As Single)

        Dim cmdStr As String
        Dim getInfo As String
        Dim tmp

        ' Invariant culture keeps "." as the separator regardless of locale, e.g. 12.5 sends
        ' "PS=12.5".
        cmdStr = "PS=" & press.ToString(Globalization.CultureInfo.InvariantCulture) & vbCrLf
        Try
            '设置时候，将目标点的压力设置在蓝色窗口，实时值窗口不变。
            lbPPC4E_Set.Text = press.ToString("0.0#####")
            '清发送接收缓冲
            conCom.DiscardInBuffer()
            '发送数据
            conCom.Write(cmdStr)
            '等待串口有反馈
            If CommRcvWait(2500) = False Then
                Opt_Enable()
                Exit Sub
            End If

            getInfo = conCom.ReadExisting()
            '将(" ")空格去掉
            getInfo = Replace(getInfo, " ", "")
            '分解数组
            tmp = Split(getInfo, ",")
        Catch ex As Exception
            Opt_Enable()
        End Try

        Opt_Enable()
        ' Skipped only when the wait times out, in which case the entered value stays in the box.
        txtSet.Text = ""
    End Sub

    '确认压力点
    Private Sub btOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btOK.Click
        If txtSet.Text = "" Then
            txtSet.Focus()
            Exit Sub
        End If
        Try
            ' A value that fails to parse shows its message and leaves Opt_Code unchanged, so
            ' nothing is sent.
            PressControls.fNextPress = Single.Parse(txtSet.Text)
            Opt_Disable()
            PressControls.Opt_Code = 4

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "警告")
        End Try
        txtSet.Focus()
    End Sub
    '检测回车
    Private Sub txtSet_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSet.KeyPress
        ' KeyPress fires before the key reaches the text, and e.Handled is never set, so this only
        ' makes Enter in an empty box do nothing; other keys are still typed.
        If txtSet.Text = "" Then
            txtSet.Focus()
            Exit Sub
        End If
        If Asc(e.KeyChar) = 13 Then '13 是回车键
            Try
                PressControls.fNextPress = Single.Parse(txtSet.Text)
                Opt_Disable()
                PressControls.Opt_Code = 4
            Catch ex As Exception
                txtSet.Focus()
            End Try
        End If
    End Sub

    '======================================================================================
    '读取实时数据
    '======================================================================================
    Private Sub PPC4E_Scan()
        Dim getInfo As String
        Dim tmp
        Dim cmdStr As String
        Dim press As String
        Dim units As String
        Try
            ' PRR? asks for the live reading together with a stability flag.
            cmdStr = "PRR?" & vbCrLf

            '清发送接收缓冲
            conCom.DiscardInBuffer()
            '发送数据
            conCom.Write(cmdStr)
            '显示发送通讯指示灯
            plRusskaCommStatus.Visible = True
            '等待串口有反馈
            If CommRcvWait(2500) = False Then
                plRusskaCommStatus.Visible = False
                Exit Sub
            End If

            getInfo = conCom.ReadExisting()
            '将";"替换成","
            getInfo = Replace(getInfo, ";", ",")
            '将(" ")空格去掉
            getInfo = Replace(getInfo, " ", "")
            '分解数组
            tmp = Split(getInfo, ",")
            ' Replies with fewer than six fields after splitting are ignored and the display keeps
            ' its last values.
            If UBound(tmp) < 5 Then Exit Sub
            '控制器未插压力，无法读出自己的数据。
            If tmp(0) <> "R" And tmp(0) <> "NR" Then Exit Sub
            ' "R" lights the stable lamp and sets bStable; "NR" clears both.
            If tmp(0) = "R" Then
                lbPPC4E_Status.Visible = True
                PressControls.bStable = True '稳定指示灯
            Else
                lbPPC4E_Status.Visible = False
                PressControls.bStable = False
            End If

            ' Field 1 carries the value with a one-letter mode suffix: "12.345g" shows "12.345"
            ' and yields "g". An empty field makes Mid get length -1 and throw, which the empty
            ' Catch swallows.
            press = Mid(tmp(1), 1, Len(tmp(1)) - 1)
            lbPPC4E_Press.Text = Trim(press)

            units = Mid(tmp(1), Len(tmp(1)), 1)
            ' Any letter other than g or a leaves the mode label as it was.
            Select Case units
                Case "g"
                    lbSens_Mode.Text = "表压"
                Case "a"
                    lbSens_Mode.Text = "绝压"
            End Select

        Catch ex As Exception
        End Try
    End Sub
    Private Sub wkCycle_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles wkCycle.DoWork
        ' Runs on the background thread; the real work is marshalled to the UI thread inside
        ' ScanInWrkThread.
        Call ScanInWrkThread()
    End Sub

    Private Sub wkCycle_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles wkCycle.RunWorkerCompleted
        ' 255 is set only by btQuit_Click; it and the cleared chkScan both keep the worker from
        ' being restarted.
        If PressControls.Opt_Code = 255 Then '退出命令
            Exit Sub
        End If
        If chkScan.Checked Then
            wkCycle.RunWorkerAsync()
        End If


    End Sub
    Private Sub frmPPC4EX_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        '使能主窗体操作菜单
        frmMain.控制器CToolStripMenuItem.Enabled = True
        frmMain.menuControlsPortSet.Enabled = True
        '控制器连接状态
        PressControls.CommFlag = False
        PressControls.cPPC4E = False

    End Sub

    Private Sub frmPPC4EX_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Clearing the flag here keeps a new cycle from starting while the form closes. The port
        ' is closed as the quit button does, so the form can open it again.
        chkScan.Checked = False
        If conCom.IsOpen Then
            conCom.Close()
        End If

    End Sub

    Private Sub frmPPC4EX_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Forces the form to paint before the port is opened and any error boxes appear.
        Refresh()

        ' Set before the port is tried, so it stays True after a failed open until FormClosed
        ' clears it.
        PressControls.cPPC4E = True
        '测试串口是否能可用
        If Fluke_Rs232_Open(conPort) = False Then
            MsgBox("控制器连接失败！", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "警告")
            ' On failure no cycle is started and chkScan stays unchecked, so no commands are ever
            ' sent.
            btVent.Enabled = False
            gbSet.Enabled = False
            Exit Sub
        End If

        '控制器连接状态
        PressControls.CommFlag = True

        '自动扫描
        chkScan.Checked = True
        Opt_Disable()
        ' The first cycle reads the auto-range settings; PPC4E_Cycle then sets the code to 0 and
        ' scanning continues.
        PressControls.Opt_Code = 1
        wkCycle.RunWorkerAsync()
    End Sub
    '======================================================================================
    '打开串口
    '======================================================================================
    Private Function Fluke_Rs232_Open(ByVal cPort As UInt16) As Boolean

        Try
            '设置串口
            '如果端口可用，则配置端口
            With conCom
                '如果端口已经打开首先关闭
                If .IsOpen Then .Close()
                .PortName = "COM" & cPort.ToString
                ' 9600 baud, 8 data bits, no parity, one stop bit; commands append CR LF
                ' themselves, since they are sent with Write rather than WriteLine.
                .BaudRate = 9600
                .DataBits = 8
                .StopBits = IO.Ports.StopBits.One
                .Parity = IO.Ports.Parity.None
                .NewLine = vbCrLf
                '接收超时
                .ReadTimeout = 3000
            End With

            conCom.Open()
            Return True

        Catch ex As Exception
            ' The port is closed before returning False so it is not left half set up; Load then
            ' shows its own failure message as well.
            If conCom.IsOpen Then conCom.Close()
            MessageBox.Show(ex.Message, "Connection Error", MessageBoxButtons.OK)
            Return False
        End Try

    End Function
    '关闭窗体
    Private Sub btQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btQuit.Click
        ' The flag is cleared and 255 set before the port closes, so a finishing cycle does not
        ' queue another one.
        chkScan.Checked = False
        PressControls.Opt_Code = 255
        If conCom.IsOpen Then
            conCom.Close()
        End If

        ' Close raises FormClosing, which finds the port already closed.
        Close()
    End Sub
    '读
    Private Sub btPPC4E_AutoSpan_Read_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPPC4E_AutoSpan_Read.Click
        ' Cleared first so that, if the reply times out or reports R or NR, the fields stay empty
        ' rather than showing old values.
        txt_AutoSpan.Text = ""
        cmb_AutoSpan_Unit.Text = Nothing
        Opt_Disable()
        PressControls.Opt_Code = 1
    End Sub
    '排放
    Private Sub btVent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btVent.Click

        Opt_Disable()
        PressControls.Opt_Code = 3
    End Sub
    '======================================================================================
    '延时时间到,有反馈，表示有数据来返回TRUE,否则返回FALSE
    '------------------------------------------------------------------------------------
    Private Function CommRcvWait(ByVal wtm As UInt16) As Boolean
        ' Runs on the UI thread through Invoke, so Application.DoEvents is what lets
        ' CommRcvTimer_Tick run and set the flag; without it the wait would always time out. With
        ' 2500 it checks every 10 ms for about 2.5 s. DoEvents also lets button clicks run during
        ' the wait.
        Dim fStartTime As Integer
        '保存计算开始的系统时间（单位为毫秒）
        fStartTime = Environment.TickCount
        '复位接收完成标志
        PressControls.bRcvFinished = False
        '进入循环延时等待直到超时
        Do
            System.Threading.Thread.Sleep(10)
            Application.DoEvents()
            If PressControls.bRcvFinished Then Return True
        Loop While (Environment.TickCount - fStartTime) <= wtm

        '循环结束，但没有接收完成，表示等待超时
        Return False
    End Function
    '======================================================================================
    ' 串口接收定时时间到，检测是否有数据进收缓冲，以作为串口通讯的完成条件
    '如果有数据进入缓冲，认为接收处于进行中，缓冲数据停止增长，认为接收完成
    '--------------------------------------------------------------------------------------
    Private Sub CommRcvTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommRcvTimer.Tick
        ' Static, so the last buffer length and the count of unchanged ticks carry over between
        ' ticks.
        Static fStartLen As UInt16 = 0
        Static fWaitCount As UInt16 = 0

        Try
            '如果缓冲区没有，等待缓冲区有数据通讯才开始，因此不计数
            If conCom.BytesToRead < 1 Then
                ' An empty buffer, including right after ReadExisting, resets both counters so
                ' each reply is timed from scratch.
                fWaitCount = 0
                fStartLen = 0
                Exit Sub
            End If
            '如果缓冲区数据还在增长，记下长度并复位计数
            If conCom.BytesToRead > fStartLen Then
                fStartLen = CUShort(conCom.BytesToRead)
                fWaitCount = 0
                Exit Sub
            End If
            '缓冲数据停止增长时开始计数
            If fStartLen = conCom.BytesToRead Then
                fWaitCount += 1
                '如果计数器达到限定值,仪表不再进数，认为串口完成
                If fWaitCount >= 5 Then
                    Try
                        '串口通讯已经完成
                        PressControls.bRcvFinished = True
                        fWaitCount = 0
                        fStartLen = 0
                    Catch ex As Exception
                    End Try
                End If
            End If
        Catch ex As Exception
            ' Any error while checking the buffer is shown in the pressure label.
            lbPPC4E_Press.Text = ex.Message
        End Try
    End Sub

    Private Sub txtSet_ReadOnlyChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSet.ReadOnlyChanged

    End Sub

    Private Sub txtSet_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSet.TextChanged

    End Sub
End Class

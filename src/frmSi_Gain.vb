' Shows sensor range, live PV code and gain for each of the 16 HART addresses in a grid, and lets
' the user change the gain of an online device. On load, and from btRead, wrkReadSensInfo reads
' the online addresses one at a time. Each completion handler picks the next address through the
' shared Cycle_Count and starts the worker again. When that pass ends, wrkReadCode takes over the
' same counter and loops over online SI devices for as long as bCheck stays checked. Picking a
' gain in the combo laid over column 4 stores the row and list index in fields that wrkWriteGain
' hands to Write_Gain, and closing cancels both read chains and waits for them.
Option Explicit On

Public Class frmSi_Gain
    ''' <summary>
    ''' Address (0 to 15) that the running read worker works on; DoWork reads it and each
    ''' RunWorkerCompleted advances it, for both read chains.
    ''' </summary>
    Private Cycle_Count As Byte = 0
    Private cmb_Gain As New ComboBox
    ''' <summary>
    ''' Row chosen for the gain write, where &amp;HFF means no write is due; it is set with
    ''' wrGainByt in cmb_Gain_SelectedIndexChanged and read by wrkWriteGain.
    ''' </summary>
    Private wrGainAddress As Byte = &H0

    Private wrGainByt As Byte = &H0
    ''' <summary>
    ''' Serves as a flag rather than a shown control: while it is checked, wrkReadCode's completion
    ''' handler keeps restarting the worker.
    ''' </summary>
    Private bCheck As New CheckBox


    Private Delegate Sub delReadSensInfoResult(ByVal addr As Byte)
    Private Delegate Sub delReadCodeInfoResult(ByVal addr As Byte, ByVal fCode As Single)

    ''' <summary>
    ''' Runs on the wrkReadSensInfo thread and sends a Cmd_130_P request starting at SENSOR_LOW with
    ''' a count of 12. On success the grid update is marshalled to the UI thread through Invoke,
    ''' since the DataGridView belongs to that thread. Any exception is swallowed, so an address
    ''' that fails keeps blank cells and the chain moves on.
    ''' </summary>
    Private Sub ReadSensInfoInWrkThread(ByVal addr As Byte)
        Dim delPrc As delReadSensInfoResult = AddressOf Get_Read_Sens_Info_Result

        Try
            If m_cHartComms.Cmd_130_P(addr, PRESS_EEPROM.SENSOR_LOW, 12) Then
                Me.Invoke(delPrc, addr)
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Same pattern for the code read: after Cmd_133_P succeeds, the PV code is taken from
    ''' m_Device_Param and passed by value to the UI thread.
    ''' </summary>
    Private Sub ReadCodeInWrkThread(ByVal addr As Byte)
        Dim delPrc As delReadCodeInfoResult = AddressOf Get_Read_Code_Result

        Try
            If m_cHartComms.Cmd_133_P(addr) Then
                Me.Invoke(delPrc, addr, m_Device_Param(addr).fPVCode)
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Get_Read_Code_Result(ByVal addr As Byte, ByVal fCode As Single)
        Dgv1.Rows(addr).Cells(3).Value = fCode
    End Sub

    Private Sub Get_Read_Sens_Info_Result(ByVal addr As Byte)
        Try
            ' Both floats are decoded from the cached EEPROM copy, LSB first, at their offsets
            ' counted from element 0.
            Dim fLow As Single = HartDLL.BHDrv_PickFloat(PRESS_EEPROM.SENSOR_LOW, m_Device_Param(addr).EEPROM(0), HartDLL.LSB_FIRST)
            Dim fHigh As Single = HartDLL.BHDrv_PickFloat(PRESS_EEPROM.SENSOR_HIGH, m_Device_Param(addr).EEPROM(0), HartDLL.LSB_FIRST)


            Dgv1.Rows(addr).Cells(1).Value = fLow
            Dgv1.Rows(addr).Cells(2).Value = fHigh
            ' Setting SelectedIndex raises cmb_Gain_SelectedIndexChanged. No write follows because
            ' Read_Sens_Info has already set CurrentCell to Nothing. A stored byte above 7 throws
            ' here, which leaves only the gain cell blank.
            cmb_Gain.SelectedIndex = m_Device_Param(addr).EEPROM(PRESS_EEPROM.SI_GAIN)
            ' Column 4 gets the list text rather than the raw byte.
            Dgv1.Rows(addr).Cells(4).Value = cmb_Gain.Text


        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Runs on the UI thread, called through Invoke from wrkWriteGain. On success it returns at
    ''' once, leaving the new byte cached and the grid showing the text the selection handler wrote.
    ''' </summary>
    Private Sub Write_Gain(ByVal addr As Byte, ByVal gain As Byte)
        Dim byOld As Byte = m_Device_Param(addr).EEPROM(PRESS_EEPROM.SI_GAIN)
        ' The cached EEPROM copy changes first because Cmd_129_P sends byte 207 out of that
        ' buffer. A failed write puts the old gain back in it and in the grid.
        m_Device_Param(addr).EEPROM(PRESS_EEPROM.SI_GAIN) = CByte(gain)
        Try
            If m_cHartComms.Cmd_129_P(addr, m_Device_Param(addr).EEPROM, PRESS_EEPROM.SI_GAIN, 1) Then Exit Sub
            MsgBox("写增益失败！", MsgBoxStyle.Exclamation, "警告")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "异常")
        End Try
        m_Device_Param(addr).EEPROM(PRESS_EEPROM.SI_GAIN) = byOld
        ' Redraws the whole row, gain cell included, from the restored cache; the selection
        ' handler has already cleared CurrentCell, so this redraw starts no second write.
        Get_Read_Sens_Info_Result(addr)
    End Sub

    Private Sub frmSi_Gain_FormClosed(ByVal sender As Object, _
                                    ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Gives back the main form's options that Disable_Opt took at load.
        frmMain.Enable_Opt()
    End Sub

    Private Sub ShutDownAllActivities()
        Dim bShutDown As Boolean = True

        ' The DoWork handlers pass CancellationPending on as e.Cancel, so neither chain goes on.
        ' Clearing bCheck also stops wrkReadCode from rescheduling itself. DoEvents lets the
        ' workers' Invoke calls and completions run while this waits.
        bCheck.Checked = False

        While bShutDown
            bShutDown = False
            If wrkReadSensInfo.IsBusy Or wrkReadCode.IsBusy Then
                ' Cancelled on each pass: a read that had ended before the close still starts
                ' the next one when its completion runs here.
                wrkReadSensInfo.CancelAsync()
                wrkReadCode.CancelAsync()
                bShutDown = True
                ' Together with the 20 ms sleep this makes a polling wait, and the loop ends only
                ' on a pass where neither read worker is busy.
                Application.DoEvents()
                System.Threading.Thread.Sleep(20)
            End If
        End While
    End Sub

    Private Sub frmSi_Gain_FormClosing(ByVal sender As Object, _
                                   ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Repaints the form before the blocking wait in ShutDownAllActivities.
        Me.Refresh()

        ShutDownAllActivities()

    End Sub

    Private Sub frmSi_Gain_Load(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) Handles MyBase.Load
        frmMain.Disable_Opt()

        Grid_Init()

        ' Code polling stays off until the first sensor pass ends.
        bCheck.Checked = False

        Read_Sens_Info()
    End Sub


    Private Sub Grid_Init()
        ' Each row index equals the device address, so rows 0 to 15 map to m_Device_Param(0) to
        ' m_Device_Param(15).
        Dgv1.RowCount = 16
        For X As UInt16 = 0 To 15
            Dgv1.Rows(X).Cells(0).Value = X
        Next

        ' DropDownList limits the text to the eight entries. Entry i stands for gain 2^i and its
        ' index is the byte written, so choosing "16" writes 4 and a stored 3 shows "8".
        cmb_Gain.DropDownStyle = ComboBoxStyle.DropDownList
        cmb_Gain.Items.Add("1")
        cmb_Gain.Items.Add("2")
        cmb_Gain.Items.Add("4")
        cmb_Gain.Items.Add("8")
        cmb_Gain.Items.Add("16")
        cmb_Gain.Items.Add("32")
        cmb_Gain.Items.Add("64")
        cmb_Gain.Items.Add("128")
        ' Added here because cmb_Gain is created in code; Dgv1_CellClick removes and re-adds this
        ' same handler.
        AddHandler cmb_Gain.SelectedIndexChanged, AddressOf cmb_Gain_SelectedIndexChanged

        ' As a child of the grid, the combo lines up with the cell when its Location comes from
        ' GetCellDisplayRectangle.
        Dgv1.Controls.Add(cmb_Gain)

        cmb_Gain.Visible = False

    End Sub

    Private Sub cmb_Gain_SelectedIndexChanged(ByVal sender As Object, _
                                            ByVal e As System.EventArgs)
        ' Starts at the no-write value, so a change with no current cell writes nothing.
        wrGainAddress = &HFF

        If TypeOf sender Is ComboBox Then
            If Dgv1.CurrentCell IsNot Nothing Then
                Dgv1.CurrentCell.Value = cmb_Gain.Text
                wrGainAddress = CByte(Dgv1.CurrentCell.RowIndex)
                wrGainByt = CByte(cmb_Gain.SelectedIndex)
            End If

            cmb_Gain.Visible = False
            ' Clearing CurrentCell also stops later programmatic selections from writing.
            Dgv1.CurrentCell = Nothing

            ' If a GAIN is chosen, no matter same or different, write the configuration
            If wrGainAddress <> &HFF Then
                ' The panel stays disabled and the wait cursor stays on until
                ' wrkWriteGain_RunWorkerCompleted resets them.
                Panel1.Enabled = False
                Me.Cursor = Cursors.WaitCursor
                wrkWriteGain.RunWorkerAsync()
            End If
        End If
    End Sub

    Private Sub Read_Sens_Info()
        ' Blanks columns 1 to 4 of every row, so a device gone offline shows empty cells.
        For X As Byte = 0 To 15
            Dgv1.Rows(X).Cells(1).Value = Nothing
            Dgv1.Rows(X).Cells(2).Value = Nothing
            Dgv1.Rows(X).Cells(3).Value = Nothing
            Dgv1.Rows(X).Cells(4).Value = Nothing
        Next

        Dgv1.CurrentCell = Nothing


        ' Starts the chain at the first online address. With none online, no worker starts, Panel1
        ' is left as it was and code polling does not begin.
        For X As Byte = 0 To 15
            If m_Device_Param(X).OnlineFlag Then
                Cycle_Count = X
                Panel1.Enabled = False
                wrkReadSensInfo.RunWorkerAsync()
                Exit For
            End If
        Next
    End Sub

    Private Sub wrkReadSensInfo_DoWork(ByVal sender As System.Object, _
                                        ByVal e As System.ComponentModel.DoWorkEventArgs) Handles wrkReadSensInfo.DoWork
        ReadSensInfoInWrkThread(Cycle_Count)
        ' Passing CancellationPending through makes e.Cancelled true in the completion handler,
        ' which then ends the chain.
        e.Cancel = wrkReadSensInfo.CancellationPending
    End Sub

    Private Sub wrkReadSensInfo_RunWorkerCompleted(ByVal sender As System.Object, _
                                            ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles wrkReadSensInfo.RunWorkerCompleted
        If e.Cancelled Then
            Exit Sub
        End If

        ' With online devices at 2 and 5, for example, Cycle_Count becomes 6 after address 5. The
        ' scan of 6 to 15 then finds nothing, and the pass ends in the Else branch below.
        Cycle_Count += 1

        If Cycle_Count > 15 Then
            Cycle_Count = 0
            Panel1.Enabled = True


            ' A code read btRead paused may still be finishing; its completion goes on polling.
            bCheck.Checked = True
            If Not wrkReadCode.IsBusy Then wrkReadCode.RunWorkerAsync()

        Else
            ' The scan resumes at the incremented address, so each online device is read once per
            ' pass.
            For X As Byte = Cycle_Count To 15
                If m_Device_Param(X).OnlineFlag Then
                    Cycle_Count = X
                    wrkReadSensInfo.RunWorkerAsync()
                    Exit Sub
                End If
            Next

            Cycle_Count = 0
            Panel1.Enabled = True
            bCheck.Checked = True
            If Not wrkReadCode.IsBusy Then
                wrkReadCode.RunWorkerAsync()
            End If
        End If

    End Sub


    Private Sub Dgv1_CellClick(ByVal sender As Object, _
                               ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Dgv1.CellClick
        Try
            ' Only column 4 opens the gain editor, and a click anywhere else hides it.
            If Dgv1.CurrentCell.ColumnIndex = 4 Then
                cmb_Gain.Visible = False

                Dim rowIdx As Integer = Dgv1.CurrentCell.RowIndex

                ' Offline rows get no editor.
                If m_Device_Param(rowIdx).OnlineFlag = False Then
                    Exit Sub
                End If
                ' Only values 0 to 7 have a list entry, so other values show blank. Showing the
                ' stored gain is no choice of the user's, so it writes nothing.
                RemoveHandler cmb_Gain.SelectedIndexChanged, AddressOf cmb_Gain_SelectedIndexChanged
                If m_Device_Param(rowIdx).EEPROM(PRESS_EEPROM.SI_GAIN) > 7 Then
                    cmb_Gain.Text = Nothing
                Else
                    cmb_Gain.SelectedIndex = m_Device_Param(rowIdx).EEPROM(PRESS_EEPROM.SI_GAIN)
                End If
                AddHandler cmb_Gain.SelectedIndexChanged, AddressOf cmb_Gain_SelectedIndexChanged

                ' The combo is sized to the cell's displayed rectangle each time it opens.
                Dim rec As Rectangle = Dgv1.GetCellDisplayRectangle(Dgv1.CurrentCell.ColumnIndex, Dgv1.CurrentCell.RowIndex, False)

                cmb_Gain.Location = New Point(rec.X, rec.Y)
                cmb_Gain.Width = rec.Width
                cmb_Gain.Height = rec.Height
                cmb_Gain.Visible = True

            Else
                cmb_Gain.Visible = False
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btRead_Click(ByVal sender As System.Object, _
                             ByVal e As System.EventArgs) Handles btRead.Click
        ' As at load, code polling pauses while the sensor pass runs, since both use Cycle_Count.
        bCheck.Checked = False
        Read_Sens_Info()
    End Sub


    Private Sub wrkReadCode_DoWork(ByVal sender As System.Object, _
                                    ByVal e As System.ComponentModel.DoWorkEventArgs) Handles wrkReadCode.DoWork
        ' Reads whatever address Cycle_Count holds; the first read after a sensor pass is at
        ' address 0, because the pass resets the counter.
        ReadCodeInWrkThread(Cycle_Count)
        e.Cancel = wrkReadCode.CancellationPending
    End Sub

    Private Sub wrkReadCode_RunWorkerCompleted(ByVal sender As System.Object, _
                                       ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles wrkReadCode.RunWorkerCompleted
        If e.Cancelled Then
            Exit Sub
        End If

        ' btRead and closing both clear the flag, and the chain then ends here until a sensor pass
        ' restarts it.
        If Not bCheck.Checked Then Exit Sub

        Cycle_Count += 1

        ' Wrapping past 15 and a scan that finds no online SI device both restart at address 0
        ' without checking it, so each round begins with a read of address 0.
        If Cycle_Count > 15 Then
            Cycle_Count = 0
            wrkReadCode.RunWorkerAsync()
        Else
            For X As Byte = Cycle_Count To 15
                If m_Device_Param(X).OnlineFlag AndAlso (m_Device_Connection(X).byDevId = JALLEREN_MFR_TYPE.SI) Then
                    Cycle_Count = X
                    wrkReadCode.RunWorkerAsync()
                    Exit Sub
                End If
            Next

            Cycle_Count = 0
            wrkReadCode.RunWorkerAsync()
        End If
    End Sub


    Private Sub wrkWriteGain_DoWork(ByVal sender As System.Object, _
                                    ByVal e As System.ComponentModel.DoWorkEventArgs) Handles wrkWriteGain.DoWork
        Try
            ' Write_Gain runs on the UI thread through Invoke, so this worker thread only waits
            ' for it. The inner Try keeps Write_Gain's own exceptions away from the outer Catch,
            ' which sees only failures of Invoke itself.
            Me.Invoke(New Action(Sub()
                                     Try
                                         Write_Gain(wrGainAddress, wrGainByt)
                                     Catch ex As Exception
                                     End Try
                                 End Sub))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "异常")
        End Try

    End Sub


    Private Sub wrkWriteGain_RunWorkerCompleted(ByVal sender As System.Object, _
                                            ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles wrkWriteGain.RunWorkerCompleted

        ' Runs after every write, whether it succeeded or not, and undoes the lock the selection
        ' handler set.
        Panel1.Enabled = True

        Me.Cursor = Cursors.Default

    End Sub

End Class

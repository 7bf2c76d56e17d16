''' <summary>
''' Shows the identification data of one HART device and lets the user write its message, tag,
''' descriptor, date and assembly number back. The device address comes from the form's Tag when the
''' form loads, and both the read and the write use it. Each button starts a background worker that
''' at once Invokes back onto the UI thread. A read chains Cmd_12, Cmd_13, Cmd_16 and Cmd_15, and a
''' write chains Cmd_17, Cmd_18 and Cmd_19; a command only runs if the previous one succeeded.
''' Results are taken from m_Device_Param and m_Device_Connection, and the main form stays disabled
''' until this form closes.
''' </summary>
Public Class frmInfo
    ''' <summary>
    ''' Set once in Load from Me.Tag and passed to both workers, so it must be set before either
    ''' worker runs.
    ''' </summary>
    Dim CurrAddress As Byte                     '当前地址
    ''' <summary>
    ''' Used together with En_Opt around each read and write, so nothing can be edited and no second
    ''' operation can be started while the device is being accessed.
    ''' </summary>
    Private Sub Dis_Opt()                       '禁止操作
        GroupBox1.Enabled = False
        btRead.Enabled = False
        btSet.Enabled = False
    End Sub
    Private Sub En_Opt()                        '允许操作
        GroupBox1.Enabled = True
        btRead.Enabled = True
        btSet.Enabled = True
    End Sub
    ''' <summary>
    ''' Clearing before a read means that if a stage fails, its fields and all later ones stay empty
    ''' instead of showing values left from an earlier read or another device.
    ''' </summary>
    Private Sub Clr_Controls()                  '清空控件
        txtMessage.Text = Nothing
        txtDescriptor.Text = Nothing
        txtTag.Text = Nothing
        txtYear.Text = Nothing
        txtMonth.Text = Nothing
        txtDay.Text = Nothing
        txtAssemblyNumber.Text = Nothing
        txtAlertSelect.Text = Nothing
        txtWriteProtect.Text = Nothing
        txtManufacturerID.Text = Nothing
        txtManufacturer.Text = Nothing

        txtDeviceType.Text = Nothing
        txtDeviceID.Text = Nothing
        txtLongAddress.Text = Nothing

        txtCommonCmdDocRev.Text = Nothing
        txtTransmitterRev.Text = Nothing
        txtHWRev.Text = Nothing
        txtSoftRev.Text = Nothing
    End Sub
    ''' <summary>
    ''' Undoes the Disable_Opt call made in Load, so the main form is usable again however this form
    ''' is closed.
    ''' </summary>
    Private Sub frmInfo_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        frmMain.Enable_Opt()                    '主窗体允许操作
    End Sub

    Private Sub frmInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        frmMain.Disable_Opt()                   '主窗体禁止操作

        ' Tag is converted to Byte here, so the caller must put the device address in Tag before
        ' showing the form.
        CurrAddress = Me.Tag                    '获取PV地址
        txtAddress.Text = CurrAddress.ToString  '显示地址
        ' The first read starts as soon as the form opens, so no click is needed.
        bgwReadInfo.RunWorkerAsync()            '异步读取
    End Sub
    ''' <summary>
    ''' Each command is nested inside the success of the one before, so the first failure skips
    ''' every later stage, and progress advances one step of four per stage.
    ''' </summary>
    Public Sub Read_Info(ByVal addr As Byte)
        Dis_Opt()                   '禁止操作
        Clr_Controls()              '清控件
        ' Repaints the cleared, disabled controls before the blocking device calls begin.
        Refresh()
        Cursor = Cursors.WaitCursor
        Disp_Percent(1, 4)
        If m_cHartComms.Cmd_12(addr) Then       '读取消息
            txtMessage.Text = m_Device_Param(addr).strMessage
            Disp_Percent(2, 4)
            If m_cHartComms.Cmd_13(addr) Then   '读取描述信息
                txtDescriptor.Text = m_Device_Param(addr).strDescriptor
                txtTag.Text = m_Device_Param(addr).strTag
                ' The date string is read as a fixed YYYYMMDD layout, with characters 1-4 for the
                ' year, 5-6 for the month and 7-8 for the day, using the 1-based Mid.
                txtYear.Text = Mid(m_Device_Param(addr).strDateStr.ToString, 1, 4)
                txtMonth.Text = Mid(m_Device_Param(addr).strDateStr.ToString, 5, 2)
                txtDay.Text = Mid(m_Device_Param(addr).strDateStr.ToString, 7, 2)
                Disp_Percent(3, 4)
                If m_cHartComms.Cmd_16(addr) Then   '读取最终装配号
                    txtAssemblyNumber.Text = m_Device_Param(addr).lFinalAssemblyNumber.ToString
                    Disp_Percent(4, 4)
                    If m_cHartComms.Cmd_15(addr) Then   '读取报警选择、写保护、制造商等信息
                        txtAlertSelect.Text = m_Device_Param(addr).strAlert_Sel
                        txtWriteProtect.Text = m_Device_Param(addr).strWP
                        txtManufacturerID.Text = m_Device_Param(addr).bytMfr_ID.ToString("X2")
                        txtManufacturer.Text = m_Device_Param(addr).bytMfr_ID.ToString("X2")

                        txtDeviceType.Text = m_Device_Connection(addr).byDevId.ToString("X2")
                        ' The device ID is the last three bytes of the unique ID.
                        txtDeviceID.Text = m_Device_Connection(addr).abyUniqueID(2).ToString("X2") & m_Device_Connection(addr).abyUniqueID(3).ToString("X2") & m_Device_Connection(addr).abyUniqueID(4).ToString("X2")
                        txtLongAddress.Text = m_Device_Param(addr).strDev_Long_Address

                        txtCommonCmdDocRev.Text = m_Device_Connection(addr).byCmdRevNum.ToString
                        txtTransmitterRev.Text = m_Device_Connection(addr).bySpecRevCode.ToString
                        txtHWRev.Text = m_Device_Connection(addr).byHwRev.ToString
                        txtSoftRev.Text = m_Device_Connection(addr).bySwRev.ToString
                    End If
                End If
            End If
        End If
        ' Reached whether every command succeeded or one returned False, so progress is reset and
        ' the form is re-enabled in both cases; a thrown exception skips this and is handled in
        ' bgwReadInfo_DoWork.
        Disp_Percent(0, 4)
        Cursor = Cursors.Default
        En_Opt()                    '允许操作
    End Sub
    Private Sub bgwReadInfo_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwReadInfo.DoWork
        Try
            ' Same hand-off as the write worker: Read_Info runs on the UI thread, and its own
            ' errors stop at the inner Try, which shows them and gives the form back.
            Invoke(Sub()
                       Try
                           Read_Info(CurrAddress)
                       Catch ex As Exception
                           MsgBox(ex.Message, MsgBoxStyle.Exclamation, "异常")
                           ' The cursor is restored here because an exception from Read_Info skips
                           ' its own reset to the default cursor.
                           Cursor = Cursors.Default
                           En_Opt()
                       End Try
                   End Sub)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "异常")
        End Try
    End Sub
    ''' <summary>
    ''' RunWorkerAsync throws if this worker is still busy with an earlier read.
    ''' </summary>
    Private Sub btRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRead.Click
        bgwReadInfo.RunWorkerAsync()            '读取
    End Sub
    ''' <summary>
    ''' The seven required fields are checked in form order, and only the first empty one is
    ''' reported and focused.
    ''' </summary>
    Public Sub Write_Info(ByVal addr As Byte)
        If txtMessage.Text = "" Then
            MsgBox("消息不得为空！", MsgBoxStyle.Exclamation, "提示")
            txtMessage.Focus()
            Exit Sub
        End If
        If txtDescriptor.Text = "" Then
            MsgBox("描述不得为空！", MsgBoxStyle.Exclamation, "提示")
            txtDescriptor.Focus()
            Exit Sub
        End If
        If txtTag.Text = "" Then
            MsgBox("标签不得为空！", MsgBoxStyle.Exclamation, "提示")
            txtTag.Focus()
            Exit Sub
        End If
        If txtYear.Text = "" Then
            MsgBox("日期不得为空！", MsgBoxStyle.Exclamation, "提示")
            txtYear.Focus()
            Exit Sub
        End If
        If txtMonth.Text = "" Then
            MsgBox("日期不得为空！", MsgBoxStyle.Exclamation, "提示")
            txtMonth.Focus()
            Exit Sub
        End If
        If txtDay.Text = "" Then
            MsgBox("日期不得为空！", MsgBoxStyle.Exclamation, "提示")
            txtDay.Focus()
            Exit Sub
        End If
        If txtAssemblyNumber.Text = "" Then
            MsgBox("装配号不得为空！", MsgBoxStyle.Exclamation, "提示")
            txtAssemblyNumber.Focus()
            Exit Sub
        End If
        Dim strMessage As String        '消息
        Dim strTag As String            '标签
        Dim strDescriptor As String     '描述
        Dim dateTemp As Date            '日期
        Dim strDate As String           '日期

        Try
            strMessage = txtMessage.Text
            strTag = txtTag.Text
            strDescriptor = txtDescriptor.Text
            ' CDate must accept the joined text, so an impossible day or month shows the parse
            ' error and ends the write before anything is disabled; month 3 and day 7 are stored
            ' as "03" and "07".
            dateTemp = CDate(txtYear.Text & "-" & txtMonth.Text & "-" & txtDay.Text)
            strDate = dateTemp.Year.ToString("0000") & dateTemp.Month.ToString("00") & dateTemp.Day.ToString("00")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "警告")
            Exit Sub
        End Try
        ' Reached only after validation, so the early exits above leave the form enabled.
        Dis_Opt()                                       '禁止操作
        Disp_Percent(1, 3)
        If m_cHartComms.Cmd_17(addr, strMessage) Then   '传输消息
            ' The field is reloaded from m_Device_Param, so it shows the value the communication
            ' layer stored rather than the text as typed.
            txtMessage.Text = m_Device_Param(addr).strMessage
            Disp_Percent(2, 3)
            If m_cHartComms.Cmd_18(addr, strTag, strDescriptor, strDate) Then              '传输描述
                txtTag.Text = m_Device_Param(addr).strTag
                txtDescriptor.Text = m_Device_Param(addr).strDescriptor
                ' For address 5 the tree node becomes "地址：05  " followed by the tag just read
                ' back.
                frmMain.DeviceList.SelectedNode.Text = "地址：" & addr.ToString("00") & "  " & txtTag.Text    '修改标题

                Disp_Percent(3, 3)
                ' UInt32.Parse throws on text that is not a number from 0 to 4294967295; that
                ' exception skips En_Opt and is caught in bgwWriteInfo_DoWork, which re-enables
                ' the form.
                If Not m_cHartComms.Cmd_19(addr, UInt32.Parse(txtAssemblyNumber.Text)) Then                 '传输装配号
                    MsgBox("写装配号失败!", MsgBoxStyle.Exclamation, "警告")
                End If
            Else
                MsgBox("写标签等信息失败!", MsgBoxStyle.Exclamation, "警告")
            End If
        Else
            MsgBox("写消息失败!", MsgBoxStyle.Exclamation, "警告")
        End If
        ' Resets progress on every path that returns normally, including the three failure
        ' messages above.
        Disp_Percent(0, 3)
        En_Opt()                    '允许操作
    End Sub

    Private Sub bgwWriteInfo_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwWriteInfo.DoWork
        Try
            ' The worker only hands off: Invoke runs Write_Info on the UI thread, so the window
            ' waits while the device is written. Errors inside Write_Info are shown by the inner
            ' Try, which gives the form back, and the outer message box only shows failures of
            ' Invoke itself.
            Invoke(Sub()
                       Try
                           Write_Info(CurrAddress)
                       Catch ex As Exception
                           MsgBox(ex.Message, MsgBoxStyle.Exclamation, "异常")
                           ' Unlike the read handler, no cursor reset is needed here, because
                           ' Write_Info never sets the wait cursor.
                           En_Opt()
                       End Try
                   End Sub)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "异常")
        End Try
    End Sub

    ''' <summary>
    ''' Validation, the date conversion and all device writes happen in Write_Info, which the worker
    ''' Invokes back onto the UI thread.
    ''' </summary>
    Private Sub btSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSet.Click
        bgwWriteInfo.RunWorkerAsync()
    End Sub
End Class

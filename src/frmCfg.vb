''' <summary>
''' Shows and edits the configuration of the device at CurrAddress, which comes from the form's Tag:
''' PV unit, range, damping, transfer function and sensor data, plus a live scan of the primary and
''' secondary values. Each job has its own BackgroundWorker, but every DoWork handler except
''' wrkScan's passes its whole job back to the UI thread with Invoke, so those m_cHartComms calls
''' run on the UI thread. The worker's main role is to order the RunWorkerCompleted step. Loading
''' and btRead run Read_Cfg, and the first completion starts wrkScan, which restarts itself while
''' bCheck is checked. Write and calibration jobs send device commands in a fixed chain, each only
''' after the previous one returned True.
''' </summary>
Public Class frmCfg

    ''' <summary>
    ''' Device address used by every job. It is set once in frmCfg_Load from Tag, so the caller must
    ''' put a value that converts to Byte in Tag before the form loads.
    ''' </summary>
    Private CurrAddress As Byte
    ''' <summary>
    ''' Never shown in this code. Only its Checked property is used, as the flag that keeps wrkScan
    ''' restarting.
    ''' </summary>
    Private bCheck As New CheckBox

    ''' <summary>
    ''' Public so code outside the form can fill the scan fields; a False flag blanks them. Formats
    ''' worked through: fPV 1.23456 gives "1.2346" and 12.5 gives "12.500" (three to four decimals),
    ''' fSV 3 gives "3.0", and fPV_Percent 45.6 gives "45.60".
    ''' </summary>
    Public Sub Disp_PV(ByVal bFlag As Boolean, ByVal ldT As HartDLL.T_strParam)
        If bFlag = True Then
            txtScanPV.Text = ldT.fPV.ToString("0.000#")
            cbScanPVUnit.Text = ldT.strPV_Unit
            txtScanSV.Text = ldT.fSV.ToString("0.0#")
            cbScanSVUnit.Text = ldT.strSV_Unit
            txtScanCurrent.Text = ldT.fPV_Current.ToString("0.000#")
            txtScanPercent.Text = ldT.fPV_Percent.ToString("0.00#")
        Else
            txtScanPV.Text = ""
            cbScanPVUnit.Text = ""
            txtScanSV.Text = ""
            cbScanSVUnit.Text = ""
            txtScanCurrent.Text = ""
            txtScanPercent.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Copies the cached m_Device_Param entry for addr into the configuration and sensor fields,
    ''' and makes no device call. Its callers run it only after Cmd_14 and Cmd_15 both return True.
    ''' An exception, for example an addr outside the array, is swallowed, so fields set before it
    ''' keep their new text.
    ''' </summary>
    Private Sub Disp_Read_Cfg(ByVal addr As Byte)
        Try
            'Disply PV, SV configuration
            'PV Unit, Zero, Span, Update, Damp,function
            cbCfgPVUnit.Text = m_Device_Param(addr).strPV_Unit
            txtZero.Text = m_Device_Param(addr).fPV_Lower.ToString
            txtSpan.Text = m_Device_Param(addr).fPV_Upper.ToString
            txtDamp.Text = m_Device_Param(addr).fPV_Damp.ToString
            cbFunction.Text = m_Device_Param(addr).strTrns_Fuct

            'Sensor Information
            'PV lower limit, upper limit, min span
            txtSensorSn.Text = m_Device_Param(addr).strPV_SensSn
            txtSensorLower.Text = m_Device_Param(addr).fPV_SensLower.ToString
            txtSensorUpper.Text = m_Device_Param(addr).fPV_SensUpper.ToString
            txtMinSpan.Text = m_Device_Param(addr).fPV_SensMin.ToString
            cbSensorUnit.Text = m_Device_Param(addr).strPV_SensUnit
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Blanks both the scan fields and the configuration fields. A failed read after this leaves
    ''' the form empty rather than showing stale values.
    ''' </summary>
    Private Sub Frm_Clear()
        txtScanPV.Text = ""
        cbScanPVUnit.Text = Nothing
        txtScanSV.Text = ""
        cbScanSVUnit.Text = Nothing
        txtScanCurrent.Text = Nothing
        txtScanPercent.Text = ""

        txtDamp.Text = ""
        cbCfgPVUnit.Text = Nothing
        txtZero.Text = ""
        txtSpan.Text = ""
        cbFunction.Text = Nothing
        txtSensorSn.Text = ""
        txtSensorLower.Text = ""
        txtSensorUpper.Text = ""
        txtMinSpan.Text = ""
        cbSensorUnit.Text = Nothing
    End Sub

    Private Sub frmCfg_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Disable_Opt is called in frmCfg_Load and btRead_Click, and this is the only Enable_Opt
        ' call here. The main form therefore stays restricted until this form closes.
        frmMain.Enable_Opt()
    End Sub

    Private Sub Unit_Init()
        ' Cleared first so a second load does not duplicate the entries taken from UseUnitStr.
        cbCfgPVUnit.Items.Clear()

        For Each i As String In UseUnitStr
            cbCfgPVUnit.Items.Add(i)
        Next
    End Sub

    Private Sub frmCfg_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim bLoopFlag As Boolean = True

        ' Clearing the flag stops wrkScan_RunWorkerCompleted from restarting the scan after this
        ' form closes. The pass under way is waited for; DoEvents lets its Invoke and its
        ' completion run here.
        bCheck.Checked = False
        ' Polls every 20 ms until wrkScan is no longer busy. Other workers that are still running
        ' are not waited for.
        Do While bLoopFlag = True
            bLoopFlag = False
            If wrkScan.IsBusy Then
                bLoopFlag = True
                Application.DoEvents()
                System.Threading.Thread.Sleep(20)
            End If
        Loop
    End Sub

    Private Sub frmCfg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        frmMain.Disable_Opt()
        ' Must be set before wrkReadCfg starts, since its DoWork reads CurrAddress.
        CurrAddress = Me.Tag

        Unit_Init()

        Frm_Clear()

        ' Panel1 stays disabled until wrkReadCfg_RunWorkerCompleted re-enables it.
        Panel1.Enabled = False
        wrkReadCfg.RunWorkerAsync()
    End Sub

    Private Sub Read_Cfg(ByVal addr As Byte)
        ' Runs on the UI thread through Invoke. Refresh repaints the wait cursor before the
        ' blocking device calls, because the message loop cannot paint while they run.
        Me.Cursor = Cursors.WaitCursor
        Refresh()

        Disp_Percent(1, 2)           'Disply progress
        ' Cmd_15 is tried only when Cmd_14 succeeds, and only both together update the fields. On
        ' failure no message is shown and the fields stay as Frm_Clear left them.
        If (m_cHartComms.Cmd_14(addr) = True) Then
            Disp_Percent(2, 2)           'Disply progress
            If (m_cHartComms.Cmd_15(addr) = True) Then

                Disp_Read_Cfg(addr)
            End If
        End If

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub wrkReadCfg_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles wrkReadCfg.DoWork
        Try
            ' Invoke blocks this worker thread until Read_Cfg finishes on the UI thread.
            ' Exceptions it raises are swallowed here.
            Me.Invoke(New MethodInvoker(Sub()
                                            Read_Cfg(CurrAddress)
                                        End Sub))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub wrkReadCfg_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles wrkReadCfg.RunWorkerCompleted
        Panel1.Enabled = True
        Disp_Percent(0, 2)
        ' Starts the scan only the first time. After a later btRead the scan is already looping
        ' with Checked True, so it is not started twice.
        If bCheck.Checked = False Then
            bCheck.Checked = True
            wrkScan.RunWorkerAsync()
        End If
    End Sub

    Private Sub btRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRead.Click
        frmMain.Disable_Opt()
        Frm_Clear()

        Panel1.Enabled = False
        ' RunWorkerAsync raises InvalidOperationException if wrkReadCfg is still busy from an
        ' earlier read.
        wrkReadCfg.RunWorkerAsync()
    End Sub

    Private Sub wrkScan_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles wrkScan.DoWork
        ' Unlike the other workers, this calls m_cHartComms directly on the worker thread and
        ' hands it the form itself.
        m_cHartComms.CfgReadPVInWrkThread(CurrAddress, Me)
    End Sub

    Private Sub wrkScan_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles wrkScan.RunWorkerCompleted
        ' Each scan pass starts only after the previous one completes, so at most one pass runs at
        ' a time. Clearing bCheck ends the chain after the current pass.
        If bCheck.Checked = True Then
            wrkScan.RunWorkerAsync()
        End If
    End Sub

    Private Sub Set_Unit(ByVal addr As Byte)
        Panel1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Refresh()
        Disp_Percent(1, 1)
        ' When the unit change succeeds, Read_Cfg reloads everything, including cbCfgPVUnit from
        ' the device's reported unit. On failure the combo keeps the rejected choice.
        If (m_cHartComms.Cmd_44(addr, cbCfgPVUnit.Text) = True) Then
            Read_Cfg(addr)
        Else
            MsgBox("单位更改失败！", MsgBoxStyle.Exclamation, "警告")
        End If
        Me.Cursor = Cursors.Default
        Panel1.Enabled = True
    End Sub

    Private Sub wrkSetUnit_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles wrkSetUnit.DoWork
        Try
            Me.Invoke(New MethodInvoker(Sub()
                                            Set_Unit(CurrAddress)
                                        End Sub))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cbCfgPVUnit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCfgPVUnit.SelectedIndexChanged
        ' Setting the combo text in code can raise this event too. Disp_Read_Cfg sets it from
        ' m_Device_Param, so the equality test returns and only a user choice that differs from
        ' the cached unit starts wrkSetUnit.
        If cbCfgPVUnit.Text = "" Then Return

        If m_Device_Param(CurrAddress).strPV_Unit = cbCfgPVUnit.Text Then Return

        wrkSetUnit.RunWorkerAsync()
    End Sub

    Private Sub wrkSetUnit_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles wrkSetUnit.RunWorkerCompleted
        Panel1.Enabled = True
        Disp_Percent(0, 1)
    End Sub

    Private Sub Write_Cfg(ByVal addr As Byte)
        Panel1.Enabled = False
        Disp_Percent(1, 3)
        ' Single.Parse throws on text that is not a number in the current culture. The exception
        ' surfaces through Invoke and is shown by wrkWriteCfg_DoWork, so nothing is written.
        If (m_cHartComms.Cmd_35(addr, cbCfgPVUnit.Text, Single.Parse(txtZero.Text), Single.Parse(txtSpan.Text)) = True) Then
            cbScanPVUnit.Text = m_Device_Param(addr).strPV_Unit
            txtZero.Text = m_Device_Param(addr).fPV_Lower.ToString
            txtSpan.Text = m_Device_Param(addr).fPV_Upper.ToString
            Disp_Percent(2, 3)
            If (m_cHartComms.Cmd_34(addr, Single.Parse(txtDamp.Text)) = True) Then
                txtDamp.Text = m_Device_Param(addr).fPV_Damp.ToString
                Disp_Percent(3, 3)
                If (m_cHartComms.Cmd_47(addr, cbFunction.Text) = True) Then
                    cbFunction.Text = m_Device_Param(addr).strTrns_Fuct
                Else
                    MsgBox("写传递函数失败！", MsgBoxStyle.Exclamation, "警告")
                End If
            Else
                MsgBox("写阻尼时间失败！", MsgBoxStyle.Exclamation, "警告")
            End If
        Else
            MsgBox("写量程失败！", MsgBoxStyle.Exclamation, "警告")
        End If
    End Sub


    Private Sub wrkWriteCfg_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles wrkWriteCfg.DoWork
        Try
            Me.Invoke(New MethodInvoker(Sub()
                                            Write_Cfg(CurrAddress)
                                        End Sub))
        Catch ex As Exception
            ' GetBaseException reaches the innermost exception, so the user sees, for example,
            ' Single.Parse's FormatException rather than the wrapper Invoke may add.
            MsgBox(ex.GetBaseException().Message, MsgBoxStyle.Exclamation, "警告")
        End Try
    End Sub

    Private Sub btWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btWrite.Click
        ' Only empty text is rejected here. Non-numeric text passes and is caught by Single.Parse
        ' inside Write_Cfg.
        If txtZero.Text = "" Then
            MsgBox("量程下限不得为空！", MsgBoxStyle.Exclamation, "警告")
            txtZero.Focus()
            Exit Sub
        End If

        If txtSpan.Text = "" Then
            MsgBox("量程上限不得为空！", MsgBoxStyle.Exclamation, "警告")
            txtSpan.Focus()
            Exit Sub
        End If

        If txtDamp.Text = "" Then
            MsgBox("阻尼时间不得为空！", MsgBoxStyle.Exclamation, "警告")
            txtDamp.Focus()
            Exit Sub
        End If

        If cbFunction.Text = "" Then
            MsgBox("请选择传递函数！", MsgBoxStyle.Exclamation, "警告")
            cbFunction.Focus()
            Exit Sub
        End If

        wrkWriteCfg.RunWorkerAsync()
    End Sub

    Private Sub wrkWriteCfg_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles wrkWriteCfg.RunWorkerCompleted
        Panel1.Enabled = True
        Disp_Percent(0, 3)
    End Sub

    Private Sub PV_Zero_Offset(ByVal addr As Byte)
        Panel1.Enabled = False
        Disp_Percent(1, 3)
        ' Sends Cmd_37, then re-reads with Cmd_14 and Cmd_15 so the range fields show the device's
        ' new values. A failure at any of the three steps shows the same warning. Panel1 is
        ' re-enabled here at the end of the method.
        If (m_cHartComms.Cmd_37(addr) = True) Then
            Disp_Percent(2, 3)
            If (m_cHartComms.Cmd_14(addr) = True) Then
                Disp_Percent(3, 3)
                If (m_cHartComms.Cmd_15(addr) = True) Then
                    Disp_Read_Cfg(addr)
                Else
                    MsgBox("零点迁移失败！", MsgBoxStyle.Exclamation, "警告")
                End If
            Else
                MsgBox("零点迁移失败！", MsgBoxStyle.Exclamation, "警告")
            End If
        Else
            MsgBox("零点迁移失败！", MsgBoxStyle.Exclamation, "警告")
        End If
        Disp_Percent(0, 1)
        Panel1.Enabled = True
    End Sub

    Private Sub PV_Span_Offset(ByVal addr As Byte)
        Panel1.Enabled = False

        Disp_Percent(1, 3)
        ' Same chain as PV_Zero_Offset, but it starts with Cmd_36.
        If (m_cHartComms.Cmd_36(addr) = True) Then
            Disp_Percent(2, 3)
            If (m_cHartComms.Cmd_14(addr) = True) Then
                Disp_Percent(3, 3)
                If (m_cHartComms.Cmd_15(addr) = True) Then
                    Disp_Read_Cfg(addr)
                Else
                    MsgBox("满点迁移失败！", MsgBoxStyle.Exclamation, "警告")
                End If
            Else
                MsgBox("满点迁移失败！", MsgBoxStyle.Exclamation, "警告")
            End If
        Else
            MsgBox("满点迁移失败！", MsgBoxStyle.Exclamation, "警告")
        End If
        Disp_Percent(0, 1)
        Panel1.Enabled = True
    End Sub

    Private Sub wrkZeroOffset_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles wrkZeroOffset.DoWork
        Try
            Me.Invoke(New MethodInvoker(Sub()
                                            PV_Zero_Offset(CurrAddress)
                                        End Sub))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btZeroOffset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btZeroOffset.Click
        ' The names do not match the workers they start. btZeroOffset starts wrkPVClr (Cmd_43),
        ' btLowOffset starts wrkZeroOffset (Cmd_37), and btUpOffset starts wrkSpanOffset (Cmd_36).
        If MsgBox("确定要清零吗？", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "询问") = vbNo Then
            Exit Sub
        End If
        wrkPVClr.RunWorkerAsync()
    End Sub

    Private Sub btLowOffset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLowOffset.Click
        If MsgBox("量程下限等于当前主变量值，量程不变!确定要执行此操作吗?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question, "警告") = vbNo Then
            Exit Sub
        End If
        wrkZeroOffset.RunWorkerAsync()
    End Sub

    Private Sub btUpOffset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btUpOffset.Click
        If MsgBox("量程上限等于当前主变量值，量程下限不变!确定要执行此操作吗?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question, "警告") = vbNo Then
            Exit Sub
        End If
        wrkSpanOffset.RunWorkerAsync()
    End Sub

    Private Sub PV_Clear_Zero(ByVal addr As Byte)
        Panel1.Enabled = False
        Disp_Percent(1, 1)
        ' No re-read follows Cmd_43, so the configuration fields are left unchanged. Only a failed
        ' call shows a warning.
        If (m_cHartComms.Cmd_43(addr) = False) Then
            MsgBox("清零失败！", MsgBoxStyle.Exclamation, "警告")
        End If
        Disp_Percent(0, 1)
        Panel1.Enabled = True
    End Sub

    Private Sub wrkPVClr_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles wrkPVClr.DoWork
        Try
            ' Exceptions are swallowed here. Note that PV_Clear_Zero re-enables Panel1 only when
            ' it reaches its last line.
            Me.Invoke(New MethodInvoker(Sub()
                                            PV_Clear_Zero(CurrAddress)
                                        End Sub))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub wrkSpanOffset_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles wrkSpanOffset.DoWork
        Try
            Me.Invoke(New MethodInvoker(Sub()
                                            ' An exception thrown inside PV_Span_Offset is
                                            ' swallowed here, so Panel1 can stay disabled.
                                            PV_Span_Offset(CurrAddress)
                                        End Sub))
        Catch ex As Exception
        End Try
    End Sub
End Class

' Changes a device's polling address from a dialog that is opened with the current address in its
' Tag. Choosing a different index in ComboBox1 locks the panel and starts a worker. The worker
' marshals Set_Address back onto the UI thread, and that method talks to the device. After a
' successful change, the stored device data is copied to the new index and the label and the main
' form's selected tree node are updated. The completion handler unlocks the panel whether or not
' the change succeeded.
Imports System.ComponentModel
Public Class frmSet_ShtAddress
    Private CurrentAddress As Byte                  '当前地址


    Private Sub frmSet_ShtAddress_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        frmMain.Enable_Opt()
    End Sub

    Private Sub frmSet_ShtAddress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Tag holds the address as an object and is converted to Byte here; Set_Address later
        ' stores it back as a string.
        CurrentAddress = Me.Tag
        lbCurrAddr.Text = CurrentAddress.ToString("00")

        frmMain.Disable_Opt()
    End Sub


    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Dim NewAddress As Byte              '新地址
        '------------------------------------------------------
        '   新地址变化，开始设置新地址
        '------------------------------------------------------

        If Me.ComboBox1.Text = Nothing Then
            Return
        End If

        ' The combo item index is taken as the address, so item order must match addresses
        ' starting at 0.
        NewAddress = ComboBox1.SelectedIndex
        If NewAddress = CurrentAddress Then           '地址一致
            Return
        End If

        Me.Panel1.Enabled = False           '禁止本窗体
        Me.Cursor = Cursors.WaitCursor
        wrkSetAddress.RunWorkerAsync()
    End Sub

    '-------------------------------------------------------------------
    '  新地址没有被赋值
    '-------------------------------------------------------------------
    Private Sub Set_Address()
        Dim NewAddress As Byte              '新地址
        NewAddress = ComboBox1.SelectedIndex

        Disp_Percent(1, 2)
        ' The device must answer at its current address before the change is sent; if either
        ' command fails, nothing is updated.
        If m_cHartComms.Cmd_0(CurrentAddress) Then
            Disp_Percent(2, 2)
            If m_cHartComms.Cmd_6(CurrentAddress, NewAddress) Then
                ' Example: moving from 2 to 5 copies entries [2] into [5]; the entries at [2] are
                ' left as they were.
                m_Device_Connection(NewAddress) = m_Device_Connection(CurrentAddress)
                m_Device_Confirmation(NewAddress) = m_Device_Confirmation(CurrentAddress)
                m_Device_Param(NewAddress) = m_Device_Param(CurrentAddress)
                CurrentAddress = NewAddress
                lbCurrAddr.Text = NewAddress.ToString("00")
                Me.Tag = CurrentAddress.ToString
                ' Needs a selected node in DeviceList, which is assumed to be the device being
                ' changed.
                frmMain.DeviceList.SelectedNode.Tag = NewAddress.ToString
                frmMain.DeviceList.SelectedNode.Name = NewAddress.ToString
                frmMain.DeviceList.SelectedNode.Text = "地址：" & NewAddress.ToString("00") & "  " & m_Device_Param(NewAddress).strTag

            End If
        End If
    End Sub

    '-----------------------------------------------------------
    '   执行设置地址
    '-----------------------------------------------------------
    Private Sub wrkSetAddress_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles wrkSetAddress.DoWork
        Try
            ' Invoke runs Set_Address on the UI thread, and any exception is swallowed, so a
            ' failure simply ends the operation.
            Me.Invoke(New Action(AddressOf Set_Address))
        Catch ex As Exception

        End Try


    End Sub

    Private Sub wrkSetAddress_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles wrkSetAddress.RunWorkerCompleted
        ' Runs after success or failure, so the dialog is always unlocked again.
        Me.Panel1.Enabled = True        '恢复窗体
        Me.Cursor = Cursors.Default
        Disp_Percent(0, 2)              '刷新状态栏
    End Sub

End Class

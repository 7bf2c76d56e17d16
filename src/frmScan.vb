
''' <summary>
''' A scanning form that polls addresses 0 to 15 one after another on a background worker and fills
''' one grid row per address with the values it gets back. Loading the form disables options on the
''' main form, builds the 16-row grid and starts the first pass at address 0. Each time a pass
''' completes, the address is advanced and another pass starts, so only one pass runs at a time.
''' Closing the form clears chkScan, so no new pass starts after the running one; once the form is
''' closed, the main form's options are enabled again.
''' </summary>
Public Class frmScan

    Private CommAddr As Byte                    '当前扫描地址

    '-----------------------------------------------------------
    '   在Grid中显示单个地址的扫描信息
    '-----------------------------------------------------------
    Public Sub Disp_Scan(ByVal addr As Byte, ByVal flag As Boolean, ByVal dev As HartDLL.T_strParam)
        ' Only a successful read updates the row; on failure the row keeps its last values and
        ' timestamp, so stale data stays visible.
        If flag Then
            ' addr is used directly as the row index, so it must be within 0 to 15, the rows
            ' created by Default_Grid(15).
            Dgv1.Rows(addr).Cells(1).Value = dev.fPV.ToString("0.0000")
            Dgv1.Rows(addr).Cells(2).Value = dev.strPV_Unit
            Dgv1.Rows(addr).Cells(3).Value = dev.fSV.ToString("0.00")
            Dgv1.Rows(addr).Cells(4).Value = dev.strSV_Unit
            ' Stamps the time of the update, down to ten-thousandths of a second.
            Dgv1.Rows(addr).Cells(5).Value = Now.ToShortDateString & "  " & Now.ToString("HH:mm:ss.ffff")
        End If
    End Sub

    Private Sub frmScan_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        frmMain.Enable_Opt()
    End Sub

    '-----------------------------------------------------------
    '    窗体失效，停止循环
    '-----------------------------------------------------------
    Private Sub frmScan_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The loop is stopped only through this flag; the pass already running still finishes.
        chkScan.Checked = False
    End Sub

    '-----------------------------------------------------------
    '   Grid窗体的初始设置
    '-----------------------------------------------------------
    Public Sub Default_Grid(ByVal maxNum As UShort)
        Dim ii As UShort
        ' The loop bound is inclusive, so maxNum 15 gives 16 rows numbered 0 to 15.
        Dgv1.RowCount = maxNum + 1

        For ii = 0 To maxNum
            Dgv1.Rows.Item(ii).Cells(0).Value = ii
        Next

    End Sub

    '-----------------------------------------------------------
    '   窗体初始化
    '-----------------------------------------------------------
    Private Sub frmScan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        frmMain.Disable_Opt()

        Default_Grid(15)

        CommAddr = 0
        chkScan.Checked = True
        wkScan.RunWorkerAsync()
    End Sub

    '-----------------------------------------------------------
    '   线程中进行通讯
    '-----------------------------------------------------------
    Private Sub wkScan_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles wkScan.DoWork
        ' Runs on the worker thread, using the CommAddr value held when the pass starts.
        m_cHartComms.ScanInWrkThread(CommAddr, Me)
    End Sub


    Private readFlag(15) As Boolean
    Dim chkScan As New CheckBox
    '-----------------------------------------------------------
    '   线程通讯完成，更新Grid内容
    '-----------------------------------------------------------
    Private Sub wkScan_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles wkScan.RunWorkerCompleted


        '设置下次通讯的地址
        If chkScan.Checked Then
            ' Wraps around, for example 15 becomes 16 and then resets to 0, so addresses repeat in
            ' a cycle.
            CommAddr += 1
            If CommAddr > 15 Then
                CommAddr = 0
            End If
            ' Restarting here, after the previous pass has completed, keeps RunWorkerAsync from
            ' being called while the worker is still busy.
            wkScan.RunWorkerAsync()
        End If

    End Sub

    Private Sub Dgv1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Dgv1.CellClick

    End Sub

    Private Sub Dgv1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Dgv1.CellContentClick
        Dgv1.ClearSelection()
    End Sub
End Class

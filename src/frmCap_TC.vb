''' <summary>
''' Runs a temperature-compensation session for every device listed under the main form's device
''' tree. It reads each sensor's range and serial number, spreads five pressure set points across
''' that range, and records pressure codes at low, normal and high temperature, on the up and down
''' stroke, into m_Device_Param. A BackgroundWorker keeps rescanning the selected address while
''' chkScan stays checked, and the public Disp_ADC refreshes the title and button states. Readings
''' are stored by ImportTempValue, either one point at a time or in auto mode, where timAuto waits
''' for stable pressure and PointAutoAdd walks the points up and back down. Download_TC_Param fits
''' the stored table into coefficient blocks written to the device EEPROM, and the table can be
''' saved to or loaded from the TC table of a local Access database keyed by serial number.
''' </summary>
Public Class frmCap_TC
    Dim dfT() As Double = {-30, 20, 70}
    Dim dfCoef() As Double = {1.04, 1, 0.96}        '取样值的系数
    ''' <summary>
    ''' ka and kb form a divisor that is linear in temperature and is used only in the
    ''' normal-temperature branch of ImportTempValue; at fSV = 20 it is -0.0008*20 + 1.016 = 1.000.
    ''' </summary>
    Dim ka As Single = -0.0008, kb As Single = 1.016    '常温上行程，下行程补偿系数
    ''' <summary>
    ''' Read at the start of each scan pass and by every single-device button; set by list selection
    ''' and by Load, chkDefaultTC and Import_History.
    ''' </summary>
    Dim ScanADCAddress As Byte         'AD采集表中当前地址，用于判断地址变化和触发timer的标志

    ''' <summary>
    ''' Calls Chk_Opt on every call to refresh button states, then shows live codes in the title
    ''' when flag is set. The format depends on the device type in m_Device_Connection: SI shows
    ''' pressure and temperature codes as whole numbers, CAP shows the pressure code with five or
    ''' six decimals and the temperature in degrees Celsius.
    ''' </summary>
    Public Sub Disp_ADC(ByVal addr As Byte, ByVal flag As Boolean, ByVal dev As HartDLL.T_strParam)
        Chk_Opt()
        If flag Then
            Select Case m_Device_Connection(addr).byDevId
                Case JALLEREN_MFR_TYPE.SI
                    Me.Text = "温度补偿----[地址：" & addr.ToString & "]压力AD值：" & dev.fPVCode.ToString("#") & "；温度AD值：" & dev.fSVCode.ToString("#")
                Case JALLEREN_MFR_TYPE.CAP
                    Me.Text = "温度补偿----[地址：" & addr.ToString & "]压力AD值：" & dev.fPVCode.ToString("0.00000#") & "；温度值：" & dev.fSV.ToString("0.00") & "℃"
            End Select
        Else
            Me.Text = "温度补偿"
        End If
    End Sub


    ''' <summary>
    ''' Returns True only when all 30 stored pressure codes of the device are non-zero: 5 points, 3
    ''' temperatures, up and down stroke. A zero code counts as a point not yet captured, and this
    ''' check gates the download buttons in Chk_Opt.
    ''' </summary>
    Private Function Check_Current_Opt(ByVal addr As Byte) As Boolean
        Dim i As Byte
        For i = 1 To 5
            If m_Device_Param(addr).TC_LT_Padc(i) = 0 Or m_Device_Param(addr).TC_MT_Padc(i) = 0 Or m_Device_Param(addr).TC_HT_Padc(i) = 0 Then
                Return False
            End If
            If m_Device_Param(addr).TC_LT_Padc_Back(i) = 0 Or m_Device_Param(addr).TC_MT_Padc_Back(i) = 0 Or m_Device_Param(addr).TC_HT_Padc_Back(i) = 0 Then
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Hands control back to the main form, whose options Load disabled.
    ''' </summary>
    Private Sub frmCap_TC_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        frmMain.Enable_Opt()
    End Sub

    ''' <summary>
    ''' Clearing chkScan stops wkRdADC_RunWorkerCompleted from queueing another scan pass once the
    ''' current one ends.
    ''' </summary>
    Private Sub frmCap_TC_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        chkScan.Checked = False
    End Sub

    ''' <summary>
    ''' Created in code and used only as the run flag of the scan loop: Load sets it, FormClosing
    ''' clears it.
    ''' </summary>
    Dim chkScan As New CheckBox
    ''' <summary>
    ''' Order matters here. The device list must be filled before an item can be selected, and
    ''' sensor ranges must be read before set points are spread across them. The scan worker starts
    ''' last, so its first pass has a valid ScanADCAddress. Items(0) throws when the list is empty.
    ''' </summary>
    Private Sub frmCap_TC_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        frmMain.Disable_Opt()
        Dgv1.RowCount = 5                               'Dgv1行数初始化为 5
        For i As Byte = 1 To 5
            Dgv1.Rows(i - 1).Cells(0).Value = i         '初始化dgv序号
        Next
        InsertOnlineDevice()
        Read_Online_Device_Sensor_Info()
        ' Selecting an item also raises ListBox1_SelectedIndexChanged, which makes the same
        ' assignment and display as the next two lines.
        ListBox1.SelectedItem = ListBox1.Items(0)
        ' The item string is converted implicitly to Byte, so device names must be numeric
        ' addresses from 0 to 255.
        ScanADCAddress = ListBox1.Items(0).ToString
        Disp_Select_Device_Info(ScanADCAddress)
        ' Recomputes set points from the ranges just read; for each device whose range was read,
        ' these are the same five values Read_Online_Device_Sensor_Info wrote.
        Average_Distribution()
        chkScan.Checked = True
        wkRdADC.RunWorkerAsync()
    End Sub
    ''' <summary>
    ''' Copies the device's sensor data and stored table into the labels, the three temperature
    ''' boxes and grid columns 1 to 7, with row i-1 holding point i. Temperatures come from index 1
    ''' of each Tadc array, the index the download, save and import code also read. Any exception is
    ''' shown in a message box and leaves the display partly filled.
    ''' </summary>
    Private Sub Disp_Select_Device_Info(ByVal addr As Byte)
        Try
            Dim DEV As HartDLL.T_strParam = m_Device_Param(addr)
            lbAddress.Text = addr.ToString
            lbSN.Text = DEV.strPV_SensSn
            lbSensorLowLimit.Text = DEV.fPV_SensLower.ToString
            lbSensorUpLimit.Text = DEV.fPV_SensUpper.ToString
            txtLowTemp.Text = DEV.TC_LT_Tadc(1).ToString
            txtMidTemp.Text = DEV.TC_MT_Tadc(1).ToString
            txtHighTemp.Text = DEV.TC_HT_Tadc(1).ToString
            For i As UInt16 = 1 To 5
                Dgv1.Rows(i - 1).Cells(1).Value = DEV.TC_SP(i).ToString("0.#####")
                Dgv1.Rows(i - 1).Cells(2).Value = DEV.TC_LT_Padc(i).ToString("0..#####")
                Dgv1.Rows(i - 1).Cells(3).Value = DEV.TC_LT_Padc_Back(i).ToString("0..#####")
                Dgv1.Rows(i - 1).Cells(4).Value = DEV.TC_MT_Padc(i).ToString("0.#####")
                Dgv1.Rows(i - 1).Cells(5).Value = DEV.TC_MT_Padc_Back(i).ToString("0.#####")
                Dgv1.Rows(i - 1).Cells(6).Value = DEV.TC_HT_Padc(i).ToString("0.#####")
                Dgv1.Rows(i - 1).Cells(7).Value = DEV.TC_HT_Padc_Back(i).ToString("0.#####")
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "警告")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Fills the list from the second level of the main form's device tree: each child node's Name
    ''' becomes an entry, and top-level nodes are not added.
    ''' </summary>
    Private Sub InsertOnlineDevice()
        ListBox1.Items.Clear()
        For Each tnControl As System.Windows.Forms.TreeNode In frmMain.DeviceList.Nodes
            Dim tvn As System.Windows.Forms.TreeNode
            For Each tvn In tnControl.Nodes
                ListBox1.Items.Add(tvn.Name)
            Next
        Next
    End Sub
    ''' <summary>
    ''' For each listed device, reads the sensor range, derives five evenly spaced set points, then
    ''' reads the serial number. Failures are collected into one warning instead of stopping the
    ''' loop, and a device whose range read fails is not asked for its serial number.
    ''' </summary>
    Private Sub Read_Online_Device_Sensor_Info()
        Dim addr As Byte
        Dim strError As String = ""
        Disp_Percent(0, 100)
        For cnt As Byte = 0 To ListBox1.Items.Count - 1
            addr = ListBox1.Items(cnt).ToString
            ' Progress is the share of devices started; with 4 devices it shows 25, 50, 75 and 100
            ' percent.
            Disp_Percent(100 * (cnt + 1) / ListBox1.Items.Count, 100)
            If Not m_cHartComms.Cmd_130_P(addr, PRESS_EEPROM.SENSOR_LOW, 8) Then
                strError &= "读取[地址" & addr.ToString & "]传感器量程失败！" & vbCrLf
            Else
                ' After a successful Cmd_130_P, the lower and upper limits are picked as floats
                ' from the device's EEPROM buffer, least significant byte first.
                m_Device_Param(addr).fPV_SensLower = HartDLL.BHDrv_PickFloat(PRESS_EEPROM.SENSOR_LOW, m_Device_Param(addr).EEPROM(0), HartDLL.LSB_FIRST)
                m_Device_Param(addr).fPV_SensUpper = HartDLL.BHDrv_PickFloat(PRESS_EEPROM.SENSOR_HIGH, m_Device_Param(addr).EEPROM(0), HartDLL.LSB_FIRST)
                ' A quarter of the span gives five points including both ends: a 0 to 100 range
                ' yields 0, 25, 50, 75 and 100 in TC_SP(1..5).
                Dim sp As Single = (m_Device_Param(addr).fPV_SensUpper - m_Device_Param(addr).fPV_SensLower) / 4
                For i As Integer = 0 To 4
                    m_Device_Param(addr).TC_SP(i + 1) = m_Device_Param(addr).fPV_SensLower + i * sp
                Next
                If Not m_cHartComms.Cmd_130_P(addr, PRESS_EEPROM.SN, 3) Then
                    strError &= "读取[地址" & addr.ToString & "]传感器序列号失败！" & vbCrLf
                Else
                    ' The 24-bit serial number is kept as six upper-case hex digits, so 0x00A1B2
                    ' becomes 00A1B2; this string is the key for the database records.
                    m_Device_Param(addr).strPV_SensSn = HartDLL.BHDrv_PickInt24(PRESS_EEPROM.SN, m_Device_Param(addr).EEPROM(0), HartDLL.LSB_FIRST).ToString("X6")
                End If
            End If
        Next
        If strError <> "" Then
            MsgBox(strError, MsgBoxStyle.Exclamation, "警告")
        End If
        Disp_Percent(0, 100)
    End Sub


    ''' <summary>
    ''' Applies the same quarter-span rule to every listed device from its stored limits, so each
    ''' device gets set points matching its own range until btResetSP_Click replaces them.
    ''' </summary>
    Private Sub Average_Distribution()                  '重新分配压力点
        Dim i As UShort
        For i = 0 To ListBox1.Items.Count - 1
            Dim addr As Byte = ListBox1.Items(i).ToString
            Dim low As Single = m_Device_Param(addr).fPV_SensLower
            Dim up As Single = m_Device_Param(addr).fPV_SensUpper
            Dim sp As Single = (up - low) / 4
            For j As UShort = 1 To 5
                m_Device_Param(addr).TC_SP(j) = low + sp * (j - 1)
            Next j
        Next i
    End Sub
    ''' <summary>
    ''' Highlights the grid cell the next capture will write. The row is the point number minus one.
    ''' The column follows temperature and stroke: low 2/3, normal 4/5, high 6/7 for up/down. The
    ''' index and set-point cells of that row are also marked. With temperature, stroke or count
    ''' empty nothing is highlighted, and a non-numeric count throws and is shown as a warning.
    ''' </summary>
    Private Sub Set_Select_Color()
        Try
            Reset_Grid_Color()
            If cmbTemp.Text = "" Or cmbTemp.Text = "" Or cmbCount.Text = "" Then
                Exit Sub
            End If
            Dim Count As Byte = cmbCount.Text
            If cmbTemp.Text = "低温" Then
                If cmbUP_Down.Text = "上行程" Then
                    Set_dgv_Color(Count, 2)
                End If
                If cmbUP_Down.Text = "下行程" Then
                    Set_dgv_Color(Count, 3)
                End If
            End If
            If cmbTemp.Text = "常温" Then
                If cmbUP_Down.Text = "上行程" Then
                    Set_dgv_Color(Count, 4)
                End If
                If cmbUP_Down.Text = "下行程" Then
                    Set_dgv_Color(Count, 5)
                End If
            End If
            If cmbTemp.Text = "高温" Then
                If cmbUP_Down.Text = "上行程" Then
                    Set_dgv_Color(Count, 6)
                End If
                If cmbUP_Down.Text = "下行程" Then
                    Set_dgv_Color(Count, 7)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "警告")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Whites columns 0 to 7 in every row and returns at once on an empty grid.
    ''' </summary>
    Private Sub Reset_Grid_Color()
        Dim row_count As Byte = Dgv1.RowCount
        Dim i As Byte
        If row_count < 1 Then
            Exit Sub
        End If
        For i = 1 To row_count
            Dgv1.Rows(i - 1).Cells(0).Style.BackColor = Color.White
            Dgv1.Rows(i - 1).Cells(1).Style.BackColor = Color.White
            Dgv1.Rows(i - 1).Cells(2).Style.BackColor = Color.White
            Dgv1.Rows(i - 1).Cells(3).Style.BackColor = Color.White
            Dgv1.Rows(i - 1).Cells(4).Style.BackColor = Color.White
            Dgv1.Rows(i - 1).Cells(5).Style.BackColor = Color.White
            Dgv1.Rows(i - 1).Cells(6).Style.BackColor = Color.White
            Dgv1.Rows(i - 1).Cells(7).Style.BackColor = Color.White
        Next

    End Sub
    ''' <summary>
    ''' cnt is the 1-based point number, so point 1 colours row 0.
    ''' </summary>
    Private Sub Set_dgv_Color(ByVal cnt As Byte, ByVal cell As Byte)
        Dgv1.Rows(cnt - 1).Cells(0).Style.BackColor = Color.Red
        Dgv1.Rows(cnt - 1).Cells(1).Style.BackColor = Color.Red
        Dgv1.Rows(cnt - 1).Cells(cell).Style.BackColor = Color.Red
    End Sub
    Private Sub cmbUP_Down_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbUP_Down.SelectedIndexChanged
        If cmbTemp Is Nothing Then Exit Sub '防止窗口加载时触发
        Set_Select_Color()
    End Sub
    Private Sub cmbCount_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbCount.SelectedIndexChanged
        If cmbTemp Is Nothing Then Exit Sub
        Set_Select_Color()
    End Sub
    Private Sub cmbTemp_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbTemp.SelectedIndexChanged
        If cmbTemp Is Nothing Then Exit Sub
        Set_Select_Color()
    End Sub
    ''' <summary>
    ''' Switching the selection retargets the background scan and every single-device action to the
    ''' chosen address.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        ScanADCAddress = CType(ListBox1.SelectedItem.ToString, Byte)
        Disp_Select_Device_Info(ScanADCAddress)
    End Sub
    ''' <summary>
    ''' Each pass reads codes for whatever ScanADCAddress holds when it starts, and is handed this
    ''' form; a new selection takes effect on the next pass.
    ''' </summary>
    Private Sub wkRdADC_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles wkRdADC.DoWork
        m_cHartComms.CapTCReadCodeInWrkThread(ScanADCAddress, Me)
    End Sub
    ''' <summary>
    ''' Recomputes which buttons are usable from the collected data and the current choices.
    ''' </summary>
    Private Sub Chk_Opt()
        If Check_Current_Opt(ScanADCAddress) Then
            btWrCurr.Enabled = True
        Else
            btWrCurr.Enabled = False
        End If
        Dim addr As Byte
        ' Stays True for an empty list, so btWrAll is enabled unless some listed device lacks a
        ' point.
        Dim flag As Boolean = True
        For cnt As Byte = 0 To ListBox1.Items.Count - 1
            addr = ListBox1.Items(cnt).ToString
            If Not Check_Current_Opt(addr) Then
                flag = False
                Exit For
            End If
        Next
        btWrAll.Enabled = flag
        ' Import and save are offered only when an address is shown and its serial number was
        ' read, since both key the database on that serial number.
        If lbAddress.Text = "" Or lbSN.Text = "" Then '未在线地址
            btImport.Enabled = False
            btSave.Enabled = False
        Else
            btImport.Enabled = True
            btSave.Enabled = True
        End If

        ' When only some of the three choices are made, neither this block nor the next runs, so
        ' the read controls keep their previous state.
        If cmbTemp.Text = "" And cmbUP_Down.Text = "" And cmbCount.Text = "" Then   '未选择采集温度段，不允许采集温度值
            btRdCurr.Enabled = False
            btRdAll.Enabled = False
            chkAuto.Checked = False
            chkAuto.Enabled = False
        End If
        If cmbTemp.Text <> "" And cmbUP_Down.Text <> "" And cmbCount.Text <> "" Then '已选择采集温度段，允许采集温度值
            ' During auto capture the manual read buttons stay off and btAuto remains available to
            ' stop the run.
            If chkAuto.Checked Then             '自动采集时
                btRdCurr.Enabled = False
                btRdAll.Enabled = False
                btAuto.Enabled = True
            Else
                btRdCurr.Enabled = True
                btRdAll.Enabled = True
                ' chkAuto can be changed only while no run is active, that is while btAuto offers
                ' start.
                If btAuto.Text = "开始" Then
                    chkAuto.Enabled = True
                Else
                    chkAuto.Enabled = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Restarts the scan after each pass as long as chkScan is checked, which forms the continuous
    ''' scan loop.
    ''' </summary>
    Private Sub wkRdADC_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles wkRdADC.RunWorkerCompleted
        If chkScan.Checked Then wkRdADC.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Default mode captures only at normal temperature and gives every device -30 and 70 as its
    ''' low and high temperature, which Download_TC_Param then fits against. In this mode
    ''' ImportTempValue derives the low and high codes from the normal reading.
    ''' </summary>
    Private Sub chkDefaultTC_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkDefaultTC.CheckedChanged
        If chkDefaultTC.Checked Then
            cmbTemp.Text = "常温"
            cmbTemp.Enabled = False
            For i As Byte = 0 To ListBox1.Items.Count - 1
                Dim addr As Byte = ListBox1.Items(i).ToString
                m_Device_Param(addr).TC_LT_Tadc(1) = -30
                m_Device_Param(addr).TC_HT_Tadc(1) = 70
            Next
            ' Reselecting the first device refreshes the display so the new temperature boxes
            ' appear.
            ListBox1.SelectedItem = ListBox1.Items(0)
            ScanADCAddress = ListBox1.Items(0).ToString
            Disp_Select_Device_Info(ScanADCAddress)
        Else
            cmbTemp.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Ignoring the return stroke fixes the stroke to up; ImportTempValue then stores each code as
    ''' both the up and down value, so their mean in Download_TC_Param is that code.
    ''' </summary>
    Private Sub chkIgnoreBack_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkIgnoreBack.CheckedChanged
        If chkIgnoreBack.Checked Then
            cmbUP_Down.Text = "上行程"
            cmbUP_Down.Enabled = False
        Else
            cmbUP_Down.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Stores the values already held for the selected device at the chosen point, without sending
    ''' Cmd_133_P as Read_All_ADC does, then shows them and moves to the next point.
    ''' </summary>
    Private Sub btRdCurr_Click(sender As System.Object, e As System.EventArgs) Handles btRdCurr.Click
        ImportTempValue(ScanADCAddress)
        Disp_Select_Device_Info(ScanADCAddress)
        PointAutoAdd()
    End Sub
    ''' <summary>
    ''' Advances the capture position after a stored point. The up stroke runs count 1 to 5. At 5 it
    ''' switches to the down stroke without changing the count, so point 5 is read again at the same
    ''' pressure, and the down stroke runs 5 to 1. With the return stroke ignored the run ends after
    ''' up-stroke point 5. In an active auto run each move requests the next set point.
    ''' </summary>
    Private Sub PointAutoAdd()
        ' Checked before stepping: a read at down-stroke point 1 ends a full run, so auto mode
        ' stops and the options are reenabled, and the down block below then exits without moving.
        If cmbCount.Text = "1" And cmbUP_Down.Text = "下行程" Then
            btAuto.Text = "开始"
            chkAuto.Enabled = True
            chkAuto.Checked = False
            timAuto.Enabled = False
            gbOpt.Enabled = True
        End If
        If cmbUP_Down.Text = "上行程" Then
            If Not chkIgnoreBack.Checked Then
                If CType(cmbCount.Text, Byte) = 5 Then
                    ' Leaves the count at 5 and requests no new pressure; the next read becomes
                    ' down-stroke point 5.
                    cmbUP_Down.Text = "下行程"
                    Exit Sub
                End If
            Else
                If CType(cmbCount.Text, Byte) = 5 Then
                    btAuto.Text = "开始"
                    chkAuto.Enabled = True
                    chkAuto.Checked = False
                    timAuto.Enabled = False
                    gbOpt.Enabled = True
                    Exit Sub
                End If
            End If
            If CType(cmbCount.Text, Byte) <> 5 Then
                ' Point n goes to n+1, for example 3 to 4, and in an active auto run TC_SP(4) of
                ' the selected device is requested next.
                cmbCount.Text = CType(cmbCount.Text, Byte) + 1
                If chkAuto.Checked And btAuto.Text = "停止" Then
                    Controls_Pressure_Set(m_Device_Param(ScanADCAddress).TC_SP(CType(cmbCount.Text, Byte)))
                End If

            End If
        End If
        If cmbUP_Down.Text = "下行程" Then
            If CType(cmbCount.Text, Byte) = 1 Then
                Exit Sub
            End If
            ' Point n goes to n-1; at point 1 the run was already closed above.
            cmbCount.Text = CType(cmbCount.Text, Byte) - 1
            If chkAuto.Checked And btAuto.Text = "停止" Then
                Controls_Pressure_Set(m_Device_Param(ScanADCAddress).TC_SP(CType(cmbCount.Text, Byte)))
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes the device's current pressure code and temperature into the table slot chosen by the
    ''' temperature, stroke and count selections. SI devices store the temperature code fSVCode,
    ''' others the temperature fSV. The count text must be numeric or the conversion throws.
    ''' </summary>
    Private Sub ImportTempValue(ByVal dAddress As Byte)          '采集温度对应的压力AD值 
        Dim Count As Byte = CType(cmbCount.Text, Byte)
        Dim fTemp As Single = If(m_Device_Connection(dAddress).byDevId = JALLEREN_MFR_TYPE.SI, m_Device_Param(dAddress).fSVCode, m_Device_Param(dAddress).fSV)
        Select Case cmbTemp.Text
            Case "低温"
                m_Device_Param(dAddress).TC_LT_Tadc(Count) = fTemp   '赋值温度值
                If Not chkIgnoreBack.Checked Then                                           '不忽略回程时
                    Select Case cmbUP_Down.Text
                        Case "上行程"
                            m_Device_Param(dAddress).TC_LT_Padc(Count) = m_Device_Param(dAddress).fPVCode
                        Case "下行程"
                            m_Device_Param(dAddress).TC_LT_Padc_Back(Count) = m_Device_Param(dAddress).fPVCode
                    End Select
                Else
                    m_Device_Param(dAddress).TC_LT_Padc(Count) = m_Device_Param(dAddress).fPVCode
                    m_Device_Param(dAddress).TC_LT_Padc_Back(Count) = m_Device_Param(dAddress).fPVCode
                End If
            Case "常温"
                m_Device_Param(dAddress).TC_MT_Tadc(Count) = fTemp
                ' Example: at fSV = 25, bd_a = -0.02 + 1.016 = 0.996, so a code of 1000 gives padc
                ' of about 1004.02. It is always computed from fSV, even for SI devices, but used
                ' only when chkDefaultTC is set.
                Dim bd_a As Single = ka * m_Device_Param(dAddress).fSV + kb
                Dim padc As Single = m_Device_Param(dAddress).fPVCode / bd_a
                If Not chkDefaultTC.Checked Then                                       '不忽略温度影响
                    If Not chkIgnoreBack.Checked Then                                  '不忽略回程时
                        Select Case cmbUP_Down.Text
                            Case "上行程"
                                m_Device_Param(dAddress).TC_MT_Padc(Count) = m_Device_Param(dAddress).fPVCode
                            Case "下行程"
                                m_Device_Param(dAddress).TC_MT_Padc_Back(Count) = m_Device_Param(dAddress).fPVCode
                        End Select
                    Else                                                            '忽略回程时
                        m_Device_Param(dAddress).TC_MT_Padc(Count) = m_Device_Param(dAddress).fPVCode
                        m_Device_Param(dAddress).TC_MT_Padc_Back(Count) = m_Device_Param(dAddress).fPVCode
                    End If
                Else                                                                    '忽略温度影响
                    If Not chkIgnoreBack.Checked Then                                   '不忽略回程时
                        Select Case cmbUP_Down.Text
                            Case "上行程"
                                m_Device_Param(dAddress).TC_MT_Padc(Count) = m_Device_Param(dAddress).fPVCode   '赋值压力码
                                ' Without separate low and high runs, the low code is set 4% above
                                ' and the high code 4% below the corrected code: 1004.02 gives
                                ' about 1044.18 and 963.86.
                                m_Device_Param(dAddress).TC_LT_Padc(Count) = padc * 1.04
                                m_Device_Param(dAddress).TC_HT_Padc(Count) = padc * 0.96
                            Case "下行程"
                                m_Device_Param(dAddress).TC_MT_Padc_Back(Count) = m_Device_Param(dAddress).fPVCode
                                m_Device_Param(dAddress).TC_LT_Padc_Back(Count) = padc * 1.04
                                m_Device_Param(dAddress).TC_HT_Padc_Back(Count) = padc * 0.96
                        End Select
                    Else                                                                '忽略回程时
                        m_Device_Param(dAddress).TC_MT_Padc(Count) = m_Device_Param(dAddress).fPVCode
                        m_Device_Param(dAddress).TC_MT_Padc_Back(Count) = m_Device_Param(dAddress).fPVCode
                        m_Device_Param(dAddress).TC_LT_Padc(Count) = padc * 1.04
                        m_Device_Param(dAddress).TC_LT_Padc_Back(Count) = padc * 1.04
                        m_Device_Param(dAddress).TC_HT_Padc(Count) = padc * 0.96
                        m_Device_Param(dAddress).TC_HT_Padc_Back(Count) = padc * 0.96
                    End If
                End If
            Case "高温"
                m_Device_Param(dAddress).TC_HT_Tadc(Count) = fTemp
                If Not chkIgnoreBack.Checked Then
                    Select Case cmbUP_Down.Text
                        Case "上行程"
                            m_Device_Param(dAddress).TC_HT_Padc(Count) = m_Device_Param(dAddress).fPVCode
                        Case "下行程"
                            m_Device_Param(dAddress).TC_HT_Padc_Back(Count) = m_Device_Param(dAddress).fPVCode
                    End Select
                Else
                    m_Device_Param(dAddress).TC_HT_Padc(Count) = m_Device_Param(dAddress).fPVCode
                    m_Device_Param(dAddress).TC_HT_Padc_Back(Count) = m_Device_Param(dAddress).fPVCode
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Start resets the stable-tick count, enables timAuto and requests the set point for the
    ''' current count, so the first automatic read waits for the pressure to settle there. Stop only
    ''' halts the timer and reenables the groups, leaving the count where it is.
    ''' </summary>
    Private Sub btAuto_Click(sender As System.Object, e As System.EventArgs) Handles btAuto.Click
        If btAuto.Text = "开始" Then
            btAuto.Text = "停止"
            chkAuto.Enabled = False
            gbLin.Enabled = False
            gbOpt.Enabled = False
            PressControls.cntStable = 0
            timAuto.Enabled = True
            Controls_Pressure_Set(m_Device_Param(ScanADCAddress).TC_SP(CByte(cmbCount.Text)))        '下个压力点
        Else
            btAuto.Text = "开始"
            chkAuto.Enabled = True
            timAuto.Enabled = False
            gbOpt.Enabled = True
            gbLin.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Panel1 is disabled for the whole blocking download so no other action starts meanwhile.
    ''' </summary>
    Private Sub btWrCurr_Click(sender As System.Object, e As System.EventArgs) Handles btWrCurr.Click
        Panel1.Enabled = False
        If Download_TC_Param(ScanADCAddress, True) Then
            MsgBox("下载地址[" & ScanADCAddress.ToString & "]温补参数成功!", MsgBoxStyle.Information, "提示")
        Else
            MsgBox("下载地址[" & ScanADCAddress.ToString & "]温补参数失败！", MsgBoxStyle.Exclamation, "提示")
        End If
        Panel1.Enabled = True
    End Sub
    ''' <summary>
    ''' Turns the stored table into compensation coefficients in two stages. For each temperature,
    ''' Linear fits the five set points against the mean of up and down codes with order 4, giving
    ''' five coefficients. Each of those is then fitted against the three temperatures with order 2,
    ''' giving three numbers. The 15 results go as Single into the EEPROM image, three per TK block,
    ''' and are written block by block with Cmd_129_P, followed by Cmd_42.
    ''' </summary>
    Private Function Download_TC_Param(ByVal dAddress As Byte, ByVal DispPerFlag As Boolean) As Boolean
        Dim i As Byte = 0
        ' padc1, sp, tadc and the tc_a arrays are filled from index 1 upward; their index 0 stays
        ' zero.
        Dim padc1(5) As Double
        Dim sp(5) As Double
        Dim tadc1(3) As Double
        Dim tadc(3) As Double                       '存储常规温度点的AD值
        Dim tc_a1(3), tc_a2(3), tc_a3(3), tc_a4(3), tc_a5(3) As Double     '分段计算系数
        Dim lt_a1(2), lt_a2(2), lt_a3(2), lt_a4(2), lt_a5(2) As Double       '低温过渡温度段计算系数
        Try
            Dim devtmp As New HartDLL.T_strParam                            '定义临时设备结构（解决枚举错误）
            devtmp = m_Device_Param(dAddress)                               '获取当前地址的参数对象
            ' The temperature axis uses index 1 of each Tadc array, matching what the display
            ' shows and chkDefaultTC sets.
            tadc(1) = devtmp.TC_LT_Tadc(1)
            tadc(2) = devtmp.TC_MT_Tadc(1)
            tadc(3) = devtmp.TC_HT_Tadc(1)

            tadc1(0) = 0
            tadc1(1) = 0
            tadc1(2) = 0
            For i = 1 To 5
                sp(i) = devtmp.TC_SP(i)
                ' The mean of both strokes is fitted, for example up 1000 and down 1010 give 1005;
                ' with the return stroke ignored both are equal.
                padc1(i) = (devtmp.TC_LT_Padc(i) + devtmp.TC_LT_Padc_Back(i)) / 2
            Next
            ' The coefficients are copied out of linearA right after each call, before the next
            ' Linear call.
            Linear(padc1, sp, 4)
            tc_a1(1) = linearA(0)                   '低温系数
            tc_a2(1) = linearA(1)
            tc_a3(1) = linearA(2)
            tc_a4(1) = linearA(3)
            tc_a5(1) = linearA(4)

            For i = 1 To 5
                padc1(i) = (devtmp.TC_MT_Padc(i) + devtmp.TC_MT_Padc_Back(i)) / 2
            Next
            Linear(padc1, sp, 4)
            tc_a1(2) = linearA(0)                   '常温系数
            tc_a2(2) = linearA(1)
            tc_a3(2) = linearA(2)
            tc_a4(2) = linearA(3)
            tc_a5(2) = linearA(4)

            For i = 1 To 5
                padc1(i) = (devtmp.TC_HT_Padc(i) + devtmp.TC_HT_Padc_Back(i)) / 2
            Next
            Linear(padc1, sp, 4)
            tc_a1(3) = linearA(0)                   '高温系数
            tc_a2(3) = linearA(1)
            tc_a3(3) = linearA(2)
            tc_a4(3) = linearA(3)
            tc_a5(3) = linearA(4)

            ' Second stage: elements 1, 2 and 3 of tc_a1 hold the first pressure coefficient at
            ' low, normal and high temperature, and each is fitted here against tadc with order 2.
            Linear(tadc, tc_a1, 2)                  '计算压力、温度系数四阶系数
            lt_a1(0) = linearA(0)
            lt_a1(1) = linearA(1)
            lt_a1(2) = linearA(2)

            Linear(tadc, tc_a2, 2)
            lt_a2(0) = linearA(0)
            lt_a2(1) = linearA(1)
            lt_a2(2) = linearA(2)

            Linear(tadc, tc_a3, 2)
            lt_a3(0) = linearA(0)
            lt_a3(1) = linearA(1)
            lt_a3(2) = linearA(2)

            Linear(tadc, tc_a4, 2)
            lt_a4(0) = linearA(0)
            lt_a4(1) = linearA(1)
            lt_a4(2) = linearA(2)

            Linear(tadc, tc_a5, 2)
            lt_a5(0) = linearA(0)
            lt_a5(1) = linearA(1)
            lt_a5(2) = linearA(2)
            Dim A0(2), A1(2), A2(2), A3(2), A4(2) As Single     '计算压力、温度系数四阶系数强转
            For i = 0 To 2
                A0(i) = lt_a1(i)
                A1(i) = lt_a2(i)
                A2(i) = lt_a3(i)
                A3(i) = lt_a4(i)
                A4(i) = lt_a5(i)
            Next
            For i = 0 To 2
                ' Each TK block holds the three temperature terms of one pressure coefficient at
                ' offsets 0, 4 and 8, which is why each write below sends 12 bytes from that
                ' block's start.
                FloatToBytes(A0(i), devtmp.EEPROM, PRESS_EEPROM.TK0 + i * 4)         '4个压力分段线性 四阶系数（低-常-高） A0
                FloatToBytes(A1(i), devtmp.EEPROM, PRESS_EEPROM.TK1 + i * 4)         '4个压力分段线性 四阶系数（低-常-高） A1
                FloatToBytes(A2(i), devtmp.EEPROM, PRESS_EEPROM.TK2 + i * 4)         '4个压力分段线性 四阶系数（低-常-高） A2
                FloatToBytes(A3(i), devtmp.EEPROM, PRESS_EEPROM.TK3 + i * 4)        '4个压力分段线性 四阶系数（低-常-高） A3
                FloatToBytes(A4(i), devtmp.EEPROM, PRESS_EEPROM.TK4 + i * 4)        '4个压力分段线性 四阶系数（低-常-高） A4
            Next
            ' When requested, progress moves through steps 1 to 6 of 6 and is reset to 0 after
            ' success; btWrAll passes False to show per-device progress instead.
            If DispPerFlag Then Disp_Percent(1, 6)
            ' Writes stop at the first failing block, so earlier blocks may already hold new
            ' values when False is returned.
            If m_cHartComms.Cmd_129_P(dAddress, devtmp.EEPROM, PRESS_EEPROM.TK0, 12) Then
                If DispPerFlag Then Disp_Percent(2, 6)
                If m_cHartComms.Cmd_129_P(dAddress, devtmp.EEPROM, PRESS_EEPROM.TK1, 12) Then
                    If DispPerFlag Then Disp_Percent(3, 6)
                    If m_cHartComms.Cmd_129_P(dAddress, devtmp.EEPROM, PRESS_EEPROM.TK2, 12) Then
                        If DispPerFlag Then Disp_Percent(4, 6)
                        If m_cHartComms.Cmd_129_P(dAddress, devtmp.EEPROM, PRESS_EEPROM.TK3, 12) Then
                            If DispPerFlag Then Disp_Percent(5, 6)
                            If m_cHartComms.Cmd_129_P(dAddress, devtmp.EEPROM, PRESS_EEPROM.TK4, 12) Then
                                If DispPerFlag Then Disp_Percent(6, 6)
                                '-----------------------------------------------------------------
                                If m_cHartComms.Cmd_42(dAddress) Then
                                    If DispPerFlag Then Disp_Percent(0, 6)
                                    Return True
                                Else
                                    Return False
                                End If
                            Else
                                Return False
                            End If
                        Else
                            Return False
                        End If
                    Else
                        Return False
                    End If
                Else
                    Return False
                End If
            Else
                Return False
            End If
        Catch ex As Exception
            ' Any exception reports as a plain failure with no detail.
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Downloads to every listed device in turn, collecting failures so one bad device does not
    ''' stop the rest; the bar shows device i+1 of the count.
    ''' </summary>
    Private Sub btWrAll_Click(sender As System.Object, e As System.EventArgs) Handles btWrAll.Click
        Dim addr As Byte
        Dim strError As String = ""
        Panel1.Enabled = False
        For i As Byte = 0 To ListBox1.Items.Count - 1
            addr = ListBox1.Items(i)
            Disp_Percent(i + 1, ListBox1.Items.Count)
            If Not Download_TC_Param(addr, False) Then
                strError &= "下载地址[" & addr.ToString & "]温补参数失败！" & vbCrLf
            End If
        Next
        If strError = "" Then
            MsgBox("下载全部温补参数成功！", MsgBoxStyle.Information, "提示")
        Else
            MsgBox(strError, MsgBoxStyle.Exclamation, "警告")
        End If
        Disp_Percent(0, ListBox1.Items.Count)
        Panel1.Enabled = True
    End Sub

    Private Sub btImport_Click(sender As System.Object, e As System.EventArgs) Handles btImport.Click
        Import_History()

    End Sub
    ''' <summary>
    ''' Loads the saved table of every listed device from the TC table, found by serial number with
    ''' quotes doubled; only the first matching row is used. Column 0 is the serial, 1 and 2 the
    ''' range, 3 to 7 the set points. Low, normal and high then follow in turn, each with one
    ''' temperature and five up and five down codes (8-18, 19-29, 30-40), the order Save_Data
    ''' inserts.
    ''' </summary>
    Private Sub Import_History()
        Dim addr As Byte
        Dim strError As String = ""

        Dim de_tmp As New HartDLL.T_strParam

        Dim ds As DataSet

        ' ConnStr is set to Cap.mdb in the data folder under the start-up path before any query.
        ConnStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + Application.StartupPath + "\data\Cap.mdb"
        Panel1.Enabled = False
        For num As Byte = 0 To ListBox1.Items.Count - 1
            addr = ListBox1.Items(num)
            de_tmp = m_Device_Param(addr)
            Try
                Dim sn As String = de_tmp.strPV_SensSn
                Dim str As String = "select * from TC where sn = '" & Replace(sn, "'", "''") & "'"
                ds = getDataFromDB(str)
                ' A missing record is reported and the device keeps its current values.
                If ds Is Nothing Then
                    strError &= "数据库中没有编号为[" & sn & "]的温补记录！" & vbCrLf
                    Continue For
                End If
                de_tmp.fPV_SensLower = CType(ds.Tables(0).Rows(0)(1), Single)
                de_tmp.fPV_SensUpper = CType(ds.Tables(0).Rows(0)(2), Single)
                de_tmp.TC_LT_Tadc(1) = CType(ds.Tables(0).Rows(0)(8), Single)
                de_tmp.TC_MT_Tadc(1) = CType(ds.Tables(0).Rows(0)(19), Single)
                de_tmp.TC_HT_Tadc(1) = CType(ds.Tables(0).Rows(0)(30), Single)
                For i As Byte = 0 To 4
                    de_tmp.TC_SP(i + 1) = CType(ds.Tables(0).Rows(0)(3 + i), Single)
                    de_tmp.TC_LT_Padc(i + 1) = CType(ds.Tables(0).Rows(0)(9 + i), Single)
                    de_tmp.TC_LT_Padc_Back(i + 1) = CType(ds.Tables(0).Rows(0)(14 + i), Single)
                    de_tmp.TC_MT_Padc(i + 1) = CType(ds.Tables(0).Rows(0)(20 + i), Single)
                    de_tmp.TC_MT_Padc_Back(i + 1) = CType(ds.Tables(0).Rows(0)(25 + i), Single)
                    de_tmp.TC_HT_Padc(i + 1) = CType(ds.Tables(0).Rows(0)(31 + i), Single)
                    de_tmp.TC_HT_Padc_Back(i + 1) = CType(ds.Tables(0).Rows(0)(36 + i), Single)
                Next
                ' Written back only after every field converted; a conversion error is collected
                ' as its message instead.
                m_Device_Param(addr) = de_tmp
            Catch ex As Exception
                strError &= ex.Message & vbCrLf
            End Try
        Next
        Panel1.Enabled = True
        ' Returns the display to the first device so imported values show at once.
        ListBox1.SelectedItem = ListBox1.Items(0)
        ScanADCAddress = ListBox1.Items(0).ToString
        Disp_Select_Device_Info(ScanADCAddress)
        If strError = "" Then
            MsgBox("历史温补数据导入成功！", MsgBoxStyle.Information, "提示")
        Else
            MsgBox(strError, MsgBoxStyle.Exclamation, "警告")
        End If

    End Sub
    Private Sub btSave_Click(sender As System.Object, e As System.EventArgs) Handles btSave.Click
        Save_All()
    End Sub
    ''' <summary>
    ''' Saves one device's table under its serial number and returns an empty string on success,
    ''' otherwise the reason it was not saved. A new serial number gets an insert of all 41 values,
    ''' quoted, in the column order Import_History reads. An existing one is overwritten by an
    ''' update only after the user agrees.
    ''' </summary>
    Private Function Save_Data(ByVal addr As Byte) As String
        ConnStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + Application.StartupPath + "\data\Cap.mdb"
        Try
            Dim de_temp As New HartDLL.T_strParam
            de_temp = m_Device_Param(addr)
            Dim sn As String = de_temp.strPV_SensSn
            Dim str As String = "select * from TC where sn = '" & Replace(sn, "'", "''") & "'"
            Dim ds As DataSet = getDataFromDB(str)
            If ds Is Nothing Then
                str = "insert into TC values('" & Replace(de_temp.strPV_SensSn, "'", "''") & "','" & de_temp.fPV_SensLower & "','" & de_temp.fPV_SensUpper & "','"
                For i As Integer = 1 To 5
                    str &= de_temp.TC_SP(i) & "','"
                Next
                str &= de_temp.TC_LT_Tadc(1) & "','"
                For i As Integer = 1 To 5
                    str &= de_temp.TC_LT_Padc(i) & "','"
                Next
                For i As Integer = 1 To 5
                    str &= de_temp.TC_LT_Padc_Back(i) & "','"
                Next
                str &= de_temp.TC_MT_Tadc(1) & "','"
                For i As Integer = 1 To 5
                    str &= de_temp.TC_MT_Padc(i) & "','"
                Next
                For i As Integer = 1 To 5
                    str &= de_temp.TC_MT_Padc_Back(i) & "','"
                Next
                str &= de_temp.TC_HT_Tadc(1) & "','"
                For i As Integer = 1 To 5
                    str &= de_temp.TC_HT_Padc(i) & "','"
                Next
                ' The last down code closes the value list, so the loop stops at 4 and point 5 is
                ' appended with the closing bracket.
                For i As Integer = 1 To 4
                    str &= de_temp.TC_HT_Padc_Back(i) & "','"
                Next
                str &= de_temp.TC_HT_Padc_Back(5) & "')"
                UpdateDB(str)
            Else
                Dim msg As MsgBoxResult = MsgBox("编号[" & sn & "]的温补数据已经存在，要覆盖吗？", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "询问")
                ' Declining is returned as a message, so Save_All lists it with the errors.
                If msg = MsgBoxResult.No Then
                    Return "编号[" & sn & "]的温补数据未保存！"
                End If
                str = "update TC set Sensor_Low='" & de_temp.fPV_SensLower _
                            & "',Sensor_high='" & de_temp.fPV_SensUpper _
                            & "',sp1='" & de_temp.TC_SP(1) _
                            & "',sp2='" & de_temp.TC_SP(2) _
                            & "',sp3='" & de_temp.TC_SP(3) _
                            & "',sp4='" & de_temp.TC_SP(4) _
                            & "',sp5='" & de_temp.TC_SP(5) _
                            & "',lt='" & de_temp.TC_LT_Tadc(1) _
                            & "',lpu1='" & de_temp.TC_LT_Padc(1) _
                            & "',lpu2='" & de_temp.TC_LT_Padc(2) _
                            & "',lpu3='" & de_temp.TC_LT_Padc(3) _
                            & "',lpu4='" & de_temp.TC_LT_Padc(4) _
                            & "',lpu5='" & de_temp.TC_LT_Padc(5) _
                            & "',lpd1='" & de_temp.TC_LT_Padc_Back(1) _
                            & "',lpd2='" & de_temp.TC_LT_Padc_Back(2) _
                            & "',lpd3='" & de_temp.TC_LT_Padc_Back(3) _
                            & "',lpd4='" & de_temp.TC_LT_Padc_Back(4) _
                            & "',lpd5='" & de_temp.TC_LT_Padc_Back(5) _
                            & "',mt='" & de_temp.TC_MT_Tadc(1) _
                            & "',mpu1='" & de_temp.TC_MT_Padc(1) _
                            & "',mpu2='" & de_temp.TC_MT_Padc(2) _
                            & "',mpu3='" & de_temp.TC_MT_Padc(3) _
                            & "',mpu4='" & de_temp.TC_MT_Padc(4) _
                            & "',mpu5='" & de_temp.TC_MT_Padc(5) _
                            & "',mpd1='" & de_temp.TC_MT_Padc_Back(1) _
                            & "',mpd2='" & de_temp.TC_MT_Padc_Back(2) _
                            & "',mpd3='" & de_temp.TC_MT_Padc_Back(3) _
                            & "',mpd4='" & de_temp.TC_MT_Padc_Back(4) _
                            & "',mpd5='" & de_temp.TC_MT_Padc_Back(5) _
                            & "',ht='" & de_temp.TC_HT_Tadc(1) _
                            & "',hpu1='" & de_temp.TC_HT_Padc(1) _
                            & "',hpu2='" & de_temp.TC_HT_Padc(2) _
                            & "',hpu3='" & de_temp.TC_HT_Padc(3) _
                            & "',hpu4='" & de_temp.TC_HT_Padc(4) _
                            & "',hpu5='" & de_temp.TC_HT_Padc(5) _
                            & "',hpd1='" & de_temp.TC_HT_Padc_Back(1) _
                            & "',hpd2='" & de_temp.TC_HT_Padc_Back(2) _
                            & "',hpd3='" & de_temp.TC_HT_Padc_Back(3) _
                            & "',hpd4='" & de_temp.TC_HT_Padc_Back(4) _
                            & "',hpd5='" & de_temp.TC_HT_Padc_Back(5) _
                            & "' where sn='" & Replace(de_temp.strPV_SensSn, "'", "''") & "'"
                UpdateDB(str)
            End If
            Return ""
        Catch ex As Exception
            Return ex.Message
        End Try

    End Function
    ''' <summary>
    ''' Saves each listed device and shows either one combined warning with every message or a
    ''' single success box.
    ''' </summary>
    Private Sub Save_All()
        Dim addr As Byte
        Dim strError As String = ""
        For i As Byte = 0 To ListBox1.Items.Count - 1
            addr = ListBox1.Items(i)
            Dim msgtmp As String = Save_Data(addr)
            If msgtmp <> "" Then
                strError &= msgtmp & vbCrLf
            End If
        Next
        If strError <> "" Then
            MsgBox(strError, MsgBoxStyle.Exclamation, "警告")
        Else
            MsgBox("保存温补数据成功！", MsgBoxStyle.Information, "提示")
        End If
    End Sub
    ''' <summary>
    ''' Opens the set-point dialog prefilled with the selected device's five points, in indices 1 to
    ''' 5 of frm.sp.
    ''' </summary>
    Private Sub btResetSP_Click(sender As System.Object, e As System.EventArgs) Handles btResetSP.Click
        Dim frm As New frmTC_ResetSP
        frm.sp(1) = m_Device_Param(ScanADCAddress).TC_SP(1)
        frm.sp(2) = m_Device_Param(ScanADCAddress).TC_SP(2)
        frm.sp(3) = m_Device_Param(ScanADCAddress).TC_SP(3)
        frm.sp(4) = m_Device_Param(ScanADCAddress).TC_SP(4)
        frm.sp(5) = m_Device_Param(ScanADCAddress).TC_SP(5)
        ' Only a dialog ended with OK gives new set points.
        If frm.ShowDialog() = DialogResult.OK Then
            Dim sp() As Single = frm.sp
            For i As Byte = 0 To ListBox1.Items.Count - 1
                Dim addr As Byte = ListBox1.Items(i)
                ' Every device gets its own copy, so a later write through one device's TC_SP
                ' leaves the others alone.
                m_Device_Param(addr).TC_SP = sp.Clone()
            Next
        End If
        frm.Close()
        ' Refreshes the grid whether or not new points were accepted.
        Disp_Select_Device_Info(ScanADCAddress)
    End Sub

    ''' <summary>
    ''' Runs Read_All_ADC through wkRdALL, whose DoWork hands it back to the UI thread.
    ''' </summary>
    Private Sub btRdAll_Click(sender As System.Object, e As System.EventArgs) Handles btRdAll.Click
        wkRdALL.RunWorkerAsync()
    End Sub
    ''' <summary>
    ''' Captures the current point for every listed device. Each device is selected in the list,
    ''' which also retargets ScanADCAddress, and asked with Cmd_133_P; on success ImportTempValue
    ''' stores its values. The point advances only when every device answered; otherwise the warning
    ''' lists the failures and the next read repeats the same point.
    ''' </summary>
    Private Sub Read_All_ADC()
        Dim addr As Byte
        Dim strError As String = ""
        Panel1.Enabled = False
        Disp_Percent(0, ListBox1.Items.Count)
        For i As Byte = 0 To ListBox1.Items.Count - 1
            ListBox1.SelectedItem = ListBox1.Items(i)
            Disp_Select_Device_Info(ListBox1.Items(i).ToString)
            addr = ListBox1.Items(i).ToString
            Disp_Percent(i + 1, ListBox1.Items.Count)
            If m_cHartComms.Cmd_133_P(addr) Then
                ImportTempValue(addr)               '导入AD值
            Else
                strError &= "读取地址[" & addr.ToString & "]温补AD值失败；" & vbCrLf
            End If
        Next
        If strError <> "" Then
            MsgBox(strError, MsgBoxStyle.Exclamation, "警告")
        Else
            ' The last device is still selected here, so in auto mode the next pressure comes from
            ' its TC_SP.
            PointAutoAdd()                              '串口通信成功后添加一个点
        End If
        Disp_Percent(0, 100)
        ' Selecting the first item again sets ScanADCAddress back to it through the selection
        ' handler.
        ListBox1.SelectedItem = ListBox1.Items(0)
        Disp_Select_Device_Info(ListBox1.Items(0).ToString)
        Panel1.Enabled = True
    End Sub

    ''' <summary>
    ''' Invoke runs the whole read on the UI thread while this worker thread only waits; errors
    ''' inside the read are dropped, and a failure of Invoke itself is shown.
    ''' </summary>
    Private Sub wkRdALL_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles wkRdALL.DoWork
        Try
            Invoke(Sub()
                       Try
                           Read_All_ADC()
                       Catch ex As Exception
                       End Try
                   End Sub)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "异常")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Counts ticks during which PressControls.bStable is set; an unstable tick leaves the count as
    ''' it is, and 30 counted ticks trigger a read.
    ''' </summary>
    Private Sub timAuto_Tick(sender As System.Object, e As System.EventArgs) Handles timAuto.Tick
        If PressControls.bStable Then
            PressControls.cntStable += 1
            If PressControls.cntStable >= 30 Then
                ' This runs on the UI thread and blocks it for the whole read. PointAutoAdd inside
                ' it sets the next pressure. The count is reset first, so ticks while a warning
                ' box is open start no second read.
                PressControls.cntStable = 0
                Read_All_ADC()
            End If
        End If
    End Sub

    ''' <summary>
    ''' btAuto is usable only while auto capture is checked.
    ''' </summary>
    Private Sub chkAuto_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkAuto.CheckedChanged
        btAuto.Enabled = chkAuto.Checked
    End Sub
End Class

' Drives a HART modem through the HartDLL driver functions for device addresses 0 to 15, and
' decodes each command's response into per-address parameter records. Every command method first
' fills the shared request buffer m_abyData, then calls HandleCommand, and on success parses
' m_Device_Confirmation(addr).aby_Data into m_Device_Param(addr). HandleCommand addresses each
' frame by the unique ID that Cmd_0 fetched for that address, so Cmd_0 has to succeed for an
' address before its other commands reach the right device. The ...InWrkThread methods run command
' sequences off the UI thread and report back through form delegates marshalled with Invoke.
' m_abyData, the port status and the last error are single fields used by every method, so two
' threads issuing commands at the same time would overwrite each other's request bytes and status.
Option Strict Off
Option Explicit On

Imports System.Text

Public Class CCom

    ''' <summary>
    ''' Driver channel handle, opened and closed only by the ComPort setter; while it holds
    ''' INVALID_DRV_HANDLE, Cmd_0 returns False at once.
    ''' </summary>
    Private m_hDrv As Integer = HartDLL.INVALID_DRV_HANDLE
    Private m_usActualPort As UShort
    Private m_strConnection As HartDLL.T_strConnection
    Private m_strConfirmation As HartDLL.T_strConfirmation
    Private m_byAddress As Byte = 0
    ''' <summary>
    ''' Service handle from the last BHDrv_ConnectByAddr in Cmd_0; HandleCommand uses its own local
    ''' handle for each command.
    ''' </summary>
    Private m_hService As Integer = HartDLL.INVALID_SRV_HANDLE
    Private m_bConnected As Boolean = False
    Private m_hCyclicService As Integer = HartDLL.INVALID_SRV_HANDLE
    ''' <summary>
    ''' Request buffer of 512 bytes shared by all command methods. Each write command overwrites
    ''' only its leading bytes, so bytes past the request length keep whatever an earlier command
    ''' left there.
    ''' </summary>
    Private m_abyData(511) As Byte

    Private m_iComPort As Integer = 0
    ''' <summary>
    ''' Holds one of the COM_* codes and is a single value for the whole port, not one per address:
    ''' after Cmd_0 connects address 3, a command for address 5 also sees COM_CONNECTED.
    ''' </summary>
    Private m_iComPortStatus As Integer = 0
    ''' <summary>
    ''' Set to an ERR_* code by Cmd_0 and HandleCommand. Only Cmd_0 resets it to ERR_NONE, so a
    ''' later successful command leaves an earlier error code in place.
    ''' </summary>
    Private m_iLastError As Integer = 0

    Private m_byRangeUnit As Byte = 57  '%

    Private m_fNewLowerRange As Single = 0
    Private m_fNewUpperRange As Object = 100.0
    ''' <summary>
    ''' Kept upper case and exactly 8 characters by the NewTagName setter.
    ''' </summary>
    Private m_sNewTagName As String = ""

    Const APP_MSG_OK     As Integer = 0
    Const APP_MSG_APP_ERR  As Integer = 1
    Const APP_MSG_COM_ERR As Integer = 2
    Const APP_MSG_UNVALID   As Integer = &HFF   'Unvalid Value

    Const ACTIVITY_TIME As Integer = 10             '10secs
    Const TOGGLE_TIME As Integer = 5                ' 5 secs
    ''' <summary>
    ''' Port status codes: the ComPort setter yields COM_NONE, COM_OK or COM_FAIL, Cmd_0 raises
    ''' COM_OK to COM_CONNECTED, and Disconnect lowers it back to COM_OK.
    ''' </summary>
    Public Const COM_NONE As Integer = 0
    Public Const COM_FAIL As Integer = 1
    Public Const COM_OK As Integer = 2
    Public Const COM_CONNECTING As Integer = 3
    Public Const COM_CONNECTED As Integer = 4
    ''' <summary>
    ''' Error codes stored in m_iLastError and turned into text by GetLastErrorText.
    ''' </summary>
    Public Const ERR_NONE As Integer = 0
    Public Const ERR_COM_PORT_NOT_VALID As Integer = 1
    Public Const ERR_CONNECTION_FAILED As Integer = 2
    Public Const ERR_COMMUNICATION_ERROR As Integer = 3
    Public Const ERR_SERVICE_REJECTED As Integer = 4
    Public Const ERR_TOO_FEW_DATA_BYTES As Integer = 5

    ''' <summary>
    ''' Matched against byte 0 of the Cmd_15 response to choose the alarm text.
    ''' </summary>
    Public Const ALERT_HIGH_ID As Integer = 0
    Public Const ALERT_LOW_ID As Integer = 1
    Public Const ALERT_HIGH_STR As String = "High"
    Public Const ALERT_LOW_STR As String = "Low"
    Public Const ALERT_UNKNOW_STR As String = "Undefined"
     
    Public Const TRANS_LINEAR_STR As String = "Linear"
    Public Const TRANS_SQUARE_STR As String = "Square Root"
    Public Const TRANS_UNKNOWN_STR As String = "Undefined"

    ''' <summary>
    ''' Byte values for the transfer function, decoded from Cmd_15 byte 1 and encoded into the
    ''' request by Cmd_47.
    ''' </summary>
    Public Const TRANS_LINEAR_ID As Integer = 0
    Public Const TRANS_SQUARE_ID As Integer = 1

    ''' <summary>
    ''' Matched against byte 15 of the Cmd_15 response.
    ''' </summary>
    Public Const WRITE_PROTECT_ID As Integer = 1
    Public Const WRITE_UNPROTECT_ID As Integer = 0
    Public Const WRITE_PROTECT_STR As String = "Yes"
    Public Const WRITE_UNPROTECT_STR As String = "No"
    Public Const WRITE_UNKNOWN_STR As String = "Undefined"
   
    ''' <summary>
    ''' Signatures of the form callbacks that the worker methods pass to Control.Invoke, so each
    ''' callback runs on the form's own thread and receives m_Device_Param(addr) as it stands after
    ''' the command.
    ''' </summary>
    Public Delegate Sub delDispPercentResult(ByVal Per As Integer, ByVal MaxPer As Integer)
    Public Delegate Sub delSearchSingleDeviceResult(ByVal bytAddr As Byte, ByVal flag As Boolean) '延时查找单台设备          
    Public Delegate Sub delCycleSearchDeviceResult(ByVal bytAddr As Byte) '采集卡循环查找设备   
    Public Delegate Sub delReadPVResult(ByVal bFlag As Boolean, ByVal tParam As HartDLL.T_strParam)
    Public Delegate Sub delCapLinearReadADResult(ByVal addr As Byte, ByVal bFlag As Boolean, ByVal tParam As HartDLL.T_strParam) 
    Public Delegate Sub delSiLinearReadADResult(ByVal addr As Byte, ByVal bFlag As Boolean, ByVal tParam As HartDLL.T_strParam) 
    Public Delegate Sub delSiTCReadCodeResult(ByVal addr As Byte, ByVal bFlag As Boolean, ByVal tParam As HartDLL.T_strParam) 
    Public Delegate Sub delCapTCReadCodeResult(ByVal addr As Byte, ByVal bFlag As Boolean, ByVal tParam As HartDLL.T_strParam) 
    Public Delegate Sub delScanResult(ByVal addr As Byte, ByVal bFlag As Boolean, ByVal tParam As HartDLL.T_strParam)
    Public Delegate Sub delTempReadCodeResult(ByVal bFlag As Boolean, ByVal tParam As HartDLL.T_strParam)

    '延时搜索单台设备 
    Public Sub SearchSingleDeviceInWrkThread(ByVal addr As Byte, ByVal frm As frmMain)
        ' Progress goes to 1 of 3 before Cmd_0, to 2 of 3 after Cmd_0 passes and to 3 of 3 after
        ' Cmd_13 passes; the final 0 of 3 call at the end signals completion whatever the outcome.
        Dim tDispPercentProc As New delDispPercentResult(AddressOf frm.DispPerResult)
        Dim tProc As New delSearchSingleDeviceResult(AddressOf frm.GetSingleDeviceResult)
        frm.Invoke(tDispPercentProc, 1, 3)
        ' Cmd_0, Cmd_13 and Cmd_15 run as a chain; the first failure reports False and skips the
        ' remaining steps, so GetSingleDeviceResult gets True only when all three succeed.
        If Me.Cmd_0(addr) = True Then       ' Send command 0 full hart device
            frm.Invoke(tDispPercentProc, 2, 3)
            If Me.Cmd_13(addr) = True Then  '长标签名
                frm.Invoke(tDispPercentProc, 3, 3)
                If Me.Cmd_15(addr) = True Then
                    frm.Invoke(tProc, addr, True)
                Else
                    frm.Invoke(tProc, addr, False)
                End If
            Else
                frm.Invoke(tProc, addr, False)
            End If
        Else
            frm.Invoke(tProc, addr, False)
        End If
        frm.Invoke(tDispPercentProc, 0, 3) 'Complete !!!

    End Sub

    '循环搜索单台设备，搜索到一台立刻返回
    Public Sub SearchCycleDeviceInWrkThread(ByVal addr As Byte, ByVal frm As frmMain)

        Dim tDispPercentProc As New delDispPercentResult(AddressOf frm.DispPerResult)
        Dim tProc As New delCycleSearchDeviceResult(AddressOf frm.GetCycleDeviceResult)
        ' The port number is read before Disconnect so that Comm_Connect reopens the same port.
        Dim comID As UShort = m_cHartComms.ComPort '保存当前串口号
        Call Disconnect() '断开与设备的连接
        Call Comm_Connect(comID) '连接到前一次的串口
        ' Progress is shown as addr + 1 out of 16, so address 0 shows 1/16 and address 15 shows
        ' 16/16.
        frm.Invoke(tDispPercentProc, addr + 1, 16)

        ' Only a device that answers all three commands produces a callback; a miss at any step
        ' invokes nothing at all.
        If Me.Cmd_0(addr) = True Then       ' Send command 0 full hart device 
            If Me.Cmd_13(addr) = True Then  '长标签名
                If Me.Cmd_15(addr) = True Then
                    frm.Invoke(tProc, addr)
                End If
            End If
        End If

    End Sub

    '测试变送器：读取当前测量值
    Public Sub CfgReadPVInWrkThread(ByVal addr As Byte, ByVal frm As frmCfg)
        ' Any exception ends the method inside this Try with no callback to the form.
        Try
            Dim tProc As New delReadPVResult(AddressOf frm.Disp_PV)
            ' Cmd_3 runs before Cmd_2, and Disp_PV gets True only when both pass. If Cmd_3 passes
            ' and Cmd_2 fails, the record passed with False already holds Cmd_3's PV, SV and
            ' current.
            If Me.Cmd_3(addr) = True Then
                If Me.Cmd_2(addr) = True Then
                    frm.Invoke(tProc, True, m_Device_Param(addr))
                Else
                    frm.Invoke(tProc, False, m_Device_Param(addr))
                End If
            Else
                frm.Invoke(tProc, False, m_Device_Param(addr))
            End If
        Catch ex As Exception
        End Try
    End Sub

    '智能温度校准：读取温度仪表主显示编号和温度仪表副显示编号（PV）/电阻器（FieldDevVar）测量值
    Public Sub SiTCReadCodeInWrkThread(ByVal addr As Byte, ByVal frm As frmCap_TC)
        ' Cmd_133_P fills different fields depending on the device type stored by Cmd_0, so
        ' Disp_ADC reads whichever of fPVCode, fSVCode or fSV that type wrote.
        Try
            Dim tProc As New delSiTCReadCodeResult(AddressOf frm.Disp_ADC)
            If Me.Cmd_133_P(addr) = True Then
                frm.Invoke(tProc, addr, True, m_Device_Param(addr))
            Else
                frm.Invoke(tProc, addr, False, m_Device_Param(addr))
            End If
        Catch ex As Exception      
        End Try
    End Sub

    '应用测量器校准：读取温度仪表主显示编号和温度仪表副显示编号（PV）/电阻器（FieldDevVar）AD码
    Public Sub CapTCReadCodeInWrkThread(ByVal addr As Byte, ByVal frm As frmCap_TC)
        ' Same sequence as SiTCReadCodeInWrkThread; both call Cmd_133_P and report to
        ' frmCap_TC.Disp_ADC.
        Try
            Dim tProc As New delCapTCReadCodeResult(AddressOf frm.Disp_ADC)
            If Me.Cmd_133_P(addr) = True Then
                frm.Invoke(tProc, addr, True, m_Device_Param(addr))
            Else
                frm.Invoke(tProc, addr, False, m_Device_Param(addr))
            End If
        Catch ex As Exception
        End Try
    End Sub


    '智能线性校准：读AD码
    Public Sub SiLinearReadADInWrkThread(ByVal addr As Byte, ByVal frm As frmCap_Linear)
        ' Cmd_131_P stores the linear AD value in fPV_Linear_AD and the secondary value in fSV for
        ' the device types it handles.
        Try
            Dim tProc As New delSiLinearReadADResult(AddressOf frm.Disp_ADC)
            If Me.Cmd_131_P(addr) = True Then
                frm.Invoke(tProc, addr, True, m_Device_Param(addr))
            Else
                frm.Invoke(tProc, addr, False, m_Device_Param(addr))
            End If
        Catch ex As Exception
        End Try
    End Sub

    '应用测量仪表校准：读AD码
    Public Sub CapLinearReadADInWrkThread(ByVal addr As Byte, ByVal frm As frmCap_Linear)
        Try
            ' frm.Tag picks the calibration type: the manufacturer tag sends Cmd_131_P and the
            ' user tag sends Cmd_135_P. With any other Tag no command is sent and no callback is
            ' made.
            Dim tProc As New delSiLinearReadADResult(AddressOf frm.Disp_ADC)
            Select Case frm.Tag '校准类型
                Case "制造商"
                    If Me.Cmd_131_P(addr) = True Then
                        frm.Invoke(tProc, addr, True, m_Device_Param(addr))
                    Else
                        frm.Invoke(tProc, addr, False, m_Device_Param(addr))
                    End If
                Case "用户"
                    If Me.Cmd_135_P(addr) = True Then
                        frm.Invoke(tProc, addr, True, m_Device_Param(addr))
                    Else
                        frm.Invoke(tProc, addr, False, m_Device_Param(addr))
                    End If
            End Select
        Catch ex As Exception
        End Try
    End Sub

    '读AD码
    Public Sub TempReadCodeInWrkThread(ByVal addr As Byte, ByVal frm As frmTemp_MfrCal)
        Try
            Dim tProc As New delTempReadCodeResult(AddressOf frm.Disp_ADC)
            ' Cmd_129_T is called on the m_cHartComms instance rather than on Me, and its result
            ' lands in fPVCode.
            If m_cHartComms.Cmd_129_T(addr) = True Then
                frm.Invoke(tProc, True, m_Device_Param(addr))
            Else
                frm.Invoke(tProc, False, m_Device_Param(addr))
            End If
        Catch ex As Exception
        End Try
    End Sub

    Public Sub ScanInWrkThread(ByVal addr As Byte, ByVal frm As frmScan)
        Try
            ' Addresses not flagged online are skipped silently, with no bus traffic and no
            ' callback.
            If Not (m_Device_Param(addr).OnlineFlag) Then
                Exit Sub
            End If
            Dim tProc As New delScanResult(AddressOf frm.Disp_Scan)
            If m_cHartComms.Cmd_3(addr) = True Then
                frm.Invoke(tProc, addr, True, m_Device_Param(addr))
            Else
                frm.Invoke(tProc, addr, False, m_Device_Param(addr))
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Gives each of the 16 per-address records its arrays before use: unique IDs of 6 bytes,
    ''' confirmation data and EEPROM images of 512 bytes, the TC_ arrays of 6 elements and the
    ''' linearisation arrays of 16. The DLL fetch calls and Cmd_130_P's copy into EEPROM write into
    ''' these arrays.
    ''' </summary>
    Public Sub New()
        Dim index As Byte
        For index = 0 To 15
            ReDim m_Device_Connection(index).abyUniqueID(5)
            ReDim m_Device_Confirmation(index).aby_Data(511)
            ReDim m_Device_Param(index).EEPROM(511)
            ReDim m_Device_Param(index).TC_SP(5)
            ReDim m_Device_Param(index).TC_LT_Padc(5)
            ReDim m_Device_Param(index).TC_LT_Padc_Back(5)
            ReDim m_Device_Param(index).TC_LT_Tadc(5)
            ReDim m_Device_Param(index).TC_MT_Padc(5)
            ReDim m_Device_Param(index).TC_MT_Padc_Back(5)
            ReDim m_Device_Param(index).TC_MT_Tadc(5)
            ReDim m_Device_Param(index).TC_HT_Padc(5)
            ReDim m_Device_Param(index).TC_HT_Padc_Back(5)
            ReDim m_Device_Param(index).TC_HT_Tadc(5)
            ReDim m_Device_Param(index).Mfr_Lin_SP(15)
            ReDim m_Device_Param(index).Mfr_Lin_Up(15)
            ReDim m_Device_Param(index).Mfr_Lin_Down(15)
            ReDim m_Device_Param(index).User_Lin_SP(15)
            ReDim m_Device_Param(index).User_Lin_Up(15)
            ReDim m_Device_Param(index).User_Lin_Down(15)
        Next
        ' Sizes the class-level connection and confirmation structures the same way as the
        ' per-address ones.
        ReDim m_strConnection.abyUniqueID(5)
        ReDim m_strConfirmation.aby_Data(511)
    End Sub

    ''' <summary>
    ''' Stores the selected port number; the setter also opens the driver channel for that port and
    ''' records the outcome in m_iComPortStatus.
    ''' </summary>
    Public Property ComPort() As Integer
        Get
            ComPort = m_iComPort
        End Get
        Set(ByVal nComPortNum As Integer)
            Dim strConfig As HartDLL.T_strConfiguration
            ' Nothing happens unless the number changes. If ComPort = 3 fails and leaves COM_FAIL,
            ' setting 3 again does not retry the open; a different number has to be set in
            ' between.
            If (nComPortNum <> m_iComPort) Then
                If (m_hDrv <> HartDLL.INVALID_DRV_HANDLE) Then
                    Call HartDLL.BHDrv_CloseChannel(m_hDrv)
                End If
                ' The handle is cleared before any new open, so a failed open leaves
                ' INVALID_DRV_HANDLE rather than the closed handle.
                m_hDrv = HartDLL.INVALID_DRV_HANDLE
                m_iComPort = nComPortNum
                ' Port number 0 is the same value as COM_NONE and means no port is selected; no
                ' channel is opened.
                If (m_iComPort = COM_NONE) Then
                    m_iComPortStatus = COM_NONE
                Else
                    m_hDrv = HartDLL.BHDrv_OpenChannel(CType(m_iComPort, System.UInt16))
                    If m_hDrv <> HartDLL.INVALID_DRV_HANDLE Then
                        ' Read-modify-write of the driver configuration: only usAddTimeOut is
                        ' changed to 200, and every other setting keeps the driver's value.
                        HartDLL.BHDrv_GetConfiguration(m_hDrv, strConfig)
                        strConfig.usAddTimeOut = 200
                        HartDLL.BHDrv_SetConfiguration(m_hDrv, strConfig)
                        m_iComPortStatus = COM_OK
                    Else
                        m_iComPortStatus = COM_FAIL
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps m_iComPortStatus to display text; a code outside COM_NONE..COM_CONNECTED falls through
    ''' to the unknown-status text.
    ''' </summary>
    Public ReadOnly Property GetComPortStatusText() As String
        Get
            Select Case m_iComPortStatus
                Case COM_NONE
                    Return "No Com Port Selected"
                Case COM_FAIL
                    Return "Com Port Error!"
                Case COM_OK
                    Return "Com Port O.K."
                Case COM_CONNECTING
                    Return "Connecting..."
                Case COM_CONNECTED
                    Return "Connected to Device..."
            End Select
            Return "Unknown Status Code..."
        End Get
    End Property

    Public ReadOnly Property GetComPortStatusNumber() As Integer
        Get
            Return m_iComPortStatus
        End Get
    End Property

    ''' <summary>
    ''' Maps m_iLastError to display text, with a fallback for codes outside the ERR_* set.
    ''' </summary>
    Public ReadOnly Property GetLastErrorText() As String
        Get
            Select Case m_iLastError
                Case ERR_NONE
                    Return "None"
                Case ERR_COM_PORT_NOT_VALID
                    Return "Com Port not Accesseable"
                Case ERR_CONNECTION_FAILED
                    Return "Establishing Connection Failed"
                Case ERR_COMMUNICATION_ERROR
                    Return "Hart Communication Error"
                Case ERR_SERVICE_REJECTED
                    Return "Service Rejected by the HartDLL"
                Case ERR_TOO_FEW_DATA_BYTES
                    Return "Too few Data Bytes Received"
            End Select
            Return "Unknown Error Code..."
        End Get
    End Property

    Public ReadOnly Property GetLastErrorNumber() As Integer
        Get
            GetLastErrorNumber = m_iLastError
        End Get
    End Property

    ''' <summary>
    ''' The backing field is declared As Object and starts as 100.0; with Option Strict Off the
    ''' getter converts it to Single on every read.
    ''' </summary>
    Public Property NewUpperRangeValue() As Single
        Get
            NewUpperRangeValue = m_fNewUpperRange
        End Get
        Set(ByVal value As Single)
            m_fNewUpperRange = value
        End Set
    End Property

    Public Property NewLowerRangeValue() As Single
        Get
            NewLowerRangeValue = m_fNewLowerRange
        End Get
        Set(ByVal value As Single)
            m_fNewLowerRange = value
        End Set
    End Property

    Public Property NewTagName() As String
        Get
            NewTagName = m_sNewTagName
        End Get
        Set(ByVal value As String)
            ' Upper-cases the value, then pads it with underscores or cuts it to exactly 8
            ' characters, e.g. "abc" becomes "ABC_____" and "transmitter1" becomes "TRANSMIT".
            m_sNewTagName = value.ToUpper()
            If (m_sNewTagName.Length < 8) Then
                m_sNewTagName = m_sNewTagName.PadRight(8, "_"c)
            End If
            If (m_sNewTagName.Length > 8) Then
                m_sNewTagName = m_sNewTagName.Substring(0, 8)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Only lowers the status from COM_CONNECTED to COM_OK; the driver channel stays open, so Cmd_0
    ''' can connect again without reopening the port.
    ''' </summary>
    Public Sub Disconnect()
        If (m_iComPortStatus = COM_CONNECTED) Then
            m_iComPortStatus = COM_OK
        End If
        Return
    End Sub

    ''' <summary>
    ''' Closes the driver channel if one is open.
    ''' </summary>
    Public Sub Terminate()
        If (m_hDrv <> HartDLL.INVALID_DRV_HANDLE) Then
            HartDLL.BHDrv_CloseChannel(m_hDrv)
        End If
        Return
    End Sub

    '【CMD0】连接到指定地址的设备
    Public Function Cmd_0(ByVal shtAddr As Byte) As Boolean
        ' Cmd_0 always starts from a fresh connection: it drops the connected state and calls
        ' Comm_Connect with the port number read from m_cHartComms before it tries to reach the
        ' device.
        Dim nPort As UInt16 = m_cHartComms.ComPort
        Disconnect()
        Call Comm_Connect(nPort)
        If m_hDrv = HartDLL.INVALID_DRV_HANDLE Then
            Return False ' Can not open ComPort
        End If
        ' Any status other than COM_OK, such as COM_FAIL or COM_NONE, returns False before
        ' m_iLastError is reset, so that field still shows the previous error.
        If (m_iComPortStatus <> COM_OK) Then
            Return False
        End If
        m_iLastError = ERR_NONE
        ' On a rejected service the status stays COM_OK and m_iLastError becomes
        ' ERR_SERVICE_REJECTED.
        m_hService = HartDLL.BHDrv_ConnectByAddr(m_hDrv, shtAddr, 1, 2)
        If (m_hService = HartDLL.INVALID_SRV_HANDLE) Then
            m_iLastError = ERR_SERVICE_REJECTED
        Else
            ' The connection reply goes into this address's record; HandleCommand later takes the
            ' unique ID from here to address every command frame for shtAddr.
            Call HartDLL.BHDrv_FetchConnection(m_hService, m_Device_Connection(shtAddr))
            If m_Device_Connection(shtAddr).byError <> HartDLL.SRV_SUCCESSFUL Then
                m_iLastError = ERR_CONNECTION_FAILED
            Else
                m_iComPortStatus = COM_CONNECTED

                '生产商编号:0x80-0xFF。Fisher:0xF2
                '设备类型：智能温度:0x0038;智能线性:0x0034;应用测量:0x003E
                '长地址
                m_Device_Param(shtAddr).bytMfr_ID = m_Device_Connection(shtAddr).byManuId
                m_Device_Param(shtAddr).bytDev_ID = m_Device_Connection(shtAddr).byDevId
                ' Formats the first five unique ID bytes as space-separated two-digit hex, e.g.
                ' "1A 2B 3C 4D 5E"; the sixth array element is not shown.
                m_Device_Param(shtAddr).strDev_Long_Address = m_Device_Connection(shtAddr).abyUniqueID(0).ToString("X2") & " " & m_Device_Connection(shtAddr).abyUniqueID(1).ToString("X2") & " " & m_Device_Connection(shtAddr).abyUniqueID(2).ToString("X2") & " " & m_Device_Connection(shtAddr).abyUniqueID(3).ToString("X2") & " " & m_Device_Connection(shtAddr).abyUniqueID(4).ToString("X2")
            End If
        End If
        ' True only when the connection reply reported success; both failure paths leave the
        ' status at COM_OK.
        Return (m_iComPortStatus = COM_CONNECTED)

    End Function

    '【CMD2】读当前电流和百分数测量值
    Public Function Cmd_2(ByVal shtAddr As Byte) As Boolean
        ' Requires 8 response bytes: the loop current as a float in bytes 0–3 and the percent of
        ' range in bytes 4–7, both most significant byte first.
        If HandleCommand(shtAddr, 2, m_abyData, 0, 8) = True Then
            m_Device_Param(shtAddr).fPV_Current = HartDLL.BHDrv_PickFloat(0, m_Device_Confirmation(shtAddr).aby_Data(0), HartDLL.MSB_FIRST)
            m_Device_Param(shtAddr).fPV_Percent = HartDLL.BHDrv_PickFloat(4, m_Device_Confirmation(shtAddr).aby_Data(0), HartDLL.MSB_FIRST)
            Return True
        End If
        Return False
    End Function

    '【CMD3】读动态变量及电流值
    Public Function Cmd_3(ByVal shtAddr As Byte) As Boolean
        ' Requires 14 response bytes: current in bytes 0–3, PV unit code in byte 4, PV in bytes
        ' 5–8, SV unit code in byte 9 and SV in bytes 10–13.
        If HandleCommand(shtAddr, 3, m_abyData, 0, 14) = True Then
            m_Device_Param(shtAddr).fPV_Current = HartDLL.BHDrv_PickFloat(0, m_Device_Confirmation(shtAddr).aby_Data(0), HartDLL.MSB_FIRST)
            m_Device_Param(shtAddr).strPV_Unit = Get_Unit_Name(m_Device_Confirmation(shtAddr).aby_Data(4))
            m_Device_Param(shtAddr).fPV = HartDLL.BHDrv_PickFloat(5, m_Device_Confirmation(shtAddr).aby_Data(0), HartDLL.MSB_FIRST)
            m_Device_Param(shtAddr).strSV_Unit = Get_Unit_Name(m_Device_Confirmation(shtAddr).aby_Data(9))
            m_Device_Param(shtAddr).fSV = HartDLL.BHDrv_PickFloat(10, m_Device_Confirmation(shtAddr).aby_Data(0), HartDLL.MSB_FIRST)
            Return True
        End If
        Return False
    End Function

    '【CMD6】设定短地址
    'nAddr:0 - 15
    Public Function Cmd_6(ByVal shtAddr As Byte, ByVal nAddr As Byte) As Boolean
        ' Sends the new short address as a 1-byte request, and succeeds only if the device echoes
        ' the same value in the first response byte.
        m_abyData(0) = nAddr
        If HandleCommand(shtAddr, 6, m_abyData, 1, 1) = True Then
            If m_Device_Confirmation(shtAddr).aby_Data(0) = nAddr Then
                Return True
            End If
        End If
        Return False
    End Function

    '【CMD12】读传感器消息           
    Public Function Cmd_12(ByVal shtAddr As Byte) As Boolean
        ' The 32-space initial text gives the StringBuilder room for the 32 characters unpacked
        ' from the 24 packed-ASCII response bytes.
        Dim nMess As New StringBuilder("                                ")
        If HandleCommand(shtAddr, 12, m_abyData, 0, 24) = True Then
            HartDLL.BHDrv_PickPackedASCII(nMess, 32, 0, m_Device_Confirmation(shtAddr).aby_Data(0))
            m_Device_Param(shtAddr).strMessage = nMess.ToString

            Return True
        End If
        Return False
    End Function

    '【CMD13】读传感器的标签号、描述符、日期
    Public Function Cmd_13(ByVal shtAddr As Byte) As Boolean
        ' Requires 21 response bytes: 8 tag characters packed into bytes 0–5, 16 descriptor
        ' characters packed into bytes 6–17, then day, month and year in bytes 18–20.
        Dim nTag As New StringBuilder("        ")
        Dim nDesc As New StringBuilder("                ")
        If HandleCommand(shtAddr, 13, m_abyData, 0, 21) = True Then
            HartDLL.BHDrv_PickPackedASCII(nTag, 8, 0, m_Device_Confirmation(shtAddr).aby_Data(0))
            HartDLL.BHDrv_PickPackedASCII(nDesc, 16, 0, m_Device_Confirmation(shtAddr).aby_Data(6))
            m_Device_Param(shtAddr).strTag = nTag.ToString
            m_Device_Param(shtAddr).strDescriptor = nDesc.ToString
            ' Byte 20 counts years from 1900 and is printed as four digits, followed by the
            ' two-digit month from byte 19 and day from byte 18, giving an eight-digit
            ' year-month-day string.
            m_Device_Param(shtAddr).strDateStr = (1900 + m_Device_Confirmation(shtAddr).aby_Data(20)).ToString("0000") + m_Device_Confirmation(shtAddr).aby_Data(19).ToString("00") + m_Device_Confirmation(shtAddr).aby_Data(18).ToString("00")
            Return True
        End If
        Return False
    End Function

    '【CMD14】读传感器信息   
    Public Function Cmd_14(ByVal shtAddr As Byte) As Boolean
        If HandleCommand(shtAddr, 14, m_abyData, 0, 16) = True Then
            ' The three serial bytes are read least significant first and printed as six hex
            ' digits; unit code is byte 3, and the upper limit, lower limit and minimum span are
            ' floats at offsets 4, 8 and 12, for 16 bytes in all.
            m_Device_Param(shtAddr).strPV_SensSn = HartDLL.BHDrv_PickInt24(0, m_Device_Confirmation(shtAddr).aby_Data(0), HartDLL.LSB_FIRST).ToString("X6") '序列号
            m_Device_Param(shtAddr).strPV_SensUnit = Get_Unit_Name(m_Device_Confirmation(shtAddr).aby_Data(3))  'PV_Unit
            m_Device_Param(shtAddr).fPV_SensUpper = HartDLL.BHDrv_PickFloat(4, m_Device_Confirmation(shtAddr).aby_Data(0), HartDLL.MSB_FIRST)
            m_Device_Param(shtAddr).fPV_SensLower = HartDLL.BHDrv_PickFloat(8, m_Device_Confirmation(shtAddr).aby_Data(0), HartDLL.MSB_FIRST)
            m_Device_Param(shtAddr).fPV_SensMin = HartDLL.BHDrv_PickFloat(12, m_Device_Confirmation(shtAddr).aby_Data(0), HartDLL.MSB_FIRST)            
            Return True
        End If
        Return False
    End Function

    '【CMD15】读传感器设置
    Public Function Cmd_15(ByVal shtAddr As Byte) As Boolean
        ' Requires 18 response bytes: alarm selection in byte 0, transfer function in byte 1, unit
        ' in byte 2, upper range, lower range and damping as floats at 3, 7 and 11, write
        ' protection in byte 15, manufacturer in byte 16 and channel flag in byte 17.
        If HandleCommand(shtAddr, 15, m_abyData, 0, 18) = True Then
            Select Case (m_Device_Confirmation(shtAddr).aby_Data(0)) '报警选择
                Case ALERT_HIGH_ID ' = 0 '高报
                    m_Device_Param(shtAddr).strAlert_Sel = ALERT_HIGH_STR
                Case ALERT_LOW_ID '= 1 '低报
                    m_Device_Param(shtAddr).strAlert_Sel = ALERT_LOW_STR
                Case Else
                    m_Device_Param(shtAddr).strAlert_Sel = ALERT_UNKNOW_STR
            End Select

            Select Case (m_Device_Confirmation(shtAddr).aby_Data(1)) '传递函数
                Case TRANS_LINEAR_ID ' = 0 '线性
                    m_Device_Param(shtAddr).strTrns_Fuct = TRANS_LINEAR_STR
                Case TRANS_SQUARE_ID ' = 1 '平方根
                    m_Device_Param(shtAddr).strTrns_Fuct = TRANS_SQUARE_STR
                Case Else
                    m_Device_Param(shtAddr).strTrns_Fuct = TRANS_UNKNOWN_STR
            End Select

            m_Device_Param(shtAddr).strPV_Unit = Get_Unit_Name(m_Device_Confirmation(shtAddr).aby_Data(2)) '工程单位
            m_Device_Param(shtAddr).fPV_Upper = HartDLL.BHDrv_PickFloat(3, m_Device_Confirmation(shtAddr).aby_Data(0), HartDLL.MSB_FIRST) '上量程
            m_Device_Param(shtAddr).fPV_Lower = HartDLL.BHDrv_PickFloat(7, m_Device_Confirmation(shtAddr).aby_Data(0), HartDLL.MSB_FIRST) '下量程
            m_Device_Param(shtAddr).fPV_Damp = HartDLL.BHDrv_PickFloat(11, m_Device_Confirmation(shtAddr).aby_Data(0), HartDLL.MSB_FIRST) '阻尼

            Select Case (m_Device_Confirmation(shtAddr).aby_Data(15)) '写保护状态
                Case WRITE_PROTECT_ID
                    m_Device_Param(shtAddr).strWP = WRITE_PROTECT_STR
                Case WRITE_UNPROTECT_ID ' = 0
                    m_Device_Param(shtAddr).strWP = WRITE_UNPROTECT_STR
                Case Else
                    m_Device_Param(shtAddr).strWP = WRITE_UNKNOWN_STR
            End Select

            m_Device_Param(shtAddr).bytMfr_ID = m_Device_Confirmation(shtAddr).aby_Data(16) '生产商ID
            ' Any nonzero channel byte counts as True.
            If m_Device_Confirmation(shtAddr).aby_Data(17) = 0 Then '当前通道
                m_Device_Param(shtAddr).blAI_Ch = False
            Else
                m_Device_Param(shtAddr).blAI_Ch = True
            End If
            Return True
        End If
        Return False
    End Function

    '【CMD16】最终组装号
    Public Function Cmd_16(ByVal shtAddr As Byte) As Boolean
        If HandleCommand(shtAddr, 16, m_abyData, 0, 3) = True Then
            ' Requires 3 response bytes holding a 24-bit number, most significant byte first.
            m_Device_Param(shtAddr).lFinalAssemblyNumber = HartDLL.BHDrv_PickInt24(0, m_Device_Confirmation(shtAddr).aby_Data(0), HartDLL.MSB_FIRST)
            Return True
        End If
        Return False
    End Function

    '【CMD17】写8位ASCII码(只写)
    Public Function Cmd_17(ByVal shtAddr As Byte, ByVal nMess As String) As Boolean
        
        Dim sMess As New StringBuilder(nMess)
        ' Packs 32 characters into the first 24 bytes of m_abyData, which are all sent as the
        ' request.
        HartDLL.BHDrv_PutPackedASCII(sMess, 32, 0, m_abyData(0))
        ' After success the message is read back from the 24-byte response and replaces both the
        ' builder's text and strMessage, so the stored message is what the device returned.
        If (HandleCommand(shtAddr, 17, m_abyData, 24, 24) = True) Then
            '读一遍看看是不是对了
            HartDLL.BHDrv_PickPackedASCII(sMess, 32, 0, m_Device_Confirmation(shtAddr).aby_Data(0))
            m_Device_Param(shtAddr).strMessage = sMess.ToString
            Return True
        End If
        Return False
    End Function

    '【CMD18】写标签号，描述符，日期
    Public Function Cmd_18(ByVal shtAddr As Byte, ByVal nTag As String, ByVal nDesc As String, ByVal nDate As String) As Boolean
        Dim sTag As New StringBuilder(nTag)
        Dim sDesc As New StringBuilder(nDesc)
        ' The request uses the same layout as the Cmd_13 response, so the reply can be parsed at
        ' the same offsets.
        HartDLL.BHDrv_PutPackedASCII(sTag, 8, 0, m_abyData(0))
        HartDLL.BHDrv_PutPackedASCII(sDesc, 16, 0, m_abyData(6))
        ' nDate is read as four-digit year, two-digit month and two-digit day. There is no Try
        ' here, so non-numeric text makes Integer.Parse or CByte throw to the caller. A year below
        ' 1900 is stored as 0, while a year above 2155 makes year exceed 255 and the Byte
        ' conversion throw.
        Dim year As Integer = Integer.Parse(Mid(nDate, 1, 4)) - 1900
        If year < 0 Then
            m_abyData(20) = 0
        Else
            m_abyData(20) = CType(year, Byte)
        End If
        m_abyData(19) = CByte(Mid(nDate, 5, 2))
        m_abyData(18) = CByte(Mid(nDate, 7, 2))
        If (HandleCommand(shtAddr, 18, m_abyData, 21, 21) = True) Then
            '读一遍看看是不是对了
            HartDLL.BHDrv_PickPackedASCII(sTag, 8, 0, m_Device_Confirmation(shtAddr).aby_Data(0))
            m_Device_Param(shtAddr).strTag = sTag.ToString
            HartDLL.BHDrv_PickPackedASCII(sDesc, 16, 0, m_Device_Confirmation(shtAddr).aby_Data(6))
            m_Device_Param(shtAddr).strDescriptor = sDesc.ToString
            m_Device_Param(shtAddr).strDateStr = (1900 + m_Device_Confirmation(shtAddr).aby_Data(20)).ToString("0000") + m_Device_Confirmation(shtAddr).aby_Data(19).ToString("00") + m_Device_Confirmation(shtAddr).aby_Data(18).ToString("00")
            Return True
        End If
        Return False
    End Function

    '【CMD19】写最终组装号
    Public Function Cmd_19(ByVal shtAddr As Byte, ByVal lfa As UInteger) As Boolean
        ' Packs the number into bytes 0–2 as a 24-bit value, most significant byte first; higher
        ' bits of lfa do not fit in the three bytes.
        HartDLL.BHDrv_PutInt24(lfa, 0, m_abyData(0), HartDLL.MSB_FIRST)
        If (HandleCommand(shtAddr, 19, m_abyData, 3, 3) = True) Then
            ' The stored number is unpacked from the request bytes in m_abyData, not from the
            ' device's response.
            m_Device_Param(shtAddr).lFinalAssemblyNumber = HartDLL.BHDrv_PickInt24(0, m_abyData(0), HartDLL.MSB_FIRST)
            Return True
        End If
        Return False
    End Function

    '【CMD34】写阻尼值
    Public Function Cmd_34(ByVal shtAddr As Byte, ByVal fDamp As Single) As Boolean
        ' Sends the damping as a 4-byte float and stores the value echoed in the response.
        HartDLL.BHDrv_PutFloat(fDamp, 0, m_abyData(0), HartDLL.MSB_FIRST)
        If (HandleCommand(shtAddr, 34, m_abyData, 4, 4) = True) Then
            '读一遍看是不是对的
            m_Device_Param(shtAddr).fPV_Damp = HartDLL.BHDrv_PickFloat(0, m_Device_Confirmation(shtAddr).aby_Data(0), HartDLL.MSB_FIRST)
            Return True
        End If
        Return False
    End Function

    '【CMD35】写量程上下限
    'pvUnitStr:"bar"
    'upper:上量程;lower:下量程
    Public Function Cmd_35(ByVal shtAddr As Byte, ByVal pvUnitStr As String, ByVal lower As Single, ByVal upper As Single) As Boolean
        ' Request layout: unit code in byte 0, upper range in bytes 1–4, lower range in bytes 5–8.
        ' The parameters come lower then upper, but the wire order puts upper first. An unknown
        ' unit string becomes code 255 and is sent as is.
        m_abyData(0) = Get_Unit_Code(pvUnitStr)
        HartDLL.BHDrv_PutFloat(lower, 5, m_abyData(0), HartDLL.MSB_FIRST)
        HartDLL.BHDrv_PutFloat(upper, 1, m_abyData(0), HartDLL.MSB_FIRST)
        If (HandleCommand(shtAddr, 35, m_abyData, 9, 9) = True) Then
            '读一遍看看是不是对的
            m_Device_Param(shtAddr).strPV_Unit = Get_Unit_Name(m_Device_Confirmation(shtAddr).aby_Data(0))
            m_Device_Param(shtAddr).fPV_Upper = HartDLL.BHDrv_PickFloat(1, m_Device_Confirmation(shtAddr).aby_Data(0), HartDLL.MSB_FIRST)
            m_Device_Param(shtAddr).fPV_Lower = HartDLL.BHDrv_PickFloat(5, m_Device_Confirmation(shtAddr).aby_Data(0), HartDLL.MSB_FIRST)
            Return True
        End If
        Return False
    End Function

    '【CMD36】设置上量程当前值上限
    Public Function Cmd_36(ByVal shtAddr As Byte) As Boolean
        ' No request data and no response bytes are required; success means only that the device
        ' confirmed the command.
        If HandleCommand(shtAddr, 36, m_abyData, 0, 0) = True Then
            Return True
        End If
        Return False
    End Function

    '【CMD37】设置下量程当前值上限
    Public Function Cmd_37(ByVal shtAddr As Byte) As Boolean
        If HandleCommand(shtAddr, 37, m_abyData, 0, 0) = True Then
            Return True
        End If
        Return False
    End Function

    '【CMD40】设置固定电流模式
    Public Function Cmd_40(ByVal shtAddr As Byte, ByVal FixCurrent As Single) As Boolean
        ' Sends the fixed current as a 4-byte float and accepts a reply with no data bytes.
        HartDLL.BHDrv_PutFloat(FixCurrent, 0, m_abyData(0), HartDLL.MSB_FIRST)
        If HandleCommand(shtAddr, 40, m_abyData, 4, 0) = True Then
            Return True
        End If
        Return False
    End Function

    '【CMD42】执行设备修复
    Public Function Cmd_42(ByVal shtAddr As Byte) As Boolean
        If HandleCommand(shtAddr, 42, m_abyData, 0, 0) = True Then
            Return True
        End If
        Return False
    End Function

    '【CMD43】修改模拟输出零点
    Public Function Cmd_43(ByVal shtAddr As Byte) As Boolean
        If HandleCommand(shtAddr, 43, m_abyData, 0, 0) = True Then
            Return True
        End If
        Return False
    End Function

    '【CMD44】写工程单位
    'nUnitStr:"°"
    Public Function Cmd_44(ByVal shtAddr As Byte, ByVal nUnitStr As String) As Boolean
        ' An unrecognised unit string is sent as code 255; strPV_Unit then holds whatever name the
        ' echoed code maps to, or "" if it has none.
        m_abyData(0) = Get_Unit_Code(nUnitStr)
        If HandleCommand(shtAddr, 44, m_abyData, 1, 1) = True Then
            m_Device_Param(shtAddr).strPV_Unit = Get_Unit_Name(m_Device_Confirmation(shtAddr).aby_Data(0))
            Return True
        End If
        Return False
    End Function

    '【CMD45】校准变送器零点
    'CalDACZero:DAC校准值转换得到的电流值
    Public Function Cmd_45(ByVal shtAddr As Byte, ByVal CalDACZero As Single) As Boolean
        ' Same 4-byte float request as Cmd_40, with no response data required.
        HartDLL.BHDrv_PutFloat(CalDACZero, 0, m_abyData(0), HartDLL.MSB_FIRST)
        If HandleCommand(shtAddr, 45, m_abyData, 4, 0) = True Then
            Return True
        End If
        Return False
    End Function

    '【CMD46】校准变送器增益
    Public Function Cmd_46(ByVal shtAddr As Byte, ByVal CalDACGain As Single) As Boolean
        HartDLL.BHDrv_PutFloat(CalDACGain, 0, m_abyData(0), HartDLL.MSB_FIRST)
        If HandleCommand(shtAddr, 46, m_abyData, 4, 0) = True Then
            Return True
        End If
        Return False
    End Function

    '【CMD47】写传递函数
    'sFuct = 传递函数名称:线性、平方根
    Public Function Cmd_47(ByVal shtAddr As Byte, ByVal sFuct As String) As Boolean
        ' A string other than the two known names is sent as linear (0).
        Select Case sFuct
            Case TRANS_LINEAR_STR
                m_abyData(0) = TRANS_LINEAR_ID ' = 0
            Case TRANS_SQUARE_STR
                m_abyData(0) = TRANS_SQUARE_ID ' = 1
            Case Else
                m_abyData(0) = TRANS_LINEAR_ID ' = 0
        End Select
        If HandleCommand(shtAddr, 47, m_abyData, 1, 1) = True Then
            Select Case (m_Device_Confirmation(shtAddr).aby_Data(0)) '传递函数
                Case TRANS_LINEAR_ID ' = 0 '线性
                    m_Device_Param(shtAddr).strTrns_Fuct = TRANS_LINEAR_STR
                Case TRANS_SQUARE_ID ' = 1 '平方根
                    m_Device_Param(shtAddr).strTrns_Fuct = TRANS_SQUARE_STR
                Case Else
                    m_Device_Param(shtAddr).strTrns_Fuct = TRANS_UNKNOWN_STR
            End Select
            Return True
        End If
        Return False
    End Function

    '-------------------------Temp Sensor Command---------------------------

    '【CMD=128】T:与EEPROM无关。选择工作模式:0普通。1校准
    'tType:0普通。1校准
    Public Function Cmd_128_T(ByVal shtAddr As Byte, ByVal tType As Byte) As Boolean
        ' Sends the mode byte alone and needs no response data.
        m_abyData(0) = tType
        If HandleCommand(shtAddr, 128, m_abyData, 1, 0) = True Then
            Return True
        End If
        Return False
    End Function

    '【CMD=129】P:往EEPROM写入数据，eep:写入数据;wStartAddr:写入开始地址;wLen:写入数据长度
    ' eep:一维数组，（512元素）;wStartAddr:起始地址（范围0~511）;wLen:数据长度(35)
    Public Function Cmd_129_P(ByVal shtAddr As Byte, ByVal eep() As Byte, ByVal wStartAddr As UShort, ByVal wLen As Byte) As Boolean
        Dim wAddr As UShort
        wAddr = wStartAddr
        ' The start address is split big-endian into the first two bytes, e.g. 300 (0x012C) gives
        ' m_abyData(0) = 0x01 and m_abyData(1) = 0x2C; byte 2 holds the length.
        m_abyData(1) = CByte(wAddr And &HFF)
        m_abyData(0) = CByte((wAddr >> 8) And &HFF)
        m_abyData(2) = wLen
        ' Copies wLen bytes of eep starting at wStartAddr into the request after the 3-byte
        ' header. ConstrainedCopy throws if eep holds fewer than wStartAddr + wLen bytes, e.g.
        ' start 500 with length 35 on a 512-byte array.
        System.Array.ConstrainedCopy(eep, wStartAddr, m_abyData, 3, wLen)
        ' Request length is the 3 header bytes plus the data, 38 for a length of 35; this sum has
        ' to fit the Byte parameter, so wLen can be at most 252.
        If HandleCommand(shtAddr, 129, m_abyData, 3 + wLen, 0) = True Then
            Return True
        End If

        Return False
    End Function

    '【CMD=129】T:读温度传感器AD码
    '返回UINT16
    Public Function Cmd_129_T(ByVal shtAddr As Byte) As Boolean
        If HandleCommand(shtAddr, 129, m_abyData, 0, 4) = True Then
            ' Reads a 4-byte integer, most significant byte first, and stores it in the Single
            ' field fPVCode.
            m_Device_Param(shtAddr).fPVCode = HartDLL.BHDrv_PickInt32(0, m_Device_Confirmation(shtAddr).aby_Data(0), HartDLL.MSB_FIRST)
            Return True
        End If
        Return False
    End Function

    '【CMD=130】P:从EEPROM读数据，eepStartAddr:读EEPROM的开始地址，rdLen:读数据长度。设置值eepStartAddr 和 rdLen 一定在eep范围内(0-511)
    '数据存到m_Device_Param(shtAddr).EEPROM
    ' eep:长度为512的一维数组;eepStartAddr:起始地址(0~511);rdLen:数据长度(35)
    Public Function Cmd_130_P(ByVal shtAddr As Byte, ByVal eepStartAddr As UShort, ByVal rdLen As Byte) As Boolean
        Dim wAddr As UShort
        wAddr = eepStartAddr
        ' Same 3-byte header as Cmd_129_P, but with no data bytes after it.
        m_abyData(1) = CByte(wAddr And &HFF)
        m_abyData(0) = CByte((wAddr >> 8) And &HFF)
        m_abyData(2) = rdLen ' 设置值eepStartAddr 和 rdLen 一定在eep范围内(0-511)
        ' The response has to carry at least rdLen bytes, which are then copied out.
        If HandleCommand(shtAddr, 130, m_abyData, 3, rdLen) = True Then
            ' The bytes land in the EEPROM image at the same offset they were read from, so start
            ' plus length must stay within 512, e.g. start 477 with length 35 ends exactly at the
            ' end.
            Array.ConstrainedCopy(m_Device_Confirmation(shtAddr).aby_Data, 0, m_Device_Param(shtAddr).EEPROM, eepStartAddr, rdLen) 'eep 要做大于等于35
            Return True
        End If
        Return False
    End Function

    '【CMD=130】T:往EEPROM中写入传递函数的5个拟合系数。设置5个拟合系数(float [5])
    Public Function Cmd_130_T(ByVal shtAddr As Byte, ByVal Coef As Single()) As Boolean '5个参数
        ' Each of the five coefficients fills 4 bytes at offset i * 4, giving the 20-byte request;
        ' Coef needs at least five elements.
        For i As Byte = 0 To 4
            SingleToBytes(Coef(i), m_abyData, i * 4)
        Next
        If HandleCommand(shtAddr, 130, m_abyData, 20, 0) = True Then
            Return True
        End If
        Return False
    End Function

    '【CMD=131】P:读温度仪表主显示编号和温度仪表副显示编号（PV）/电阻器（FieldDevVar）AD码
    '数据格式与CMD2相同
    Public Function Cmd_131_P(ByVal shtAddr As Byte) As Boolean
        ' Requires 8 response bytes with two floats, at offsets 0 and 4.
        If HandleCommand(shtAddr, 131, m_abyData, 0, 8) = True Then
            ' The device type stored by Cmd_0 chooses where values go. For a type not listed,
            ' nothing is stored but the method still returns True.
            Select Case m_Device_Connection(shtAddr).byDevId
                Case JALLEREN_MFR_TYPE.SI '智能温度
                    m_Device_Param(shtAddr).fPV_Linear_AD = HartDLL.BHDrv_PickFloat(0, m_Device_Confirmation(shtAddr).aby_Data(0), HartDLL.MSB_FIRST)
                    '副显示信息解析
                    m_Device_Param(shtAddr).fSV = HartDLL.BHDrv_PickFloat(4, m_Device_Confirmation(shtAddr).aby_Data(0), HartDLL.MSB_FIRST)
                Case JALLEREN_MFR_TYPE.CAP '智能线性
                    m_Device_Param(shtAddr).fPV_Linear_AD = HartDLL.BHDrv_PickFloat(0, m_Device_Confirmation(shtAddr).aby_Data(0), HartDLL.MSB_FIRST)
                    '副显示信息解析
                    m_Device_Param(shtAddr).fSV = HartDLL.BHDrv_PickFloat(4, m_Device_Confirmation(shtAddr).aby_Data(0), HartDLL.MSB_FIRST)
            End Select
            Return True
        End If
        Return False
    End Function
    '【CMD=131】T:读传感器类型
    Public Function Cmd_131_T(ByVal shtAddr As Byte) As Boolean
        ' Requires one response byte, turned into a sensor name by Get_Temp_SensorType for the
        ' temperature device type only.
        If HandleCommand(shtAddr, 131, m_abyData, 0, 1) = True Then
            Select Case m_Device_Connection(shtAddr).byDevId
                Case JALLEREN_MFR_TYPE.TEMP '智能温度
                    '读取的输入传感器类型显示。
                    m_Device_Param(shtAddr).strTemp_Type = Get_Temp_SensorType(m_Device_Confirmation(shtAddr).aby_Data(0))
            End Select
            Return True
        End If
        Return False
    End Function

    '【CMD=132】P:读状态字和测量的电压的数值
    Public Function Cmd_132_P(ByVal shtAddr As Byte) As Boolean
        ' Requires 16 response bytes: a 32-bit state word, then three floats at offsets 4, 8 and
        ' 12, decoded for the CAP device type only.
        If HandleCommand(shtAddr, 132, m_abyData, 0, 16) = True Then
            Select Case m_Device_Connection(shtAddr).byDevId
                Case JALLEREN_MFR_TYPE.CAP '应用测量
                    m_Device_Param(shtAddr).Cap_State = HartDLL.BHDrv_PickInt32(0, m_Device_Confirmation(shtAddr).aby_Data(0), HartDLL.MSB_FIRST) '状态字
                    m_Device_Param(shtAddr).Cap_CH = HartDLL.BHDrv_PickFloat(4, m_Device_Confirmation(shtAddr).aby_Data(0), HartDLL.MSB_FIRST) '高电压
                    m_Device_Param(shtAddr).Cap_CL = HartDLL.BHDrv_PickFloat(8, m_Device_Confirmation(shtAddr).aby_Data(0), HartDLL.MSB_FIRST) '低电压
                    '副显示信息解析
                    m_Device_Param(shtAddr).fSVCode = HartDLL.BHDrv_PickFloat(12, m_Device_Confirmation(shtAddr).aby_Data(0), HartDLL.MSB_FIRST) '副显示传感器代码
            End Select
            Return True
        End If
        Return False
    End Function

    '【CMD=133】P:读温度仪表主显示编号和温度仪表副显示编号（PV）/电阻器（FieldDevVar）AD码
    Public Function Cmd_133_P(ByVal shtAddr As Byte) As Boolean
        ' Both listed device types read a float at offset 0 into fPVCode. The float at offset 4
        ' goes to fSVCode for SI but to fSV for CAP.
        If HandleCommand(shtAddr, 133, m_abyData, 0, 8) = True Then
            Select Case m_Device_Connection(shtAddr).byDevId
                Case JALLEREN_MFR_TYPE.SI '智能温度
                    m_Device_Param(shtAddr).fPVCode = HartDLL.BHDrv_PickFloat(0, m_Device_Confirmation(shtAddr).aby_Data(0), HartDLL.MSB_FIRST)
                    '副显示信息解析
                    m_Device_Param(shtAddr).fSVCode = HartDLL.BHDrv_PickFloat(4, m_Device_Confirmation(shtAddr).aby_Data(0), HartDLL.MSB_FIRST)
                Case JALLEREN_MFR_TYPE.CAP '智能线性
                    m_Device_Param(shtAddr).fPVCode = HartDLL.BHDrv_PickFloat(0, m_Device_Confirmation(shtAddr).aby_Data(0), HartDLL.MSB_FIRST)
                    '副显示信息解析
                    m_Device_Param(shtAddr).fSV = HartDLL.BHDrv_PickFloat(4, m_Device_Confirmation(shtAddr).aby_Data(0), HartDLL.MSB_FIRST)
            End Select
            Return True
        End If
        Return False
    End Function

    '【CMD=133】T:读取应用温度变送器的主要变量DacZero
    'DacZero:DacZero（float）
    Public Function Cmd_133_T(ByVal shtAddr As Byte) As Boolean
        ' Requires a 4-byte float, stored in fTempWireRes for the temperature device type only.
        If HandleCommand(shtAddr, 133, m_abyData, 0, 4) = True Then
            Select Case m_Device_Connection(shtAddr).byDevId
                Case JALLEREN_MFR_TYPE.TEMP '智能温度
                    m_Device_Param(shtAddr).fTempWireRes = HartDLL.BHDrv_PickFloat(0, m_Device_Confirmation(shtAddr).aby_Data(0), HartDLL.MSB_FIRST)
            End Select
            Return True
        End If
        Return False
    End Function

    '【CMD=135】P:读温度仪表副显示电阻值（ZeroSuppress）/读取电阻值（ZeroSup）AD码
    Public Function Cmd_135_P(ByVal shtAddr As Byte) As Boolean
        ' Requires a 4-byte float, stored in fUser_Linear_AD for the CAP device type only.
        If HandleCommand(shtAddr, 135, m_abyData, 0, 4) = True Then
            Select Case m_Device_Connection(shtAddr).byDevId
                Case JALLEREN_MFR_TYPE.CAP '应用测量
                    m_Device_Param(shtAddr).fUser_Linear_AD = HartDLL.BHDrv_PickFloat(0, m_Device_Confirmation(shtAddr).aby_Data(0), HartDLL.MSB_FIRST)
            End Select
            Return True
        End If
        Return False
    End Function


    '【CMD=135】T:写应用温度仪表副显示电阻值  WireRex设置的电阻值(0~440)
    Public Function Cmd_135_T(ByVal shtAddr As Byte, ByVal fWireRes As Single) As Boolean
        ' The resistance fills the 4-byte request through SingleToBytes, with no response data
        ' required.
        SingleToBytes(fWireRes, m_abyData, 0)
        If HandleCommand(shtAddr, 135, m_abyData, 4, 0) = True Then
            Return True
        End If
        Return False
    End Function

    '【CMD=136】T:读热端重版开关状态
    Public Function Cmd_136_T(ByVal shtAddr As Byte) As Boolean
        ' Requires one response byte, stored unchanged for the temperature device type only.
        If HandleCommand(shtAddr, 136, m_abyData, 0, 1) = True Then
            Select Case m_Device_Connection(shtAddr).byDevId
                Case JALLEREN_MFR_TYPE.TEMP '智能温度
                    m_Device_Param(shtAddr).bytTempColdOnOff = m_Device_Confirmation(shtAddr).aby_Data(0)
            End Select
            Return True
        End If
        Return False
    End Function

    '【CMD=137】T:设置显示比例
    Public Function Cmd_137_T(ByVal shtAddr As Byte, ByVal bytRjFlag As Byte) As Boolean
        ' Requires one response byte, which is not read back or stored.
        m_abyData(0) = bytRjFlag
        If HandleCommand(shtAddr, 137, m_abyData, 1, 1) = True Then
            Return True
        End If
        Return False
    End Function

    '【CMD=138】P:设置启用定值法或传递函数K修正（”1””0”方式2）
    Public Function Cmd_138(ByVal shtAddr As Byte, ByVal dat As Byte) As Boolean
        ' Sends one flag byte and needs no response data.
        m_abyData(0) = dat
        If HandleCommand(shtAddr, 138, m_abyData, 1, 0) = True Then
            Return True
        End If
        Return False
    End Function

    '获取测量仪表的传感器类型
    Public Function Get_Temp_SensorType_Code(ByVal strSensorType As String) As Byte   
        ' Inverse of Get_Temp_SensorType over codes 0–16, e.g. "K" gives 7; any other text gives
        ' 255.
        Select Case strSensorType
            Case "Pt100"
                Return 0
            Case "Pt1000"
                Return 1
            Case "Cu50"
                Return 2
            Case "Cu100"
                Return 3
            Case "S"
                Return 4
            Case "R"
                Return 5
            Case "B"
                Return 6
            Case "K"
                Return 7
            Case "N"
                Return 8
            Case "E"
                Return 9
            Case "J"
                Return 10
            Case "T"
                Return 11
            Case "400ohms"
                Return 12
            Case "4000ohms"
                Return 13
            Case "80mV"
                Return 14
            Case "800mV"
                Return 15
            Case "冷端"
                Return 16
            Case Else
                Return APP_MSG_UNVALID
        End Select
    End Function

    ''' <summary>
    ''' Any code above 16 gives "", so a round trip through Get_Temp_SensorType_Code is exact only
    ''' for codes 0–16.
    ''' </summary>
    Public Function Get_Temp_SensorType(ByVal strSensorCode As Byte) As String
        Select Case strSensorCode
            Case 0
                Return "Pt100"
            Case 1
                Return "Pt1000"
            Case 2
                Return "Cu50"
            Case 3
                Return "Cu100"
            Case 4
                Return "S"
            Case 5
                Return "R"
            Case 6
                Return "B"
            Case 7
                Return "K"
            Case 8
                Return "N"
            Case 9
                Return "E"
            Case 10
                Return "J"
            Case 11
                Return "T"
            Case 12
                Return "400ohms"
            Case 13 '温度线性用此项  测量电阻支持
                Return "4000ohms"
            Case 14     '温度线性用此项  测量电压支持
                Return "80mV"
            Case 15
                Return "800mV"
            Case 16 '温度线性用此项.冷端显示不支持作为输入测量传感器
                Return "冷端"
            Case Else
                Return ""
        End Select
    End Function

    '获取工程单位名称
    'unitCode：工程单位代码
    Public Function Get_Unit_Name(ByVal unitCode As Byte) As String
        ' Maps a unit code to its display name, e.g. 7 gives "bar" and 57 gives "%"; unlisted
        ' codes give "".
        Select Case unitCode
            Case 1
                Return "inH2O"
            Case 2
                Return "inHg"
            Case 3
                Return "ftH2O"
            Case 4
                Return "mmH2O"
            Case 5
                Return "mmHg"
            Case 6
                Return "psi"
            Case 7
                Return "bar"
            Case 8
                Return "mbar"
            Case 9
                Return "g_sqcm"
            Case 10
                Return "kg_sqcm"
            Case 11
                Return "Pa"
            Case 12
                Return "kPa"
            Case 13
                Return "torr"
            Case 14
                Return "atm"
            Case 237
                Return "MPa"
            Case 32
                Return "℃"
            Case 33
                Return "℉"
            Case 34
                Return "R"
            Case 35
                Return "K"
            Case 45
                Return "m"
            Case 47
                Return "in"
            Case 48
                Return "cm"
            Case 49
                Return "mm"
            Case 36
                Return "mV"
            Case 37
                Return "ohms"
            Case 39
                Return "mA"
            Case 57
                Return "%"
            Case 163
                Return "kohms"
            Case 164
                Return "M"
        End Select
        Return ""
    End Function

    '获取工程单位代码
    'unitStr:工程单位字符串
    Public Function Get_Unit_Code(ByVal unitStr As String) As Byte
        ' Reverse of Get_Unit_Name, except that "V" maps to 58, which Get_Unit_Name does not list,
        ' so a unit written as V reads back as "". Unknown strings give 255.
        Select Case unitStr
            Case "inH2O"
                Return 1
            Case "inHg"
                Return 2
            Case "ftH2O"
                Return 3
            Case "mmH2O"
                Return 4
            Case "mmHg"
                Return 5
            Case "psi"
                Return 6
            Case "bar"
                Return 7
            Case "mbar"
                Return 8
            Case "g_sqcm"
                Return 9
            Case "kg_sqcm"
                Return 10
            Case "Pa"
                Return 11
            Case "kPa"
                Return 12
            Case "torr"
                Return 13
            Case "atm"
                Return 14
            Case "MPa"
                Return 237
            Case "℃"
                Return 32
            Case "℉"
                Return 33
            Case "R"
                Return 34
            Case "K"
                Return 35
            Case "m"
                Return 45
            Case "in"
                Return 47
            Case "cm"
                Return 48
            Case "mm"
                Return 49
            Case "mA"
                Return 39
            Case "%"
                Return 57
            Case "mV"
                Return 36
            Case "mA"
                Return 39
            Case "ohms"
                Return 37
            Case "V"
                Return 58
            Case "kohms"
                Return 163
            Case "M"
                Return 164
            Case Else
                Return APP_MSG_UNVALID
        End Select


    End Function

    ''' <summary>
    ''' Sends one command and checks its confirmation, returning True only when the device reports
    ''' success with at least byRequiredRspLen data bytes. Failures record an ERR_* code in
    ''' m_iLastError. The confirmation is left in m_Device_Confirmation(shtAddr) for the caller to
    ''' parse.
    ''' </summary>
    Private Function HandleCommand(ByVal shtAddr As Byte, ByVal byCmd As Byte, ByVal byData As Byte(), ByVal byReqLen As Byte, ByVal byRequiredRspLen As Byte)
        Dim hService As Integer

        If hService = HartDLL.INVALID_SRV_HANDLE Then
            Return False
        End If
        If (m_iComPortStatus = COM_CONNECTED) Then

            ' Blocks until the driver answers. It sends byReqLen bytes from m_abyData and
            ' addresses the frame by the unique ID stored for shtAddr.
            hService = HartDLL.BHDrv_DoCommand(m_hDrv, byCmd, HartDLL.DRV_WAIT, m_abyData(0), byReqLen, 0, m_Device_Connection(shtAddr).abyUniqueID(0))
            If hService <> HartDLL.INVALID_SRV_HANDLE Then

                HartDLL.BHDrv_FetchConfirmation(hService, m_Device_Confirmation(shtAddr))
                If (m_Device_Confirmation(shtAddr).byError = HartDLL.SRV_SUCCESSFUL) Then
                    ' The length check is a minimum, not an exact match: Cmd_3 requires 14 bytes,
                    ' so a 12-byte reply sets ERR_TOO_FEW_DATA_BYTES, while a 16-byte reply
                    ' passes.
                    If (m_Device_Confirmation(shtAddr).byDataLen >= byRequiredRspLen) Then
                        Return True
                    Else
                        m_iLastError = ERR_TOO_FEW_DATA_BYTES
                    End If
                Else
                    m_iLastError = ERR_COMMUNICATION_ERROR
                End If
            Else
                m_iLastError = ERR_SERVICE_REJECTED
            End If
        Else

            ' When the port is not connected, Cmd_0 reconnects to shtAddr first; if it fails,
            ' m_iLastError keeps the code Cmd_0 set.
            If (Me.Cmd_0(shtAddr) = False) Then
                Return False
            End If
            ' Cmd_0 returns True only once COM_CONNECTED is reached; the status is checked again
            ' all the same.
            If (m_iComPortStatus = COM_CONNECTED) Then
                ' The command is sent once after reconnecting; a second failure is only recorded,
                ' not retried.
                hService = HartDLL.BHDrv_DoCommand(m_hDrv, byCmd, HartDLL.DRV_WAIT, m_abyData(0), byReqLen, 0, m_Device_Connection(shtAddr).abyUniqueID(0))
                If (hService <> HartDLL.INVALID_SRV_HANDLE) Then
                    HartDLL.BHDrv_FetchConfirmation(hService, m_Device_Confirmation(shtAddr))
                    If (m_Device_Confirmation(shtAddr).byError = HartDLL.SRV_SUCCESSFUL) Then
                        If (m_Device_Confirmation(shtAddr).byDataLen >= byRequiredRspLen) Then
                            Return True
                        Else
                            m_iLastError = ERR_TOO_FEW_DATA_BYTES
                        End If
                    Else
                        m_iLastError = ERR_COMMUNICATION_ERROR
                    End If
                Else
                    m_iLastError = ERR_SERVICE_REJECTED
                End If
            End If
        End If

        ' Every failure path reaches this return; the cause is in m_iLastError.
        Return False
    End Function

End Class

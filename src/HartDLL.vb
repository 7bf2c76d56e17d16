Imports System.Runtime.InteropServices
''' <summary>
''' Holds only declarations for the native driver: constants, marshalled structures and Shared
''' P/Invoke entry points. The only instance member is the constructor, and it writes into Shared
''' state, so creating any HartDLL affects every caller in the process.
''' </summary>
Public Class HartDLL 'esta clase tiene todas las funciones DllImport de tipo Hart
#Region "Constants and Enumerations"
    ''' <summary>
    ''' BHDrv_OpenChannel returns this on failure; check for it before passing the handle to any
    ''' other BHDrv_ function.
    ''' </summary>
    Public Const INVALID_DRV_HANDLE As Integer = (-1)
    ''' <summary>
    ''' BHDrv_DoCommand and BHDrv_DoBurstCommand are declared to return UInteger, so a -1 from the
    ''' driver arrives as 4294967295 (&amp;HFFFFFFFF). Comparing that UInteger directly with this
    ''' Integer widens both to Long and never matches, so convert the result first.
    ''' </summary>
    Public Const INVALID_SRV_HANDLE As Integer = (-1)

    ''' <summary>
    ''' Driver booleans travel as integers. BHDrv_IsServiceCompleted returns a Byte that is compared
    ''' with these values.
    ''' </summary>
    Public Const T_TRUE As Integer = 1
    Public Const T_FALSE As Integer = 0
    ''' <summary>
    ''' These have the same numeric values as T_TRUE and T_FALSE, so the two pairs can be mixed
    ''' without conversion.
    ''' </summary>
    Public Const T_SET As Integer = 1
    Public Const T_CLEAR As Integer = 0

    ' Summary:SLAVE defines
    Public Const SLV_PRIM As Integer = 0
    Public Const SLV_SCND As Integer = 1

    ' Summary  :Default COM configuration defines
    Public Const CBR_1200 As Integer = 1200
    ''' <summary>
    ''' Each constant is the baud rate itself, not an index, so it goes straight into
    ''' T_strConfiguration.uiBaudrate.
    ''' </summary>
    Public Const CBR_2400 As Integer = 2400
    Public Const CBR_4800 As Integer = 4800
    Public Const CBR_9600 As Integer = 9600
    Public Const CBR_19200 As Integer = 19200
    Public Const CBR_38400 As Integer = 38400
    '
    'Service completion status values
    'these values can be returned by the BHDrv_IsServiceCompleted()


    ' Summary: Service already returned by FetchConfirmation() function
    Public Const SRV_EMPTY As Integer = &H0
    ' Summary:No device is irresponsive to the issued command(no response)


    Public Const SRV_NO_DEV_RESP As Integer = (&H1)
    ''' <summary>
    ''' Service status codes run from 0 to 5. SRV_EMPTY shares 0 with T_FALSE and SRV_NO_DEV_RESP
    ''' shares 1 with T_TRUE, so a raw result byte only means something together with the call that
    ''' produced it.
    ''' </summary>
    Public Const SRV_COMM_ERR As Integer = (&H2)


    ' Summary:Invalid driver handle
    Public Const SRV_INVALID_HANDLE As Integer = (&H3)


    ' Summary:Service is in progress
    Public Const SRV_IN_PROGRESS As Integer = (&H4)

    ''' <summary>
    ''' This is the only status in the set that reports a completed transaction with a result.
    ''' </summary>
    Public Const SRV_SUCCESSFUL As Integer = (&H5)


    ' -----------------------------------------------------------------
    ' Valid parameters for the third argument of the BHDrv_DoCommand()
    ' and BHDrv_DoBurstCommand function.
    ' -----------------------------------------------------------------

    ' Summary: Non blocking command

    Public Const DRV_NO_WAIT As Integer = (&H0)

    ' Summary: Blocking command

    Public Const DRV_WAIT As Integer = (&H1)


    'Summary:Valid parameter for the forth argument of the BHDrv_DoCommand()
    'and BHDrv_DoBurstCommand function.Defining the byte order for
    'passed two byte command parameter

    Public Const MSB_FIRST As Integer = (0)
    ''' <summary>
    ''' Passed as the byEndian byte of the Put and Pick helpers. For example, PutInt16 of &amp;H1234
    ''' at offset 0 writes 12 34 with MSB_FIRST and 34 12 with LSB_FIRST. HART data on the wire is
    ''' most significant byte first, so MSB_FIRST matches the protocol.
    ''' </summary>
    Public Const LSB_FIRST As Integer = (1)

    'Summary:This constant is valid as argument for the  BHDrv_Slave_SetMode()
    'function. This defines the slave output status.

    Public Const SLAVE_DISABLED As Integer = (0)
    ''' <summary>
    ''' Declared as Integer while BHDrv_Slave_SetMode takes a Byte, so pass it through CByte under
    ''' Option Strict.
    ''' </summary>
    Public Const SLAVE_ENABLED As Integer = (1)


    ' Summary:Valid argument if the HRT_GetResponseMessage() is called
    ' with ResponseCode = 0x40


    Public Const HRT_RSPCODE_CMD_NOT_IMPL As Integer = &H40

    ' ---------------------------------------------------------------------------
    'Summary:This structure contains the configuration of HART Channel
    'It is locked after the call of the BHDrv_OpenChannel() function
    '
    ' Automatic Retries
    '            - HART supports automatic retries in the event of a
    '              communication failure - when a receiver fails to message
    '              a request
    '               =1: device in primary address mode, 0: device in polling address mode


    <StructLayout(LayoutKind.Sequential)> _
    Public Structure T_strConfiguration
        ''' <summary>
        ''' Field order and types must match the native structure exactly, because Sequential layout
        ''' maps each field to a fixed offset. With default packing, uiBaudrate takes bytes 0-3, the
        ''' six byte fields take 4-9, the three UShorts take 10-15 and bySendJabberOctet takes 16,
        ''' and the whole structure pads to 20 bytes.
        ''' </summary>
        Dim uiBaudrate As UInteger           ' baudrate => CBR_1200, CBR_2400, CBR_4800, CBR_9600
        ' see also winbase.h
        Dim byNumPreambles As Byte           ' number of preambles


        Dim byNumRetries As Byte             ' Max. number of automatic retries in case there
        ' is a cmd error or BUSY response.
        ' HART spec: should be set to 0..2

        Dim byRetryIfBusy As Byte            ' Flag indicating whether automatic cmd retry should
        ' be done in case of a Busy-Response or not

        Dim byInitialMaster As Byte          ' not used
        Dim byAddressingMode As Byte         ' defines the addressing mode (polling or static) of the driver

        ''' <summary>
        ''' Keep this field even though it is unused. Removing it, or any other unused field, shifts
        ''' every later offset, and usAddTimeOut would no longer sit at byte 10.
        ''' </summary>
        Dim byDoNotUseRtsDtr As Byte         ' not used

        Dim usAddTimeOut As UShort           ' additional time-out value. Useful in case of long response time

        Dim usAddGapTime As UShort           ' additional gap time value. Useful in case of long gap between receiving two characters

        Dim usAddRtsOffDelay As UShort       ' not used

        Dim bySendJabberOctet As Byte        ' not used


    End Structure
    ' ---------------------------------------------------------------------------
    'Summary: This structure contains the confirmation information that can be
    'read by the FetchConfirmation() after the service is completed
    '
    'This structure contains the transaction results. These results can be read by
    'the FetchConfirmation() function.Before this function is called, the
    'IsServiceComplete() should return T_FALSE results, otherwise no transaction
    ' is taken place (Service fo a corresponding Service number has already
    ' been returned by the FetchConfirmation() function.


    <StructLayout(LayoutKind.Sequential)> _
    Public Structure T_strConfirmation
        ''' <summary>
        ''' With default packing, the six bytes from byCmd to bDeviceBursting take 0-5, sDuration
        ''' 6-7, uiAppKey 8-11, the reserved bytes 12-14, byDataLen 15 and aby_Data 16-79, 80 bytes
        ''' in all. Keep the order and the reserved fields, or the driver's bytes land in the wrong
        ''' members.
        ''' </summary>
        Dim byCmd As Byte            ' requested command number                 [0..255]
        Dim byResp_1 As Byte         ' HART response code
        Dim byResp_2 As Byte         ' HART device status
        Dim byError As Byte          ' error code


        Dim byUsedRetries As Byte    ' number of retries
        Dim bDeviceBursting As Byte
        ''' <summary>
        ''' A UShort holds at most 65535, so a duration here is limited to about 65.5 seconds.
        ''' </summary>
        Dim sDuration As UShort      ' duration in milliseconds
        ''' <summary>
        ''' Declared Integer here but passed to BHDrv_DoCommand as UInteger, so a key above
        ''' 2147483647 can only appear here as a negative number. For example, 3000000000 appears as
        ''' -1294967296.
        ''' </summary>
        Dim uiAppKey As Integer      ' Application key

        Dim byReserved1 As Byte
        Dim byReserved2 As Byte
        Dim byReserved3 As Byte


        ''' <summary>
        ''' Only aby_Data(0) to aby_Data(byDataLen - 1) hold response data. When byDataLen is 0
        ''' there is none.
        ''' </summary>
        Dim byDataLen As Byte        ' response data length
        ''' <summary>
        ''' The marshaller copies exactly 64 bytes. Before passing this structure ByRef, allocate
        ''' the array as New Byte(63) {}; an array with fewer elements makes marshalling throw.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=64)> Public aby_Data() As Byte 'HRT_MAX_CMD_DATA_LEN
    End Structure
    '-----------------------------------------------------------------------------------
    'This structure contains the connection information that can be read by
    'the BHDrv_FetchConnection(). This structure is filled with values
    'which are obtained during the connection handling. Because of
    'this the structure should be read after the connection is completed only
    'This is an connection handling structure and should be read after
    'the ConnectValue is returned by the driver. (on state RECEIVE_READY)


    <StructLayout(LayoutKind.Sequential)> _
    Public Structure T_strConnection
        ''' <summary>
        ''' All members are bytes, so there is no padding: sixteen single bytes at 0-15 and
        ''' abyUniqueID at 16-20, 21 bytes in all.
        ''' </summary>
        Dim byManuId As Byte             ' manufacturer ID
        Dim byDevId As Byte              ' device ID
        Dim byNumPreambles As Byte       ' number of preamles
        Dim byCmdRevNum As Byte          ' revision number (2, 3, 4, 5, ..., etc...)
        Dim bySpecRevCode As Byte        ' software revision code (format-> 3.2, 4.8)
        Dim bySwRev As Byte              ' active software revision
        Dim byHwRev As Byte              ' hardware revision
        Dim byHartFlags As Byte          ' flags
        Dim byError As Byte              ' error code
        Dim byResp_1 As Byte             ' HART response code
        Dim byResp_2 As Byte             ' HART device status
        Dim byUsedRetries As Byte        ' number of retries
        Dim bDeviceInBurstMode As Byte

        Dim byReserved1 As Byte
        Dim byReserved2 As Byte
        Dim byReserved3 As Byte


        ''' <summary>
        ''' The array must have exactly five elements. Allocate it as New Byte(4) {} before passing
        ''' the structure ByRef.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=5)> Public abyUniqueID() As Byte           ' unique identifier in BCD
    End Structure
    'Summary: This structure keeps data and its length together as one structure
    '
    <StructLayout(LayoutKind.Sequential)> _
    Public Structure T_strDataBuffer
        ''' <summary>
        ''' One length byte followed by 64 data bytes, 65 in all. Only the first byDataLen bytes of
        ''' aby_Data count.
        ''' </summary>
        Dim byDataLen As Byte            ' data length
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=64)> Public aby_Data() As Byte   'length defined as HRT_MAX_CMD_DATA_LEN
    End Structure
    ' -------------------------------------------------------------------
    'Summary:
    'This structure is used for data storage of driver to the DSP interface.
    'The used bytes from the data array depend on the frame data received.
    '
    ' ---------------------------------------------------------------------------
    <StructLayout(LayoutKind.Sequential)> _
    Public Structure T_strFrameData
        ''' <summary>
        ''' Microsecond counters in a UInteger wrap after 2^32 us, about 71.6 minutes. VB checks
        ''' integer overflow by default, so uiEndTime - uiStartTime throws OverflowException when
        ''' the counter wrapped between the two readings.
        ''' </summary>
        Dim uiStartTime As UInteger                            ' all times in [us]
        Dim uiEndTime As UInteger
        ''' <summary>
        ''' Number of valid bytes at the start of aby_Data, which holds at most 255.
        ''' </summary>
        Dim usLen As UShort                                    ' number of bytes in der received frame
        Dim byFrameStarted As Byte                             ' Preambles verified an STX is received
        Dim byGapTimeOut As Byte                               ' Gap timeout occurs => reception completed
        Dim byValidFrame As Byte                               ' This field is used internally only
        Dim byReceiveReady As Byte                             ' This field is used internally only
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=255)> Public aby_Data() As Byte

    End Structure

    ''' <summary>
    ''' Has no StructLayout attribute, and none of the declarations here pass it to the driver, so
    ''' it is an in-memory record. Its arrays and strings are reference types that start as Nothing,
    ''' so allocate each array before use. Copying the structure copies only the array references,
    ''' so both copies share the same calibration contents.
    ''' </summary>
    Structure T_strParam
        Dim OnlineFlag As Boolean
        Dim EEPROM() As Byte

        Dim strMessage As String
        Dim strTag As String
        Dim strDescriptor As String
        Dim strDateStr As String
        Dim lFinalAssemblyNumber As Int64

        Dim strAlert_Sel As String
        Dim strTrns_Fuct As String

        Dim strPV_Unit As String
        Dim fPV_Lower As Single
        Dim fPV_Upper As Single
        Dim fPV_Damp As Single

        Dim strWP As String
        Dim blAI_Ch As Boolean

        Dim bytMfr_ID As Byte
        Dim bytDev_ID As Byte
        Dim strDev_Long_Address As String
        Dim fPVCode As Single
        Dim fSVCode As Single

        Dim fPV As Single
        Dim fSV As Single
        Dim fPV_Linear_AD As Single
        Dim fPV_Current As Single
        Dim fPV_Percent As Single
        Dim strSV_Unit As String
        Dim strPV_SensSn As String
        Dim strPV_SensUnit As String
        Dim fPV_SensLower As Single
        Dim fPV_SensUpper As Single
        Dim fPV_SensMin As Single

        'calibration
        Dim TC_SP() As Single

        Dim TC_LT As Single
        Dim TC_LT_Padc() As Single
        Dim TC_LT_Padc_Back() As Single
        Dim TC_LT_Tadc() As Single

        Dim TC_MT As Single
        Dim TC_MT_Padc() As Single
        Dim TC_MT_Padc_Back() As Single
        Dim TC_MT_Tadc() As Single

        Dim TC_HT As Single
        Dim TC_HT_Padc() As Single
        Dim TC_HT_Padc_Back() As Single
        Dim TC_HT_Tadc() As Single

        Dim Mfr_Linear_Power As Byte
        Dim Mfr_Lin_SP() As Single
        Dim Mfr_Lin_Up() As Single
        Dim Mfr_Lin_Down() As Single

        Dim User_Linear_Power As Byte
        Dim User_Lin_SP() As Single
        Dim User_Lin_Up() As Single
        Dim User_Lin_Down() As Single

        Dim fUser_Linear_AD As Single
        Dim Cap_CH As Single
        Dim Cap_CL As Single
        Dim Cap_State As UInteger
        Dim strTemp_Type As String
        Dim fTempWireRes As Single
        Dim bytTempColdOnOff As Byte


    End Structure

    ''' <summary>
    ''' All members are bytes: twelve single bytes at 0-11, aucTagName at 12-19 and four bytes at
    ''' 20-23, 24 in all. The reserved members hold these offsets and must stay.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
    Public Structure T_strSlaveConfiguration
        Dim ucManufacturerID As Byte
        Dim ucDeviceID As Byte
        Dim ucNumPreambles As Byte
        Dim ucCmdSetRevision As Byte
        Dim ucTransmSpecRev As Byte
        Dim ucSoftwareRevision As Byte
        Dim ucHardwareRevision As Byte
        Dim ucReserved1 As Byte
        Dim ucDevNum0 As Byte
        Dim ucDevNum1 As Byte
        Dim ucDevNum2 As Byte
        Dim ucReserved2 As Byte
        ''' <summary>
        ''' The array must have exactly eight elements. Allocate it as New Byte(7) {} before passing
        ''' the structure ByRef.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=8)> Public aucTagName() As Byte
        Dim ucAddress As Byte
        Dim ucNumberOfPVs As Byte
        Dim ucReserved3 As Byte
        Dim ucReserved4 As Byte
    End Structure

    <StructLayout(LayoutKind.Sequential)> _
    Public Structure T_strSlaveDynamicValues
        ''' <summary>
        ''' With default packing, fPercent takes 0-3, fCurrent 4-7, the four unit-code bytes 8-11,
        ''' fPV1 to fPV4 12-27, then twelve flag and reserved bytes 28-39, 40 in all. The four unit
        ''' bytes fill exactly one 4-byte slot, so the Singles after them stay aligned without
        ''' padding. Inserting a byte there would push fPV1 to offset 16.
        ''' </summary>
        Dim fPercent As Single
        Dim fCurrent As Single
        Dim ucUnitCodePV1 As Byte
        Dim ucUnitCodePV2 As Byte
        Dim ucUnitCodePV3 As Byte
        Dim ucUnitCodePV4 As Byte
        Dim fPV1 As Single
        Dim fPV2 As Single
        Dim fPV3 As Single
        Dim fPV4 As Single
        Dim bDeviceMalfunction As Byte
        Dim bCfgChangedPrimMaster As Byte
        Dim bCfgChangedScndMaster As Byte
        Dim bColdStartPrimMaster As Byte
        Dim bColdStartScndMaster As Byte
        Dim bMoreStatusAvail As Byte
        Dim bLoopCurrentFixed As Byte
        Dim bLoopCurrentSaturated As Byte
        Dim bNonPrimVarOutLimits As Byte
        Dim bPrimVarOutLimits As Byte
        Dim ucReserved1 As Byte
        Dim ucReserved2 As Byte
    End Structure

    <StructLayout(LayoutKind.Sequential)> _
    Public Structure T_strSlaveRequest
        ''' <summary>
        ''' Four header bytes, then aucData at 4-67, 68 bytes in all. aucData needs exactly 64
        ''' elements, New Byte(63) {}, before the structure is passed ByRef.
        ''' </summary>
        Dim ucCommand As Byte
        Dim ucMasterType As Byte
        Dim ucDataLen As Byte
        Dim ucReserved As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=64)> Public aucData() As Byte
    End Structure

    <StructLayout(LayoutKind.Sequential)> _
    Public Structure T_strSlaveResponse
        ''' <summary>
        ''' Same size as T_strSlaveRequest, but the header differs: ucCmdResponse sits at offset 2
        ''' and ucDataLen at 3, while the request has ucDataLen at 2. Copy the header member by
        ''' member, not byte by byte.
        ''' </summary>
        Dim ucCommand As Byte
        Dim ucMasterType As Byte
        Dim ucCmdResponse As Byte
        Dim ucDataLen As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=64)> Public aucData() As Byte
    End Structure
#End Region
    ''' <summary>
    ''' Shared, so one buffer serves the whole process and every HartDLL instance. Nothing here
    ''' synchronises access to it.
    ''' </summary>
    Public Shared m_strFrameData As T_strFrameData

#Region "Driver Definitions"
    ' -----------------------------------------------------------------------------
    'Summary:This function opens a channel and returns a handle to the channel. This
    '       handle must be used as the parameter for other functions.
    '
    'Parameters:
    '        iChannel - [in] contains the logic number of the communication
    '        port. For instance 0 for COM1, 1 for COM2, ... etc.
    'Returns:
    '        The handle is returned on success. Otherwise INVALID_DRV_HANDLE
    '        is returned
    ' -----------------------------------------------------------------------------
    <DllImport("BaHartDrv71.dll", CharSet:=CharSet.Ansi)> _
    Public Shared Function BHDrv_OpenChannel(ByVal usComPort As UShort) As Integer

    End Function

    ' -----------------------------------------------------------------------------
    'Summary:This function closes the channel. If the associated handle is invalid
    '        or if the handle is already closed the series of error messages will be
    '        displayed.
    '
    'Parameters:
    ' hChannel - the handle to the logic channel which should be closed
    'Returns:
    '      -
    ' -----------------------------------------------------------------------------
    <DllImport("BaHartDrv71.dll", CharSet:=CharSet.Ansi)> _
    Public Shared Sub BHDrv_CloseChannel(ByVal hChannel As Integer)


    End Sub

    ' -----------------------------------------------------------------------------
    'Summary: This function reads a configuration of the COM port associated
    '         with the logical channel and stores it in the T_strConfiguration
    '         structure.
    '
    'Parameters:
    '     hChannel - [in] the handle to the logic channel

    '     strConfiguration - [in,out] pointer for the configuration which should


    ' -----------------------------------------------------------------------------
    <DllImport("BaHartDrv71.dll", CharSet:=CharSet.Ansi)> _
    Public Shared Sub BHDrv_GetConfiguration(ByVal hChannel As Integer, ByRef strConfiguration As T_strConfiguration)


    End Sub

    ' -----------------------------------------------------------------------------
    'Summary: This function sets the configuration of the COM port associated
    '         with the logical channel. This configuration is stored in the
    '         T_strConfiguration structure. Infact what is done here is it
    '         reopenes the COM port, so that it must be called prior to any
    '         HART transaction
    '
    'Parameters:
    '       hChannel - [in] contains the handle of the channel which a
    '                configuration has to be set for
    '       strConfiguration - [in.out] pointer for the configuration which
    '                should be set
    ' -----------------------------------------------------------------------------

    <DllImport("BaHartDrv71.dll", CharSet:=CharSet.Ansi)> _
    Public Shared Sub BHDrv_SetConfiguration(ByVal hChannel As Integer, ByRef strConfiguration As T_strConfiguration)


    End Sub

    ' ----------------------------------------------------------------------------
    'Summary: This function connects to the device by its Polling address.
    '              The channel must be opened by BHDrv_OpenChannel()
    '              prior this call. Fore the polling address information
    '              refer to the "BHDrv_ConnectByAddr" usage.
    '
    'Parameters:
    '       hChannel - [in] handle of the channel (see BHDrv_OpenChannel())
    '       byAddr - [in] polling address of the HART (0....63;255)
    '       byQOS - [in] quality of service (min. number of preambles, max.
    '            number of retires, retry even if BUSY is returned)
    '
    '       byNumRetries - [in] max. number of retries (0=no retry,
    '             1=one retry, 2= two retires)

    <DllImport("BaHartDrv71.dll", CharSet:=CharSet.Ansi)> _
    Public Shared Function BHDrv_ConnectByAddr(ByVal hChannel As Integer, ByVal byAddr As Byte, ByVal byQOS As Byte, _
                                               ByVal byNumRetries As Byte) As Integer

    End Function

    ' -----------------------------------------------------------------------------
    'Summary: This function connects to the device by its TAG name.
    '              The channel must be opened by BHDrv_OpenChannel() prio
    '               this call. Before calling this function, the driver should be
    '               passing through sequence of connection handling, (BST, Command 11, 21, 22)

    'Parameters:
    '       hChannel - [in] handle of the channel (see BHDrv_OpenChannel())
    '       pTagName - [in] specifies the TAG name of the device to be
    '              you want to connect on.
    '       byQOS - [in] quality of service (min. number of preambles, max.
    '            number of retires, retry even if BUSY is returned)
    '       iNumRetries - [in] max. number of retries (0=no retry, 1=one retry,
    '            2= two retires)
    'NOTE:
    '    The TAG name is tring identification and consists of 8 characters.
    '
    ' -----------------------------------------------------------------------------

    <DllImport("BaHartDrv71.dll", CharSet:=CharSet.Ansi)> _
    Public Shared Function BHDrv_ConnectByTagName(ByVal hChannel As Integer, ByVal byTagName As Byte(), ByVal byQOS As Byte, _
                                                  ByVal byNumRetries As Byte) As Integer


    End Function

    ' -----------------------------------------------------------------------------
    'Summary: This function connects to the HART device using its Unique Identifier.
    '               So, it is necassery to call this function in the state of receive
    '               ready.
    'Parameters:
    '       hChannel - [in] handle of the channel (see BHDrv_OpenChannel())
    '       pUniqueID - [in] specifies the Unique Address of the device to be
    '             you want to connect on.
    '       byQOS - [in] quality of service (min. number of preambles, max.
    '            number of retires, retry even if BUSY is returned)
    '       iNumRetries - [in] max. number of retries (0=no retry, 1=one retry,
    '            2= two retires)
    ' -----------------------------------------------------------------------------
    <DllImport("BaHartDrv71.dll", CharSet:=CharSet.Ansi)> _
    Public Shared Function BHDrv_ConnectByUniqueID(ByVal hChannel As Integer, ByVal byUniqueID As Byte(), ByVal byQOS As Byte, _
                                                   ByVal byNumRetries As Byte) As Integer


    End Function

    ' -----------------------------------------------------------------------------
    'Summary:Provides access to the connection information established after the HART
    '        connection
    'Parameters:
    ' hService - This is the handle obtained before by calling
    '        the BHDrv_ConnectByAddr(),BHDrv_ConnectByUniqueID(),BHDrv_ConnectByTagName() functions
    ' strConnection - [out] pointer to the structure where the
    '   connection information should be stored
    'NOTE:
    '       This function must be called after the request of connection
    ' -----------------------------------------------------------------------------
    <DllImport("BaHartDrv71.dll", CharSet:=CharSet.Ansi)> _
    Public Shared Sub BHDrv_FetchConnection(ByVal hService As Integer, ByRef strConnection As T_strConnection)


    End Sub

    ' -----------------------------------------------------------------------------
    ' Summary:This function issues a standard HART command for the device connected
    ' previously using the BHDrv_ConnectXXX() function. This function can be blocking
    ' and non-blocking.
    '
    'Parameters:
    ' hChannel - The handle to the logic channel
    ' byCmd - [in] contains the command number which should be issued.
    '       [0...255]
    ' byQOS - [in] service quality of service (min. number of preambles, max.
    '           number of retires, retry even if BUSY is returned)

    ' pbyData - [in] pointer to the data used in commands.
    ' byLen - [in] number of data bytes in data buffer pby_Data
    ' uiAppKey - [in] application key  none, used only to find it in the confirmation structure
    'RETURNS:
    'The service number is returned on success, otherwise INVALID_SRV_HANDLE
    'is returned if sending of a command is not possible (the channel is closed,
    'device is connecting or disconnecting).
    'SERVICE NUMBER
    'The service number must be preserved in case of nonblocking commands because
    'it is returned only ONCE. It is also possible to verify if the service is
    'completed by BHDrv_IsServiceCompleted(). While servicing command and receiving
    ' response, BHDrv_IsCompleted() will return T_TRUE. When service has been
    ' completed then BHDrv_FetchConfirmation() can be called.
    '
    ' -----------------------------------------------------------------------------
    <DllImport("BaHartDrv71.dll", CharSet:=CharSet.Ansi)> _
    Public Shared Function BHDrv_DoCommand(ByVal hChannel As Integer, ByVal byCmd As Byte, ByVal byQOS As Byte, ByRef pbyData As Byte, _
                                            ByVal byLen As Byte, ByVal uiAppKey As UInteger, ByRef byUniqueID As Byte) As UInteger

    End Function

    ' -----------------------------------------------------------------------------
    'Summary:This function issues a command for the open logical channel. This
    '        function can be blocking and non-blocking.
    '
    'Parameters:
    '   hChannel - [in] Handle of the open channel
    '   byCommand - [in] command number [0..255]
    '   pbyData - [in] pointer to the data buffer or NULL in case of
    '          no data
    '   byLen - [in] number of data bytes in the array pby_Data
    '   bBlockingCommand - [in] service flag (T_TRUE - blocking command,
    '          T_FALSE - non-blocking command)
    '   uiAppKey - [in] application key

    'Returns:
    '   The service number is returned on success, otherwise INVALID_SRV_HANDLE

    'SERVICE NUMBER:
    '    The service number must be preserved in case of nonblocking commands because
    '    it is returned only ONCE.
    ' -----------------------------------------------------------------------------
    <DllImport("BaHartDrv71.dll", CharSet:=CharSet.Ansi)> _
    Public Shared Function BHDrv_DoBurstCommand(ByVal hChannel As Integer, ByVal byCmd As Byte, ByRef pbyData As Byte, ByVal byLen As Byte, ByVal uiAppKey As UInteger, ByRef byUniqueID As Byte) As UInteger

    End Function

    ' -----------------------------------------------------------------------------
    'Summary: This function detects if a command has been issued.This function is
    '             usefull, when a non-blocking functions are used (hBlocking == k_false)
    'Parameters:
    '     hService - [in] service number, which is returned only one time, the value
    '            obtained by BHDrv_DoCommand() or BHDrv_DoBurstCommand()
    'Returns:
    '     T_TRUE - the service number is valid, service ist still in progress
    '     T_FALSE - service with such number was completed or there is no service
    '          with this number anymore
    'NOTE:
    '    This functions should be called only when a non-blocking command
    '    is invoked (hBlocking = k_false)
    ' -----------------------------------------------------------------------------
    <DllImport("BaHartDrv71.dll", CharSet:=CharSet.Ansi)> _
    Public Shared Function BHDrv_IsServiceCompleted(ByVal hService As Integer) As Byte

    End Function

    ' -----------------------------------------------------------------------------
    'Summary: This function provides access to the  command information after the
    '         command is completed. Before calling this function, the command state
    '         need to be polled to see if it has been completed.
    'Parameters:
    '           hChannel - [in] handle to the open channels, returned by BHDrv_OpenChannel()
    '                strConfirmation - [out] pointer to structure, in which results of
    '           command should be stored
    ' Returns
    '           strConfirmation - pointer to structure, in which results of command should be stored
    '                otherwise INVALID_SRV_HANDLE is returned.
    ' NOTES:
    '     When FetchConfirmation() returns data successfully for a given service
    '     number, the service number is erased. An attempt to FetchConfirmation()
    '     for a service number which is alredy returned would result in an error.
    ' -----------------------------------------------------------------------------
    <DllImport("BaHartDrv71.dll", CharSet:=CharSet.Ansi)> _
    Public Shared Sub BHDrv_FetchConfirmation(ByVal hService As Integer, ByRef strConfirmation As T_strConfirmation)


    End Sub

#End Region

#Region "Utility Definitions"
    ' -----------------------------------------------------------------------------
    'This fcn. put one 8 bits value to the byt ale


    <DllImport("BaHartDrv71.dll", CharSet:=CharSet.Ansi)> _
    Public Shared Sub BHDrv_PutInt8(ByVal byData As Byte, ByVal byOffs As Byte, ByRef pbyData As Byte)


    End Sub

    ' -----------------------------------------------------------------------------
    'This fcn. put one 16 bits value to the byte ale


    <DllImport("BaHartDrv71.dll", CharSet:=CharSet.Ansi)> _
    Public Shared Sub BHDrv_PutInt16(ByVal usData As UShort, ByVal byOffs As Byte, ByRef pbyData As Byte, ByVal byEndian As Byte)


    End Sub

    ' ------------------------------------------------------------------------


    <DllImport("BaHartDrv71.dll", CharSet:=CharSet.Ansi)> _
    Public Shared Sub BHDrv_PutInt24(ByVal uiData As UInteger, ByVal byOffs As Byte, ByRef pbyData As Byte, ByVal byEndian As Byte)


    End Sub

    ' -----------------------------------------------------------------------------
    'This fcn. put one 32 bits value to the byte ale


    <DllImport("BaHartDrv71.dll", CharSet:=CharSet.Ansi)> _
    Public Shared Sub BHDrv_PutInt32(ByVal uiData As UInteger, ByVal byOffs As Byte, ByRef pbyData As Byte, ByVal byEndian As Byte)

    End Sub

    ' -----------------------------------------------------------------------------


    <DllImport("BaHartDrv71.dll", CharSet:=CharSet.Ansi)> _
    Public Shared Sub BHDrv_PutFloat(ByVal fData As Single, ByVal byOffs As Byte, ByRef pbyData As Byte, ByVal byEndian As Byte)

    End Sub

    ' -----------------------------------------------------------------------------


    <DllImport("BaHartDrv71.dll", CharSet:=CharSet.Ansi)> _
    Public Shared Sub BHDrv_PutPackedASCII(ByVal sb As Text.StringBuilder, ByVal byLen As Byte, ByVal byOffs As Byte, ByRef pbyData As Byte)

    End Sub

    ' -----------------------------------------------------------------------------


    <DllImport("BaHartDrv71.dll", CharSet:=CharSet.Ansi)> _
    Public Shared Sub BHDrv_PutOctets(ByRef pbySrcData As Byte, ByVal byLen As Byte, ByVal byOffs As Byte, ByRef pbyDstData As Byte)

    End Sub

    ' -----------------------------------------------------------------------------


    <DllImport("BaHartDrv71.dll", CharSet:=CharSet.Ansi)> _
    Public Shared Sub BHDrv_PutString(ByVal sb As Text.StringBuilder, ByVal byLen As Byte, ByVal byOffs As Byte, ByRef pbyData As Byte)

    End Sub

    ' -----------------------------------------------------------------------------
    ' Returns:
    '   this fcn. returns one 8 bits value from the byte ale


    <DllImport("BaHartDrv71.dll", CharSet:=CharSet.Ansi)> _
    Public Shared Function BHDrv_PickInt8(ByVal byOffs As Byte, ByRef pbyData As Byte) As Byte

    End Function

    ' -----------------------------------------------------------------------------
    '  Returns:
    '   this fcn. returns one 16 bits value from the Byte ale


    <DllImport("BaHartDrv71.dll", CharSet:=CharSet.Ansi)> _
    Public Shared Function BHDrv_PickInt16(ByVal byOffs As Byte, ByRef pbyData As Byte, ByVal byEndian As Byte) As UShort

    End Function

    ' -----------------------------------------------------------------------------
    '  Returns:
    '       this function returns one 24 bits value from the byte ale


    <DllImport("BaHartDrv71.dll", CharSet:=CharSet.Ansi)> _
    Public Shared Function BHDrv_PickInt24(ByVal byOffs As Byte, ByRef pbyData As Byte, ByVal byEndian As Byte) As UInteger


    End Function

    ' -----------------------------------------------------------------------------
    '  Returns:
    '      this function returns one 32 bits value from the byte ale


    <DllImport("BaHartDrv71.dll", CharSet:=CharSet.Ansi)> _
    Public Shared Function BHDrv_PickInt32(ByVal byOffs As Byte, ByRef pbyData As Byte, ByVal byEndian As Byte) As UInteger

    End Function

    ' -----------------------------------------------------------------------------
    '  Returns:
    '       this function returns a single float value from the byte ale


    <DllImport("BaHartDrv71.dll", CharSet:=CharSet.Ansi)> _
    Public Shared Function BHDrv_PickFloat(ByVal byOffs As Byte, ByRef pbyData As Byte, ByVal byEndian As Byte) As Single

    End Function

    ' -----------------------------------------------------------------------------


    <DllImport("BaHartDrv71.dll", CharSet:=CharSet.Ansi)> _
    Public Shared Sub BHDrv_PickPackedASCII(ByVal sb As Text.StringBuilder, ByVal byLen As Byte, ByVal byOffs As Byte, ByRef pbyData As Byte)

    End Sub

    ' -----------------------------------------------------------------------------


    <DllImport("BaHartDrv71.dll", CharSet:=CharSet.Ansi)> _
    Public Shared Sub BHDrv_PickOctets(ByRef pbyDstData As Byte, ByVal byLen As Byte, ByVal byOffs As Byte, ByRef pbySrcData As Byte)

    End Sub
    ' -----------------------------------------------------------------------------


    <DllImport("BaHartDrv71.dll", CharSet:=CharSet.Ansi)> _
    Public Shared Sub BHDrv_PickString(ByVal sb As Text.StringBuilder, ByVal byLen As Byte, ByVal byOffs As Byte, ByRef pbyData As Byte)

    End Sub

#End Region

#Region "Slave Definitions"


    ' -----------------------------------------------------------------------------
    ' Summary:This function reads the operational mode of the logical channel.


    <DllImport("BaHartDrv71.dll", CharSet:=CharSet.Ansi)> _
    Public Shared Function BHDrv_Slave_GetMode(ByVal hChannel As Integer) As Byte

    End Function


    ' -----------------------------------------------------------------------------
    'Summary:This function is used to set the Operational Mode
    '
    'Parameters:
    '       hChannel - [in] handle to the open channel, returned by
    '         BHDrv_OpenChannel()
    '       byMode - [in] one of possible operational Modes has to be set:
    '  => The Operational Mode changes to COMMUNICATOR_MASTER  after BHDrv_OpenChannel()
    '    is called


    <DllImport("BaHartDrv71.dll", CharSet:=CharSet.Ansi)> _
    Public Shared Sub BHDrv_Slave_SetMode(ByVal hChannel As Integer, ByVal ucMode As Byte)

    End Sub

    ' -----------------------------------------------------------------------------
    'Summary:This function returns the configuration information set by the
    '        driver or master (configuration information will be stored internally).
    '
    'Parameters:
    '   hChannel - handle to the open channel, returned by BHDrv_OpenChannel()
    '   ptConfigInfo - [in] pointer to the structure, where the configuration
    '      information should be stored
    ' -----------------------------------------------------------------------------


    <DllImport("BaHartDrv71.dll", CharSet:=CharSet.Ansi)> _
    Public Shared Sub BHDrv_Slave_GetConfiguration(ByVal hChannel As Integer, ByRef rstrSlaveConfiguration As T_strSlaveConfiguration)

    End Sub

    ' -----------------------------------------------------------------------------

    'Summary: This function configures the slave before starting the operation
    '         as a slave
    '
    'Parameters:
    '       hChannel - [in] handle to the open channel, returned by BHDrv_OpenChannel()
    '       ptConfigInfo - [in] pointer to the structure, where the configuration
    '           information is provided
    '
    'NOTES:
    '       The slave configuration information is stored internally in the driver.
    '


    <DllImport("BaHartDrv71.dll", CharSet:=CharSet.Ansi)> _
    Public Shared Sub BHDrv_Slave_SetConfiguration(ByVal hChannel As Integer, ByRef rstrSlaveConfiguration As T_strSlaveConfiguration)

    End Sub


    ' -----------------------------------------------------------------------------
    'Summary:This function is used to read the slave dynamic and device variables.
    'hChannel is the Handle of the open channel (returned from DspInterface_Open())
    ' ptSlaveConfig is a pointer to the slave structure
    'RETURNS nothing.
    'The best scenario is if this function will be called in response to the interrupt generated
    'by the HART device interface.
    ' -----------------------------------------------------------------------------

    <DllImport("BaHartDrv71.dll", CharSet:=CharSet.Ansi)> _
    Public Shared Sub BHDrv_Slave_GetDynValues(ByVal hChannel As Integer, ByRef rstrSlaveDynamicValues As T_strSlaveDynamicValues)

    End Sub

    ' -----------------------------------------------------------------------------
    'Summary:This function is used to set the slave dynamics and device variables.
    'hChannel is the handle of the open channel (returned from DspInterface_Open())
    'ptSlaveDynamic is a pointer to the dynamic parameters
    '
    'NOTES
    ' this function must be used to set the device variables
    ' and respond to the command 1,2,3   - when driver is in slave mode.
    ' -----------------------------------------------------------------------------


    <DllImport("BaHartDrv71.dll", CharSet:=CharSet.Ansi)> _
    Public Shared Sub BHDrv_Slave_SetDynValues(ByVal hChannel As Integer, ByRef rstrSlaveDynamicValues As T_strSlaveDynamicValues)

    End Sub

    ' -----------------------------------------------------------------------------
    'Summary: This function is used to poll the master is there a request


    <DllImport("BaHartDrv71.dll", CharSet:=CharSet.Ansi)> _
    Public Shared Function BHDrv_Slave_PollForRequests(ByVal hChannel As Integer, ByRef rstrSlaveRequest As T_strSlaveRequest) As Byte

    End Function

    ' -----------------------------------------------------------------------------
    'Summary: This function is used to put the response by the slave to the
    '         commands received from the master
    'Parameters:
    'hChannel is the handle of the open channel (returned from DspInterface_Open())
    'ptPutResponse is a pointer to the structures where response data is stored
    'NOTES:
    'Here is defined a set of commands which driver can handle in the slave mode.
    'These commands are: 0,1,2,3 and 11.
    'This function is used to write a slave response to the function BHDrv_Slave_PollForRequests().
    '
    ' -----------------------------------------------------------------------------

    <DllImport("BaHartDrv71.dll", CharSet:=CharSet.Ansi)> _
    Public Shared Sub BHDrv_Slave_PutResponse(ByVal hChannel As Integer, ByRef rstrSlaveResponse As T_strSlaveResponse)

    End Sub

#End Region

#Region "Version independend Definitions"

    ''' <summary>
    ''' With CharSet.Ansi, each StringBuilder is passed as a single-byte character buffer whose size
    ''' comes from its Capacity.
    ''' </summary>
    <DllImport("BaHartDrv71.dll", CharSet:=CharSet.Ansi)> _
    Public Shared Sub BHDrv_ValidateLicense(ByVal sbUserName As Text.StringBuilder, ByVal sbLicense As Text.StringBuilder)

    End Sub

#End Region

    ''' <summary>
    ''' Runs on every New HartDLL and replaces the Shared m_strFrameData.aby_Data, discarding
    ''' whatever the previous array held.
    ''' </summary>
    Sub New()
        ' New Byte(512) creates 513 elements, since VB takes the upper bound rather than a count.
        m_strFrameData.aby_Data = New Byte(512) {}
    End Sub
End Class

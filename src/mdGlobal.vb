''' <summary>
''' Holds program-wide state shared by the forms and the HART communication code: per-device HART
''' arrays, the controller state in PressControls, the unit name table and the CCom instance in
''' m_cHartComms. Its helpers update the main window's status label and progress bar. They also
''' parse COM port names, copy Single values into and out of byte arrays in either byte order, and
''' queue a controller setpoint. m_cHartComms must be assigned before Comm_Connect or
''' HandleComPortStatus runs, because both dereference it.
''' </summary>
Module mdGlobal
    ''' <summary>
    ''' Upper bound 15 gives 16 slots per array, indexes 0 to 15.
    ''' </summary>
    Public m_Device_Connection(15) As HartDLL.T_strConnection
    Public m_Device_Confirmation(15) As HartDLL.T_strConfirmation
    Public m_Device_Param(15) As HartDLL.T_strParam

    Public PressControls As t_Contr
    <Flags>
    Public Enum JALLEREN_MFR_TYPE
        MFR_ID = 0
        TEMP = MFR_ID + 1
        CAP = TEMP + 1
        SI = CAP + 1
        HP = SI + 1
        MV = HP + 1
    End Enum
    <Flags>
    Public Enum PRESS_EEPROM
        ''' <summary>
        ''' Some members share a value: POWER_USER and ZERO_AD are both 72, and OUT_FUNCTION and
        ''' SI_GAIN are both 207, so converting 72 or 207 back to a name cannot tell them apart.
        ''' </summary>
        DAMP = 0
        DENSITY = 4
        ZERO = 8
        SPAN = 12
        ZERO_OFFSET = 16
        SN = 20
        POWER_MFR = 23
        POWER_USER = 72
        TEMP_COEFF = 24
        TK0 = 36
        TK1 = 48
        TK2 = 60
        TK3 = 240
        TK4 = 252
        ZERO_AD = 72
        USER_LINEAR_FLAG = 73
        MFR_LINEAR_COEFF = 76
        USER_LINEAR_COEFF = 136
        SENSOR_LOW = 197
        SENSOR_HIGH = 201
        PV_UNIT = 205
        DISP_POINT = 206
        OUT_FUNCTION = 207
        SI_GAIN = 207
        WRITE_PROTECTION = 224
        User_LINEAR_Zero = 229
        User_LINEAR_Span = 233
    End Enum

    <Flags>
    Public Enum Backup_Recovery
        ''' <summary>
        ''' The two values are bitwise complements of each other: &amp;H5A Xor &amp;HFF = &amp;HA5.
        ''' </summary>
        Backup = &H5A
        Recovery = &HA5
    End Enum
    ''' <summary>
    ''' Shared through PressControls; Controls_Pressure_Set fills fNextPress and Opt_Code from the
    ''' two controller flags.
    ''' </summary>
    Public Structure t_Contr
        Public c7250xi As Boolean
        Public cPPC4E As Boolean
        Public fPress As Single
        Public fDP As Single
        Public fNextPress As Single
        Public sUnit As String
        Public sConMode As String
        Public sSensMode As String
        Public bStable As Boolean
        Public cntStable As Integer
        Public CommFlag As Boolean
        Public fAutoSpan As Single
        Public fAutoSpanUnit As String
        Public bRcvFinished As Boolean
        Public Opt_Code As Byte
    End Structure

    ''' <summary>
    ''' 29 names, indexed from 0 (inH2O) to 28 (kohms).
    ''' </summary>
    Public UseUnitStr() As String = {"inH2O", "inHg", "ftH2O", "mmH2O", "mmHg", "psi", "bar", "mbar", "g_sqcm", "kg_sqcm", "Pa", "kPa", "torr", "atm", "MPa", "M", "℃", "℉", "R", "K", "mV", "ohms", "mA", "m", "in", "cm", "mm", "%", "kohms"}
    Public m_cHartComms As CCom = Nothing
    Public m_iPreviousLastError As Integer = -1
    Public Const PPC4EX_WAIT As Integer = 30

    ''' <summary>
    ''' Strips "COM" and parses the rest, so "COM3" gives 3. Any other leftover text throws
    ''' FormatException, and a number above 65535 throws OverflowException.
    ''' </summary>
    Public Function PortName_To_Num(ByVal PortName As String) As UInt16
        Return UInt16.Parse(PortName.Replace("COM", ""))
    End Function

    Private Sub ClearLastError()
        ' &HFFFFFFFF is an Integer literal equal to -1, so this restores the field's initial
        ' value.
        m_iPreviousLastError = &HFFFFFFFF
        frmMain.lbLastError.Text = "Working..."
    End Sub

    Public Sub HandleComPortStatus()
        ' m_cHartComms starts as Nothing and must be assigned before this call. On a worker thread
        ' (Cmd_0 reconnecting) frmMain would be a new, hidden window of that thread, so the shown
        ' main window is told on its own thread.
        Dim frm As frmMain = Application.OpenForms.OfType(Of frmMain)().FirstOrDefault()
        If frm IsNot Nothing AndAlso frm.InvokeRequired Then
            frm.BeginInvoke(New MethodInvoker(AddressOf HandleComPortStatus))
            Return
        End If
        frmMain.lbComPortStatus.Text = m_cHartComms.GetComPortStatusText
    End Sub

    ''' <summary>
    ''' Sets the port on the shared CCom first, so the label refresh that follows shows the new
    ''' port.
    ''' </summary>
    Public Sub Comm_Connect(ByVal port As UInt16)
        m_cHartComms.ComPort = port
        Call HandleComPortStatus()
    End Sub

    Public Sub Disp_Percent(ByVal per As UInt16, ByVal max As UInt16)
        Try
            ' Maximum is set before Value so the new value falls within range. If per still
            ' exceeds max, the exception is swallowed and the bar keeps its previous Value.
            frmMain.ToolStripProgressBar1.Maximum = max
            frmMain.ToolStripProgressBar1.Value = per
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Copies the four bytes of sng in the machine's own order to eep(startIndex) through
    ''' eep(startIndex+3); BytesToFloat reads them back.
    ''' </summary>
    Public Sub FloatToBytes(ByVal sng As Single, ByVal eep() As Byte, ByVal startIndex As UInt16)
        Dim bytes() As Byte = BitConverter.GetBytes(sng)
        eep(startIndex) = bytes(0)
        eep(startIndex + 1) = bytes(1)
        eep(startIndex + 2) = bytes(2)
        eep(startIndex + 3) = bytes(3)
    End Sub

    ''' <summary>
    ''' Writes the bytes in the reverse of FloatToBytes' order. On a little-endian host 1.0 becomes
    ''' 3F 80 00 00, most significant byte first.
    ''' </summary>
    Public Sub SingleToBytes(ByVal sng As Single, ByVal eep() As Byte, ByVal startIndex As UInt16)
        Dim bytes() As Byte = BitConverter.GetBytes(sng)
        eep(startIndex) = bytes(3)
        eep(startIndex + 1) = bytes(2)
        eep(startIndex + 2) = bytes(1)
        eep(startIndex + 3) = bytes(0)
    End Sub

    ''' <summary>
    ''' Reads four bytes in the machine's order, so it matches FloatToBytes and not SingleToBytes.
    ''' </summary>
    Public Function BytesToFloat(ByVal eep() As Byte, ByVal eep_index As UInt16) As Single
        Return BitConverter.ToSingle(eep, eep_index)
    End Function

    ''' <summary>
    ''' Sets Opt_Code to 4 when either controller flag is set; with neither flag only fNextPress
    ''' changes.
    ''' </summary>
    Public Sub Controls_Pressure_Set(ByVal fp As Single)
        PressControls.fNextPress = fp
        If PressControls.cPPC4E Then
            PressControls.Opt_Code = 4
        End If
        If PressControls.c7250xi Then
            PressControls.Opt_Code = 4
        End If
    End Sub
End Module

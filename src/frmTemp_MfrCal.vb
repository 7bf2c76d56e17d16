' Runs a per-device calibration form that pairs raw codes read from a HART temperature transmitter
' with known standard inputs across five ranges, fits coefficients to them and writes those
' coefficients back to the device. On load a BackgroundWorker loop keeps handing this form to
' m_cHartComms.TempReadCodeInWrkThread, and Disp_ADC shows the latest code in lbAD. Read buttons
' copy that code into a 5×5 grid of text boxes. Row N is one range (400ohms, 4000ohms, 80mV,
' 800mV, 冷端) and column N is one standard point. Downloads need every box of a row filled, and the
' loop stops only once chkScan is cleared on closing.
Imports System.ComponentModel
Public Class frmTemp_MfrCal
    ''' <summary>
    ''' Device address used in every HART command on this form, taken from the form's Tag when it
    ''' loads.
    ''' </summary>
    Dim CurrAddress As Byte
    ''' <summary>
    ''' Created in code and never placed on the form, so it acts only as the run/stop flag for the
    ''' scan loop.
    ''' </summary>
    Dim chkScan As New CheckBox
    Private Sub frmTempMfrCal_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        frmMain.Enable_Opt()
    End Sub
    Private Sub frmTempMfrCal_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Clearing the flag stops wkScan_RunWorkerCompleted from restarting the worker, so the
        ' read loop ends after its current pass.
        chkScan.Checked = False
    End Sub
    Private Sub Disable_Operation()
        GroupBox1.Enabled = False
        GroupBox2.Enabled = False
        GroupBox3.Enabled = False
    End Sub
    Private Sub Enable_Operation()
        GroupBox1.Enabled = True
        GroupBox2.Enabled = True
        GroupBox3.Enabled = True
    End Sub
    Private Sub frmTempMfrCal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        frmMain.Disable_Opt()
        ' Tag is converted implicitly to Byte, so the opener must set it to a value from 0 to 255
        ' before the form loads.
        CurrAddress = Me.Tag
        ' The flag must be set before the first run, because each completion restarts the worker
        ' only while it is checked.
        chkScan.Checked = True
        wkScan.RunWorkerAsync()
    End Sub
   
    ''' <summary>
    ''' Restores the base colours: row labels gray and each standard-point column (header, five
    ''' boxes and its read button) in its own colour, so a previous row highlight is cleared.
    ''' </summary>
    Sub Hart_Temp_Reset_Color()
            lbTP1.BackColor = Color.LightGray
            lbTP2.BackColor = Color.LightGray
            lbTP3.BackColor = Color.LightGray
            lbTP4.BackColor = Color.LightGray
            lbTP5.BackColor = Color.LightGray
            lbST1.BackColor = Color.Wheat
            txt11.BackColor = Color.Wheat
            txt21.BackColor = Color.Wheat
            txt31.BackColor = Color.Wheat
            txt41.BackColor = Color.Wheat
            txt51.BackColor = Color.Wheat
            btRd1.BackColor = Color.Wheat
            lbST2.BackColor = Color.PaleTurquoise
            txt12.BackColor = Color.PaleTurquoise
            txt22.BackColor = Color.PaleTurquoise
            txt32.BackColor = Color.PaleTurquoise
            txt42.BackColor = Color.PaleTurquoise
            txt52.BackColor = Color.PaleTurquoise
            btRd2.BackColor = Color.PaleTurquoise
            lbST3.BackColor = Color.LightSalmon
            txt13.BackColor = Color.LightSalmon
            txt23.BackColor = Color.LightSalmon
            txt33.BackColor = Color.LightSalmon
            txt43.BackColor = Color.LightSalmon
            txt53.BackColor = Color.LightSalmon
            btRd3.BackColor = Color.LightSalmon
            lbST4.BackColor = Color.LightSteelBlue
            txt14.BackColor = Color.LightSteelBlue
            txt24.BackColor = Color.LightSteelBlue
            txt34.BackColor = Color.LightSteelBlue
            txt44.BackColor = Color.LightSteelBlue
            txt54.BackColor = Color.LightSteelBlue
            btRd4.BackColor = Color.LightSteelBlue
            lbST5.BackColor = Color.Pink
            txt15.BackColor = Color.Pink
            txt25.BackColor = Color.Pink
            txt35.BackColor = Color.Pink
            txt45.BackColor = Color.Pink
            txt55.BackColor = Color.Pink
            btRd5.BackColor = Color.Pink
    End Sub
    ''' <summary>
    ''' Switches the device to the range chosen in cbType, then reads back the range it reports, and
    ''' only when both commands succeed updates the reported-range label, row highlight and standard
    ''' labels.
    ''' </summary>
    Private Sub ReSet_Type()
            Dim lType As Byte
            Call Hart_Temp_Reset_Color()
            ' Panel1 is disabled for the two commands so no other action can start midway.
            Panel1.Enabled = False
            lType = m_cHartComms.Get_Temp_SensorType_Code(cbType.Text)
            ' Progress is shown as step 1 of 2 before Cmd_128_T and 2 of 2 before Cmd_131_T, and
            ' cleared with 0 at the end whether or not either command failed.
            Call Disp_Percent(1, 2)
            If m_cHartComms.Cmd_128_T(CurrAddress, lType) = True Then
                Call Disp_Percent(2, 2)
                If m_cHartComms.Cmd_131_T(CurrAddress) = True Then
                    ' lbDispST takes the device's own answer, not the combo text, and Disp_ADC
                    ' compares the two before it shows a code.
                    lbDispST.Text = m_Device_Param(CurrAddress).strTemp_Type
                    Call Hart_Temp_Set_Rows_Color(cbType.Text)
                    Call Hart_Temp_Set_Stand_Value(cbType.Text)
                End If
            End If
            Call Disp_Percent(0, 2)
            Panel1.Enabled = True
    End Sub

    ''' <summary>
    ''' Highlights in LawnGreen the row label and five boxes of the range named by stype, and leaves
    ''' every row in base colours if stype matches none.
    ''' </summary>
    Sub Hart_Temp_Set_Rows_Color(ByVal stype As String)
        Call Hart_Temp_Reset_Color()
        Select Case stype
            Case "400ohms"
                lbTP1.BackColor = Color.LawnGreen
                txt11.BackColor = Color.LawnGreen
                txt12.BackColor = Color.LawnGreen
                txt13.BackColor = Color.LawnGreen
                txt14.BackColor = Color.LawnGreen
                txt15.BackColor = Color.LawnGreen
            Case "4000ohms"
                lbTP2.BackColor = Color.LawnGreen
                txt21.BackColor = Color.LawnGreen
                txt22.BackColor = Color.LawnGreen
                txt23.BackColor = Color.LawnGreen
                txt24.BackColor = Color.LawnGreen
                txt25.BackColor = Color.LawnGreen
            Case "80mV"
                lbTP3.BackColor = Color.LawnGreen
                txt31.BackColor = Color.LawnGreen
                txt32.BackColor = Color.LawnGreen
                txt33.BackColor = Color.LawnGreen
                txt34.BackColor = Color.LawnGreen
                txt35.BackColor = Color.LawnGreen
            Case "800mV"
                lbTP4.BackColor = Color.LawnGreen
                txt41.BackColor = Color.LawnGreen
                txt42.BackColor = Color.LawnGreen
                txt43.BackColor = Color.LawnGreen
                txt44.BackColor = Color.LawnGreen
                txt45.BackColor = Color.LawnGreen
            Case "冷端"
                lbTP5.BackColor = Color.LawnGreen
                txt51.BackColor = Color.LawnGreen
                txt52.BackColor = Color.LawnGreen
                txt53.BackColor = Color.LawnGreen
                txt54.BackColor = Color.LawnGreen
                txt55.BackColor = Color.LawnGreen
        End Select
    End Sub
    ''' <summary>
    ''' Labels the five column headers with the standard inputs for a range, the same values that
    ''' Hart_Temp_Get_Linear_Param uses as fit targets; an unknown range leaves the labels
    ''' unchanged.
    ''' </summary>
    Sub Hart_Temp_Set_Stand_Value(ByVal stype As String)
        Select Case stype
            Case "400ohms"
                lbST1.Text = "0Ω"
                lbST2.Text = "100Ω"
                lbST3.Text = "200Ω"
                lbST4.Text = "300Ω"
                lbST5.Text = "400Ω"
            Case "4000ohms"
                lbST1.Text = "0Ω"
                lbST2.Text = "1000Ω"
                lbST3.Text = "2000Ω"
                lbST4.Text = "3000Ω"
                lbST5.Text = "4000Ω"
            Case "80mV"
                lbST1.Text = "-80mV"
                lbST2.Text = "-40mV"
                lbST3.Text = "0mV"
                lbST4.Text = "40mV"
                lbST5.Text = "80mV"
            Case "800mV"
                lbST1.Text = "-800mV"
                lbST2.Text = "-400mV"
                lbST3.Text = "0mV"
                lbST4.Text = "400mV"
                lbST5.Text = "800mV"
            Case "冷端"
                lbST1.Text = "500Ω"
                lbST2.Text = "700Ω"
                lbST3.Text = "1000Ω"
                lbST4.Text = "1200Ω"
                lbST5.Text = "1500Ω"
        End Select
    End Sub

    ''' <summary>
    ''' When flag is False the label reads "Comm Err" and dev is not used. When it is True the code
    ''' from m_Device_Param is shown only if the chosen range equals the device-reported range, and
    ''' otherwise "----" blocks reading a code taken under another range.
    ''' </summary>
    Public Sub Disp_ADC(ByVal flag As Boolean, ByVal dev As HartDLL.T_strParam)
        If flag = True Then
            If cbType.Text = lbDispST.Text And lbDispST.Text <> "" Then
                ' The "#" format rounds to a whole number with no decimals, and a value that
                ' rounds to 0 gives an empty string, which Hart_Temp_Load_AD treats as nothing to
                ' copy.
                lbAD.Text = m_Device_Param(CurrAddress).fPVCode.ToString("#")
            Else
                lbAD.Text = "----"
            End If
        Else
            lbAD.Text = "Comm Err"
        End If
    End Sub

    ''' <summary>
    ''' Runs on a pool thread, so the whole read pass happens off the UI thread and the form
    ''' instance goes along for the results.
    ''' </summary>
    Private Sub wkScan_DoWork(ByVal sender As System.Object, _
                              ByVal e As System.ComponentModel.DoWorkEventArgs) _
                              Handles wkScan.DoWork
        m_cHartComms.TempReadCodeInWrkThread(CurrAddress, Me)
    End Sub
    Private Sub cbType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbType.SelectedIndexChanged
        ' An empty selection has no range code, so no command is sent.
        If cbType.Text = "" Then Exit Sub
        ReSet_Type()
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after each pass and starts the next one, so reads follow one after
    ''' another and never overlap.
    ''' </summary>
    Private Sub wkScan_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles wkScan.RunWorkerCompleted
        If chkScan.Checked Then wkScan.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Copies the displayed code into column n of the row for the device-reported range, not the
    ''' combo's range. For example, with the device on "80mV" and n = 3, txt33 gets the code for the
    ''' 0mV standard.
    ''' </summary>
    Sub Hart_Temp_Load_AD(ByVal n As Byte)
        ' Keeps an empty label from overwriting an already captured box.
        If lbAD.Text = "" Then Exit Sub
        Dim stype As String = m_Device_Param(CurrAddress).strTemp_Type
        Select Case stype
            Case "400ohms"
                Select Case n
                    Case 1
                        txt11.Text = lbAD.Text
                    Case 2
                        txt12.Text = lbAD.Text
                    Case 3
                        txt13.Text = lbAD.Text
                    Case 4
                        txt14.Text = lbAD.Text
                    Case 5
                        txt15.Text = lbAD.Text
                End Select
            Case "4000ohms"
                Select Case n
                    Case 1
                        txt21.Text = lbAD.Text
                    Case 2
                        txt22.Text = lbAD.Text
                    Case 3
                        txt23.Text = lbAD.Text
                    Case 4
                        txt24.Text = lbAD.Text
                    Case 5
                        txt25.Text = lbAD.Text
                End Select
            Case "80mV"
                Select Case n
                    Case 1
                        txt31.Text = lbAD.Text
                    Case 2
                        txt32.Text = lbAD.Text
                    Case 3
                        txt33.Text = lbAD.Text
                    Case 4
                        txt34.Text = lbAD.Text
                    Case 5
                        txt35.Text = lbAD.Text
                End Select
            Case "800mV"
                Select Case n
                    Case 1
                        txt41.Text = lbAD.Text
                    Case 2
                        txt42.Text = lbAD.Text
                    Case 3
                        txt43.Text = lbAD.Text
                    Case 4
                        txt44.Text = lbAD.Text
                    Case 5
                        txt45.Text = lbAD.Text
                End Select
            Case "冷端"
                Select Case n
                    Case 1
                        txt51.Text = lbAD.Text
                    Case 2
                        txt52.Text = lbAD.Text
                    Case 3
                        txt53.Text = lbAD.Text
                    Case 4
                        txt54.Text = lbAD.Text
                    Case 5
                        txt55.Text = lbAD.Text
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' A range is complete only when all five of its boxes are non-empty, and an unknown range
    ''' counts as incomplete. Content is not checked here, so each entry must still parse as a
    ''' Double when the fit reads it.
    ''' </summary>
    Private Function Check_Data(ByVal stype As String) As Boolean
        Select Case stype
            Case "400ohms"
                Return Not (txt11.Text = "" Or txt12.Text = "" Or txt13.Text = "" _
                            Or txt14.Text = "" Or txt15.Text = "")
            Case "4000ohms"
                Return Not (txt21.Text = "" Or txt22.Text = "" Or txt23.Text = "" _
                            Or txt24.Text = "" Or txt25.Text = "")
            Case "80mV"
                Return Not (txt31.Text = "" Or txt32.Text = "" Or txt33.Text = "" _
                          Or txt34.Text = "" Or txt35.Text = "")
            Case "800mV"
                Return Not (txt41.Text = "" Or txt42.Text = "" Or txt43.Text = "" _
                           Or txt44.Text = "" Or txt45.Text = "")
            Case "冷端"
                Return Not (txt51.Text = "" Or txt52.Text = "" Or txt53.Text = "" _
                            Or txt54.Text = "" Or txt55.Text = "")
        End Select
        Return False
    End Function
    Private Sub btRd1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRd1.Click
        Call Hart_Temp_Load_AD(1)
    End Sub
    Private Sub btRd2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRd2.Click
        Call Hart_Temp_Load_AD(2)
    End Sub
    Private Sub btRd3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRd3.Click
        Call Hart_Temp_Load_AD(3)
    End Sub
    Private Sub btRd4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRd4.Click
        Call Hart_Temp_Load_AD(4)
    End Sub
    Private Sub btRd5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRd5.Click
        Call Hart_Temp_Load_AD(5)
    End Sub

    Private Sub btWrC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btWrC.Click
        ' The check uses the range the device reported, which Down_Current selects and downloads.
        If Check_Data(m_Device_Param(CurrAddress).strTemp_Type) = False Then
            MsgBox("采集数据不完整！", MsgBoxStyle.Exclamation, "警告")
        Else
            Call Down_Current()
        End If
    End Sub
    ''' <summary>
    ''' Fills indices 1 to 5 of both arrays, X with the captured codes of one row and Y with that
    ''' row's standard inputs. For "400ohms", txt11..txt15 pair with 0, 100, 200, 300 and 400; index
    ''' 0 is never set, and an unknown range leaves both arrays untouched.
    ''' </summary>
    Private Sub Hart_Temp_Get_Linear_Param(ByRef pamX() As Double, ByRef pamY() As Double, ByVal pstrSensor As String)
        Select Case pstrSensor
            Case "400ohms"
                ' Double.Parse uses the current culture and throws on text that is not a number,
                ' so a bad entry ends the download with an exception instead of a False result.
                pamX(1) = Double.Parse(txt11.Text)
                pamX(2) = Double.Parse(txt12.Text)
                pamX(3) = Double.Parse(txt13.Text)
                pamX(4) = Double.Parse(txt14.Text)
                pamX(5) = Double.Parse(txt15.Text)

                pamY(1) = 0
                pamY(2) = 100
                pamY(3) = 200
                pamY(4) = 300
                pamY(5) = 400
            Case "4000ohms"
                pamX(1) = Double.Parse(txt21.Text)
                pamX(2) = Double.Parse(txt22.Text)
                pamX(3) = Double.Parse(txt23.Text)
                pamX(4) = Double.Parse(txt24.Text)
                pamX(5) = Double.Parse(txt25.Text)

                pamY(1) = 0
                pamY(2) = 1000
                pamY(3) = 2000
                pamY(4) = 3000
                pamY(5) = 4000
            Case "80mV"
                pamX(1) = Double.Parse(txt31.Text)
                pamX(2) = Double.Parse(txt32.Text)
                pamX(3) = Double.Parse(txt33.Text)
                pamX(4) = Double.Parse(txt34.Text)
                pamX(5) = Double.Parse(txt35.Text)

                pamY(1) = -80
                pamY(2) = -40
                pamY(3) = 0
                pamY(4) = 40
                pamY(5) = 80
            Case "800mV"
                pamX(1) = Double.Parse(txt41.Text)
                pamX(2) = Double.Parse(txt42.Text)
                pamX(3) = Double.Parse(txt43.Text)
                pamX(4) = Double.Parse(txt44.Text)
                pamX(5) = Double.Parse(txt45.Text)

                pamY(1) = -800
                pamY(2) = -400
                pamY(3) = 0
                pamY(4) = 400
                pamY(5) = 800
            Case "冷端"
                pamX(1) = Double.Parse(txt51.Text)
                pamX(2) = Double.Parse(txt52.Text)
                pamX(3) = Double.Parse(txt53.Text)
                pamX(4) = Double.Parse(txt54.Text)
                pamX(5) = Double.Parse(txt55.Text)

                pamY(1) = 500
                pamY(2) = 700
                pamY(3) = 1000
                pamY(4) = 1200
                pamY(5) = 1500
        End Select
    End Sub


    ''' <summary>
    ''' Builds the point pairs for one range, passes them to Linear with 4, and sends the five
    ''' coefficients left in linearA(0) to linearA(4) to the device as Singles. Cmd_42 follows only
    ''' when Cmd_130_T succeeds, and its result does not change the return value.
    ''' </summary>
    Private Function Hart_Temp_Download_Linear_Param(ByVal sType As String) As Boolean
        Dim i As UShort
        ' Declared with upper bound 5, which gives six elements, so the points can sit at indices
        ' 1 to 5 as Hart_Temp_Get_Linear_Param writes them.
        Dim pamX(5) As Double
        Dim pamY(5) As Double

        ' Upper bound 4 gives five Singles, one for each coefficient copied below.
        Dim pam(4) As Single
        Call Hart_Temp_Get_Linear_Param(pamX, pamY, sType)
        Call Linear(pamX, pamY, 4)
        For i = 0 To 4
            ' CSng narrows each Double coefficient to single precision for the command.
            pam(i) = CSng(linearA(i))
        Next
        If m_cHartComms.Cmd_130_T(CurrAddress, pam) = False Then
            Return False
        End If
        m_cHartComms.Cmd_42(CurrAddress)
        Return True
    End Function
    ''' <summary>
    ''' Writes coefficients for only the range the device reports and tells the user whether it
    ''' worked.
    ''' </summary>
    Private Sub Down_Current()
        ' Setting the text can change the combo's selection, which runs ReSet_Type and sends that
        ' range to the device before the coefficients are written.
        cbType.Text = m_Device_Param(CurrAddress).strTemp_Type
        Panel1.Enabled = False

        Call Disp_Percent(1, 1)
        If Hart_Temp_Download_Linear_Param(cbType.Text) = False Then
            MsgBox("下载[" & cbType.Text & "]线性数据失败！", MsgBoxStyle.Exclamation, "警告")
        Else
            MsgBox("下载[" & cbType.Text & "]线性数据成功！", MsgBoxStyle.Information, "警告")
        End If
        Call Disp_Percent(0, 1)

        Panel1.Enabled = True
    End Sub
    ''' <summary>
    ''' Every row must be complete before anything is sent, so one missing box stops the whole
    ''' download and no range is written.
    ''' </summary>
    Private Sub btWrA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btWrA.Click
        If Check_Data("400ohms") = False Then
            MsgBox("采集数据不完整！", MsgBoxStyle.Exclamation, "警告")
            Exit Sub
        End If
        If Check_Data("4000ohms") = False Then
            MsgBox("采集数据不完整！", MsgBoxStyle.Exclamation, "警告")
            Exit Sub
        End If
        If Check_Data("80mV") = False Then
            MsgBox("采集数据不完整！", MsgBoxStyle.Exclamation, "警告")
            Exit Sub
        End If
        If Check_Data("800mV") = False Then
            MsgBox("采集数据不完整！", MsgBoxStyle.Exclamation, "警告")
            Exit Sub
        End If
        If Check_Data("冷端") = False Then
            MsgBox("采集数据不完整！", MsgBoxStyle.Exclamation, "警告")
            Exit Sub
        End If
        Call Down_All()
    End Sub
    ''' <summary>
    ''' Writes all five ranges in a fixed order and keeps going after a failure, adding one line per
    ''' failed range to msg so the user gets a single report at the end.
    ''' </summary>
    Private Sub Down_All()
        Dim msg As String = ""
        Panel1.Enabled = False

        ' Each range is put in the combo before its download, and the same selection side effect
        ' as in Down_Current can apply; after the run "冷端" stays selected.
        cbType.Text = "400ohms"
        Call Disp_Percent(1, 5)
        If Hart_Temp_Download_Linear_Param("400ohms") = False Then
            msg = "下载[400Ω]线性参数失败；" & vbCrLf
        End If
        cbType.Text = "4000ohms"
        Call Disp_Percent(2, 5)
        If Hart_Temp_Download_Linear_Param("4000ohms") = False Then
            msg = msg & "下载[4000Ω]线性参数失败；" & vbCrLf
        End If
        cbType.Text = "80mV"
        Call Disp_Percent(3, 5)
        If Hart_Temp_Download_Linear_Param("80mV") = False Then
            msg = msg & "下载[80mV]线性参数失败；" & vbCrLf
        End If
        cbType.Text = "800mV"
        Call Disp_Percent(4, 5)
        If Hart_Temp_Download_Linear_Param("800mV") = False Then
            msg = msg & "下载[800mV]线性参数失败；" & vbCrLf
        End If
        cbType.Text = "冷端"
        Call Disp_Percent(5, 5)
        If Hart_Temp_Download_Linear_Param("冷端") = False Then
            msg = msg & "下载[冷端]线性参数失败！" & vbCrLf
        End If

        ' Each successful range has already sent Cmd_42 inside Hart_Temp_Download_Linear_Param,
        ' and one more is sent only when no range failed.
        If msg = "" Then
            m_cHartComms.Cmd_42(CurrAddress)
            MsgBox("下载全部参数成功！", MsgBoxStyle.Information, "提示")
        Else
            MsgBox(msg, MsgBoxStyle.Exclamation, "警告")
        End If
        Call Disp_Percent(0, 5)
        Panel1.Enabled = True
    End Sub

    ''' <summary>
    ''' Clears only the captured codes in all 25 boxes, so nothing is sent to the device and it
    ''' keeps whatever coefficients it already has.
    ''' </summary>
    Private Sub btClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btClear.Click
        txt11.Text = ""
        txt12.Text = ""
        txt13.Text = ""
        txt14.Text = ""
        txt15.Text = ""

        txt21.Text = ""
        txt22.Text = ""
        txt23.Text = ""
        txt24.Text = ""
        txt25.Text = ""

        txt31.Text = ""
        txt32.Text = ""
        txt33.Text = ""
        txt34.Text = ""
        txt35.Text = ""

        txt41.Text = ""
        txt42.Text = ""
        txt43.Text = ""
        txt44.Text = ""
        txt45.Text = ""

        txt51.Text = ""
        txt52.Text = ""
        txt53.Text = ""
        txt54.Text = ""
        txt55.Text = ""
    End Sub
End Class

' Port-setting dialog whose Tag, "HART" or "控制器", picks which saved serial port it shows and
' saves. Loading disables the main window's options and fills the list with the ports now present;
' closing the form re-enables them. For "HART" the saved port is connected on OK and again
' whenever the form closes. The "控制器" port is only saved here, and the main form's controller
' handlers read it later.
Imports System.IO.Ports
Partial Public Class frmPort

    Const Biaoti = "端口设置"
    Private HartPort As String
    Private ConPort As String

    Private Sub Import_Port_List()
        Dim com As String
        Dim ComList() As String
        ComList = SerialPort.GetPortNames
        ' Names sort as strings, so "COM10" comes before "COM2".
        Array.Sort(ComList)
        cmbPort.Items.Clear()
        cmbPort.Items.AddRange(ComList)
        com = ""

        Select Case Me.Tag
            Case "HART"
                com = Read_Port("HART")
            Case "控制器"
                com = Read_Port("控制器")
        End Select

        If (cmbPort.Items.Count > 0) Then
            ' IndexOf returns -1 when the saved name is not among the ports now present, which
            ' leaves nothing selected. With no ports found, this step is skipped.
            cmbPort.SelectedIndex = cmbPort.Items.IndexOf(com)

        End If

    End Sub

    Private Sub frmPort_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Pairs with the Disable_Opt call in Load, so options come back however the form is
        ' closed.
        frmMain.Enable_Opt()
    End Sub

    Private Sub frmPort_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim con_port As UInt16
        con_port = 0
        Select Case Me.Tag
            Case "HART"
                ' This runs on every close, including the close box. After OK, which has already
                ' connected, Comm_Connect runs a second time with the same port.
                con_port = PortName_To_Num(Read_Port("HART"))
                Comm_Connect(con_port)
            Case "控制器"

        End Select


    End Sub

    Private Sub frmPort_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        frmMain.Disable_Opt()
        Me.Text = "端口设置----[" & Me.Tag & "]"

        Select Case Me.Tag
            Case "HART"
                lbPortType.Text = "HART Modem通讯端口："
            Case "控制器"
                lbPortType.Text = "压力控制器通讯端口："
        End Select
        Import_Port_List()

    End Sub

    Private Sub btOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btOK.Click
        Dim port As String
        Dim con_port As UInt16
        ' Empty text is rejected, and focus goes back to the list so the user can pick a port.
        If cmbPort Is Nothing Or cmbPort.Text = "" Then
            MsgBox("请选择正确的串口号！", MsgBoxStyle.Exclamation, "警告")
            cmbPort.Focus()
            Exit Sub
        Else
            port = cmbPort.Text
        End If

        ' If saving fails, the dialog stays open and shows no message of its own.
        If Not Save_Port(Me.Tag, port) Then
            Exit Sub
        End If
        con_port = 0
        Select Case Me.Tag
            Case "HART"
                con_port = PortName_To_Num(Read_Port("HART"))
                Comm_Connect(con_port)
            Case "控制器"

        End Select


        ' Close raises FormClosing, which for "HART" reads the port just saved and connects again.
        Me.Close()
    End Sub
End Class

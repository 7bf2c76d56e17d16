' What every test starts from: the program's folder as the working folder (the driver stand-in
' reads devices.txt and rig.txt there), the main window started as the program starts it, and message boxes answered and recorded instead of waiting for a person.
Imports System.IO
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module Program
    Public ReadOnly Folder As String = Path.GetDirectoryName(GetType(Program).Assembly.Location)
    Public ReadOnly Shown As New List(Of String)
    Public Answer As DialogResult = DialogResult.Yes
    Private m_timer As Timer

    ''' <summary>
    ''' The program's own main window, the default instance its modules and forms address.
    ''' </summary>
    Public ReadOnly Property Main As frmMain
        Get
            Return IXRANOR.My.MyProject.Forms.frmMain
        End Get
    End Property

    Public Sub Start()
        Directory.SetCurrentDirectory(Folder)
        PortDBSourceStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Folder & "\cfg.mdb"
        If m_timer Is Nothing Then
            SetRig(0, 20, 0)
            Main.Show()
            m_timer = New Timer With {.Interval = 20}
            AddHandler m_timer.Tick, AddressOf AnswerMessageBoxes
            m_timer.Start()
        End If
        Shown.Clear()
    End Sub

    Public Sub SetRig(ByVal pressure As Single, ByVal temperature As Single, ByVal signal As Single)
        File.WriteAllText(Path.Combine(Folder, "rig.txt"), String.Format(Globalization.CultureInfo.InvariantCulture,
            "pressure={0}{3}temperature={1}{3}signal={2}{3}", pressure, temperature, signal, vbLf))
    End Sub

    Private Sub AnswerMessageBoxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
            If frm.GetType().Name = "MessageBoxForm" AndAlso frm.Visible Then
                Shown.Add(CStr(frm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm)))
                frm.DialogResult = If((frm.GetType().GetField("msgbox_buttons", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm)) = MessageBoxButtons.YesNo, Answer, DialogResult.OK)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Calls a form's own handler or routine by name, as its button or the program would.
    ''' </summary>
    Public Function Run(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(target, args)
    End Function

    ''' <summary>
    ''' Lets queued worker results and timers run, as the program's message loop does.
    ''' </summary>
    Public Sub Pump(ByVal milliseconds As Integer)
        Dim until As Date = Now.AddMilliseconds(milliseconds)
        While Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>
    ''' Adds the device found at addr under the tree's group node, as a search does.
    ''' </summary>
    Public Function Online(ByVal addr As Byte) As TreeNode
        Dim group As TreeNode = Main.DeviceList.Nodes(0)
        For Each node As TreeNode In group.Nodes
            If node.Name = addr.ToString Then Return node
        Next
        Main.DeviceList.SelectedNode = group
        m_cHartComms.SearchSingleDeviceInWrkThread(addr, Main)
        Main.DeviceList.SelectedNode = group.Nodes(addr.ToString)
        Return Main.DeviceList.SelectedNode
    End Function
End Module

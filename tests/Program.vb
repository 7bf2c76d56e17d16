' What every test runs on: the program's main window, started as the program starts it, on one
' thread with a message loop of its own (Windows Forms keeps each window to the thread that made
' it), run from the program's folder as its start folder and working folder (the driver stand-in reads devices.txt and
' rig.txt there), and message boxes answered and recorded instead of waiting for a person.
Imports System.IO
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Every test class joins this collection, whose fixture closes the program's windows once the
''' last test has run; windows left to the finalizer crash Mono's X11 driver at exit.
''' </summary>
<CollectionDefinition("Program")>
Public Class ProgramCollection
    Implements ICollectionFixture(Of ProgramWindows)
End Class

Public Class ProgramWindows
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Program.Ui(Sub()
                       For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
                           frm.Dispose()
                       Next
                       Application.ExitThread()
                   End Sub)
    End Sub
End Class

Public Module Program
    Public ReadOnly Folder As String = Path.GetDirectoryName(GetType(Program).Assembly.Location)
    Public ReadOnly Shown As New List(Of String)
    Public Answer As DialogResult = DialogResult.Yes
    Private m_ui As Thread
    Private m_window As Form

    ''' <summary>
    ''' The program's own main window, the default instance its modules and forms address (one a
    ''' thread, so only the window thread's counts).
    ''' </summary>
    Public ReadOnly Property Main As frmMain
        Get
            Return IXRANOR.My.MyProject.Forms.frmMain
        End Get
    End Property

    ''' <summary>
    ''' Runs a test's body on the program's window thread and hands back what it threw.
    ''' </summary>
    Public Sub Ui(ByVal body As Action)
        If m_ui Is Nothing Then
            Dim ready As New ManualResetEvent(False)
            m_ui = New Thread(Sub()
                                  Directory.SetCurrentDirectory(Folder)
                                  ' Mono's text boxes now and then throw while a window is shown; unhandled,
                                  ' that would close every window. It is noted and the window goes on.
                                  AddHandler Application.ThreadException, Sub(sender, e) Console.WriteLine("Windows Forms: " & e.Exception.ToString())
                                  SetRig(0, 20, 0)
                                  m_window = Main
                                  Main.Show()
                                  StartCaret()
                                  Dim answering As New Windows.Forms.Timer With {.Interval = 20}
                                  AddHandler answering.Tick, AddressOf AnswerMessageBoxes
                                  answering.Start()
                                  ready.Set()
                                  Application.Run()
                              End Sub)
            m_ui.IsBackground = True
            m_ui.SetApartmentState(ApartmentState.STA)
            m_ui.Start()
            ready.WaitOne()
        End If
        Dim failure As ExceptionDispatchInfo = Nothing
        Dim finished As New ManualResetEvent(False)
        m_window.BeginInvoke(New Action(Sub()
                                        Try
                                            Shown.Clear()
                                            Answer = DialogResult.Yes
                                            body()
                                        Catch ex As Exception
                                            failure = ExceptionDispatchInfo.Capture(ex)
                                        Finally
                                            ' Each test starts with no window of the last one open.
                                            For Each frm As Form In Main.MdiChildren
                                                frm.Close()
                                            Next
                                            Pump(50)
                                            finished.Set()
                                        End Try
                                    End Sub))
        finished.WaitOne()
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ''' <summary>
    ''' Mono's text caret shares one timer; a text box that takes the caret before that timer
    ''' first ran on this thread throws inside Windows Forms, so one box takes it first.
    ''' </summary>
    Private Sub StartCaret()
        Using frm As New Form, box As New TextBox
            frm.Controls.Add(box)
            frm.Show()
            box.Focus()
            box.Text = "caret"
            Pump(100)
        End Using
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
    ''' Reads a form's own non-public member by name: a designer's worker, a port, a combo box.
    ''' </summary>
    Public Function Member(ByVal target As Object, ByVal name As String) As Object
        Dim flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        Dim prop As PropertyInfo = target.GetType().GetProperty(name, flags)
        Return If(prop IsNot Nothing, prop.GetValue(target), target.GetType().GetField(name, flags).GetValue(target))
    End Function

    ''' <summary>
    ''' Lets queued worker results and timers run, as the program's message loop does.
    ''' </summary>
    Public Sub Pump(ByVal milliseconds As Integer)
        Dim until As Date = Now.AddMilliseconds(milliseconds)
        While Now < until
            Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub

    Public Sub WaitFor(ByVal done As Func(Of Boolean), Optional ByVal milliseconds As Integer = 10000)
        Dim until As Date = Now.AddMilliseconds(milliseconds)
        While Not done() AndAlso Now < until
            Pump(20)
        End While
        Assert.True(done(), "timed out; shown: " & String.Join(" | ", Shown) & "; open: " &
                    String.Join(" | ", Main.MdiChildren.SelectMany(Function(f) f.Controls.Cast(Of Control).SelectMany(Function(c) c.Controls.Cast(Of Control)).Where(Function(c) TypeOf c Is TextBox).Select(Function(c) c.Name & "=" & c.Text))))
    End Sub

    ''' <summary>
    ''' Clicks a menu item of the main window and returns the window it opened, if any.
    ''' </summary>
    Public Function Click(ByVal item As ToolStripItem) As Form
        Dim before As Form() = Main.MdiChildren
        item.PerformClick()
        Pump(50)
        Return Main.MdiChildren.Except(before).FirstOrDefault()
    End Function

    ''' <summary>
    ''' Adds the device found at addr under the tree's group node, as a search does, and selects it.
    ''' </summary>
    Public Function Online(ByVal addr As Byte) As TreeNode
        Dim group As TreeNode = Main.DeviceList.Nodes(0)
        If Not group.Nodes.ContainsKey(addr.ToString) Then
            Main.DeviceList.SelectedNode = group
            m_cHartComms.SearchSingleDeviceInWrkThread(addr, Main)
        End If
        Main.DeviceList.SelectedNode = group.Nodes(addr.ToString)
        Return Main.DeviceList.SelectedNode
    End Function
End Module

' Main window acting as an MDI container: the constructor builds its controls and then makes each
' child window added to the MDI client area get a window handle at once, while Dispose releases
' the component container before the base form. The fields hold menu items and separators, plus
' two byte-sized counters for device search.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent has to run first, since Single() throws unless the controls already hold
    ''' exactly one MdiClient; reading Handle is what creates the handle, and ToInt64 only discards
    ''' the value.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' Mono raises a window's Load while it makes the window's handle, before the handle knows
        ' its thread, so a worker that Load starts would run its Invoke on the worker's own thread.
        ' Each window opened in this one gets its handle when it is added, and Load comes after.
        AddHandler Controls.OfType(Of MdiClient)().Single().ControlAdded, Sub(sender, e) e.Control.Handle.ToInt64()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base form still release its own resources even if disposing the
        ' components throws.
        Try
            ' On a finalizer call disposing is False, so the managed components are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolStripMenuItem19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 增益设置ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem28 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem30 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem31 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem32 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 外接温度传感器校准ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem33 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem56 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem58 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem61 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Declared as a separator, despite its name.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem66 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 密度设置液位ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuStopComm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 控制器CToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FlukeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RusskaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 用户量程校准状态ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 用户量程校准ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem67 As System.Windows.Forms.ToolStripSeparator

    ''' <summary>
    ''' Byte keeps these between 0 and 255; with VB's default overflow checking, adding past 255
    ''' raises OverflowException.
    ''' </summary>
    Private Search_Single_Device_Addr As Byte = 0
    Private Cycle_Search_Count As Byte = 0

End Class

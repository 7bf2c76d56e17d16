<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPort
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmbPort = New System.Windows.Forms.ComboBox
        Me.lbPortType = New System.Windows.Forms.Label
        Me.btOK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'cmbPort
        '
        Me.cmbPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPort.FormattingEnabled = True
        Me.cmbPort.Location = New System.Drawing.Point(200, 32)
        Me.cmbPort.Name = "cmbPort"
        Me.cmbPort.Size = New System.Drawing.Size(138, 20)
        Me.cmbPort.TabIndex = 0
        '
        'lbPortType
        '
        Me.lbPortType.Location = New System.Drawing.Point(35, 36)
        Me.lbPortType.Name = "lbPortType"
        Me.lbPortType.Size = New System.Drawing.Size(158, 12)
        Me.lbPortType.TabIndex = 1
        Me.lbPortType.Text = "串口号："
        Me.lbPortType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btOK
        '
        Me.btOK.Location = New System.Drawing.Point(162, 86)
        Me.btOK.Name = "btOK"
        Me.btOK.Size = New System.Drawing.Size(112, 26)
        Me.btOK.TabIndex = 2
        Me.btOK.Text = "确定"
        Me.btOK.UseVisualStyleBackColor = True
        '
        'frmPort
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(433, 140)
        Me.Controls.Add(Me.btOK)
        Me.Controls.Add(Me.lbPortType)
        Me.Controls.Add(Me.cmbPort)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPort"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = Biaoti
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmbPort As System.Windows.Forms.ComboBox
    Friend WithEvents lbPortType As System.Windows.Forms.Label
    Friend WithEvents btOK As System.Windows.Forms.Button
End Class

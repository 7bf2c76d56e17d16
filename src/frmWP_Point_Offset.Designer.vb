<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWP_Point_Offset
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWP_Point_Offset))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btRd = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btSet_Point = New System.Windows.Forms.Button()
        Me.cbPoint = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btSet_Offset = New System.Windows.Forms.Button()
        Me.gbWp = New System.Windows.Forms.GroupBox()
        Me.btSet_wp = New System.Windows.Forms.Button()
        Me.cbWP = New System.Windows.Forms.ComboBox()
        Me.txtZeroOffset = New System.Windows.Forms.TextBox()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.gbWp.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btRd)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.gbWp)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(248, 249)
        Me.Panel1.TabIndex = 8
        '
        'btRd
        '
        Me.btRd.Location = New System.Drawing.Point(12, 214)
        Me.btRd.Name = "btRd"
        Me.btRd.Size = New System.Drawing.Size(223, 25)
        Me.btRd.TabIndex = 11
        Me.btRd.Text = "读取"
        Me.btRd.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btSet_Point)
        Me.GroupBox1.Controls.Add(Me.cbPoint)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 78)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(223, 60)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "小数位"
        '
        'btSet_Point
        '
        Me.btSet_Point.Location = New System.Drawing.Point(145, 20)
        Me.btSet_Point.Name = "btSet_Point"
        Me.btSet_Point.Size = New System.Drawing.Size(62, 25)
        Me.btSet_Point.TabIndex = 2
        Me.btSet_Point.Text = "设置"
        Me.btSet_Point.UseVisualStyleBackColor = True
        '
        'cbPoint
        '
        Me.cbPoint.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPoint.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbPoint.FormattingEnabled = True
        Me.cbPoint.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.cbPoint.Location = New System.Drawing.Point(16, 20)
        Me.cbPoint.Name = "cbPoint"
        Me.cbPoint.Size = New System.Drawing.Size(97, 24)
        Me.cbPoint.TabIndex = 1
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtZeroOffset)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.btSet_Offset)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 144)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(223, 60)
        Me.GroupBox3.TabIndex = 9
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "清零偏移值"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(116, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(23, 12)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "kPa"
        '
        'btSet_Offset
        '
        Me.btSet_Offset.Location = New System.Drawing.Point(145, 22)
        Me.btSet_Offset.Name = "btSet_Offset"
        Me.btSet_Offset.Size = New System.Drawing.Size(62, 25)
        Me.btSet_Offset.TabIndex = 2
        Me.btSet_Offset.Text = "设置"
        Me.btSet_Offset.UseVisualStyleBackColor = True
        '
        'gbWp
        '
        Me.gbWp.Controls.Add(Me.btSet_wp)
        Me.gbWp.Controls.Add(Me.cbWP)
        Me.gbWp.Location = New System.Drawing.Point(12, 12)
        Me.gbWp.Name = "gbWp"
        Me.gbWp.Size = New System.Drawing.Size(223, 60)
        Me.gbWp.TabIndex = 8
        Me.gbWp.TabStop = False
        Me.gbWp.Text = "写保护状态"
        '
        'btSet_wp
        '
        Me.btSet_wp.Location = New System.Drawing.Point(145, 19)
        Me.btSet_wp.Name = "btSet_wp"
        Me.btSet_wp.Size = New System.Drawing.Size(62, 25)
        Me.btSet_wp.TabIndex = 2
        Me.btSet_wp.Text = "设置"
        Me.btSet_wp.UseVisualStyleBackColor = True
        '
        'cbWP
        '
        Me.cbWP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbWP.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbWP.FormattingEnabled = True
        Me.cbWP.Items.AddRange(New Object() {"YES", "NO", "UNKNOWN"})
        Me.cbWP.Location = New System.Drawing.Point(16, 20)
        Me.cbWP.Name = "cbWP"
        Me.cbWP.Size = New System.Drawing.Size(97, 24)
        Me.cbWP.TabIndex = 2
        Me.cbWP.Tag = ""
        '
        'txtZeroOffset
        '
        Me.txtZeroOffset.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZeroOffset.Location = New System.Drawing.Point(15, 24)
        Me.txtZeroOffset.Name = "txtZeroOffset"
        Me.txtZeroOffset.Size = New System.Drawing.Size(97, 24)
        Me.txtZeroOffset.TabIndex = 5
        '
        'frmWP_Point_Offset
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(248, 249)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWP_Point_Offset"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "写保护/显示小数位"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.gbWp.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btSet_Point As System.Windows.Forms.Button
    Friend WithEvents cbPoint As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btSet_Offset As System.Windows.Forms.Button
    Friend WithEvents gbWp As System.Windows.Forms.GroupBox
    Friend WithEvents btSet_wp As System.Windows.Forms.Button
    Friend WithEvents cbWP As System.Windows.Forms.ComboBox
    Friend WithEvents btRd As System.Windows.Forms.Button
    Friend WithEvents txtZeroOffset As System.Windows.Forms.TextBox
End Class

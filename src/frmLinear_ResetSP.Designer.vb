<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLinear_ResetSP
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLinear_ResetSP))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btOK = New System.Windows.Forms.Button()
        Me.lbU5 = New System.Windows.Forms.Label()
        Me.lbU4 = New System.Windows.Forms.Label()
        Me.lbU3 = New System.Windows.Forms.Label()
        Me.lbU2 = New System.Windows.Forms.Label()
        Me.lbU1 = New System.Windows.Forms.Label()
        Me.txt5 = New System.Windows.Forms.TextBox()
        Me.lbIndx5 = New System.Windows.Forms.Label()
        Me.txt4 = New System.Windows.Forms.TextBox()
        Me.lbIndx4 = New System.Windows.Forms.Label()
        Me.txt3 = New System.Windows.Forms.TextBox()
        Me.lbIndx3 = New System.Windows.Forms.Label()
        Me.txt2 = New System.Windows.Forms.TextBox()
        Me.lbIndx2 = New System.Windows.Forms.Label()
        Me.txt1 = New System.Windows.Forms.TextBox()
        Me.lbIndx1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbU10 = New System.Windows.Forms.Label()
        Me.lbU9 = New System.Windows.Forms.Label()
        Me.lbU8 = New System.Windows.Forms.Label()
        Me.lbU7 = New System.Windows.Forms.Label()
        Me.lbU6 = New System.Windows.Forms.Label()
        Me.txt10 = New System.Windows.Forms.TextBox()
        Me.lbIndx10 = New System.Windows.Forms.Label()
        Me.txt9 = New System.Windows.Forms.TextBox()
        Me.lbIndx9 = New System.Windows.Forms.Label()
        Me.txt8 = New System.Windows.Forms.TextBox()
        Me.lbIndx8 = New System.Windows.Forms.Label()
        Me.txt7 = New System.Windows.Forms.TextBox()
        Me.lbIndx7 = New System.Windows.Forms.Label()
        Me.txt6 = New System.Windows.Forms.TextBox()
        Me.lbIndx6 = New System.Windows.Forms.Label()
        Me.lbU15 = New System.Windows.Forms.Label()
        Me.lbU14 = New System.Windows.Forms.Label()
        Me.lbU13 = New System.Windows.Forms.Label()
        Me.lbU12 = New System.Windows.Forms.Label()
        Me.lbU11 = New System.Windows.Forms.Label()
        Me.txt15 = New System.Windows.Forms.TextBox()
        Me.lbIndx15 = New System.Windows.Forms.Label()
        Me.txt14 = New System.Windows.Forms.TextBox()
        Me.lbIndx14 = New System.Windows.Forms.Label()
        Me.txt13 = New System.Windows.Forms.TextBox()
        Me.lbIndx13 = New System.Windows.Forms.Label()
        Me.txt12 = New System.Windows.Forms.TextBox()
        Me.lbIndx12 = New System.Windows.Forms.Label()
        Me.txt11 = New System.Windows.Forms.TextBox()
        Me.lbIndx11 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lbU15)
        Me.Panel1.Controls.Add(Me.lbU14)
        Me.Panel1.Controls.Add(Me.lbU13)
        Me.Panel1.Controls.Add(Me.lbU12)
        Me.Panel1.Controls.Add(Me.lbU11)
        Me.Panel1.Controls.Add(Me.txt15)
        Me.Panel1.Controls.Add(Me.lbIndx15)
        Me.Panel1.Controls.Add(Me.txt14)
        Me.Panel1.Controls.Add(Me.lbIndx14)
        Me.Panel1.Controls.Add(Me.txt13)
        Me.Panel1.Controls.Add(Me.lbIndx13)
        Me.Panel1.Controls.Add(Me.txt12)
        Me.Panel1.Controls.Add(Me.lbIndx12)
        Me.Panel1.Controls.Add(Me.txt11)
        Me.Panel1.Controls.Add(Me.lbIndx11)
        Me.Panel1.Controls.Add(Me.lbU10)
        Me.Panel1.Controls.Add(Me.lbU9)
        Me.Panel1.Controls.Add(Me.lbU8)
        Me.Panel1.Controls.Add(Me.lbU7)
        Me.Panel1.Controls.Add(Me.lbU6)
        Me.Panel1.Controls.Add(Me.txt10)
        Me.Panel1.Controls.Add(Me.lbIndx10)
        Me.Panel1.Controls.Add(Me.txt9)
        Me.Panel1.Controls.Add(Me.lbIndx9)
        Me.Panel1.Controls.Add(Me.txt8)
        Me.Panel1.Controls.Add(Me.lbIndx8)
        Me.Panel1.Controls.Add(Me.txt7)
        Me.Panel1.Controls.Add(Me.lbIndx7)
        Me.Panel1.Controls.Add(Me.txt6)
        Me.Panel1.Controls.Add(Me.lbIndx6)
        Me.Panel1.Controls.Add(Me.btOK)
        Me.Panel1.Controls.Add(Me.lbU5)
        Me.Panel1.Controls.Add(Me.lbU4)
        Me.Panel1.Controls.Add(Me.lbU3)
        Me.Panel1.Controls.Add(Me.lbU2)
        Me.Panel1.Controls.Add(Me.lbU1)
        Me.Panel1.Controls.Add(Me.txt5)
        Me.Panel1.Controls.Add(Me.lbIndx5)
        Me.Panel1.Controls.Add(Me.txt4)
        Me.Panel1.Controls.Add(Me.lbIndx4)
        Me.Panel1.Controls.Add(Me.txt3)
        Me.Panel1.Controls.Add(Me.lbIndx3)
        Me.Panel1.Controls.Add(Me.txt2)
        Me.Panel1.Controls.Add(Me.lbIndx2)
        Me.Panel1.Controls.Add(Me.txt1)
        Me.Panel1.Controls.Add(Me.lbIndx1)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(149, 410)
        Me.Panel1.TabIndex = 1
        '
        'btOK
        '
        Me.btOK.Location = New System.Drawing.Point(23, 374)
        Me.btOK.Name = "btOK"
        Me.btOK.Size = New System.Drawing.Size(104, 26)
        Me.btOK.TabIndex = 84
        Me.btOK.Text = "确定"
        Me.btOK.UseVisualStyleBackColor = True
        '
        'lbU5
        '
        Me.lbU5.AutoSize = True
        Me.lbU5.Location = New System.Drawing.Point(107, 130)
        Me.lbU5.Name = "lbU5"
        Me.lbU5.Size = New System.Drawing.Size(23, 12)
        Me.lbU5.TabIndex = 83
        Me.lbU5.Text = "kPa"
        '
        'lbU4
        '
        Me.lbU4.AutoSize = True
        Me.lbU4.Location = New System.Drawing.Point(107, 108)
        Me.lbU4.Name = "lbU4"
        Me.lbU4.Size = New System.Drawing.Size(23, 12)
        Me.lbU4.TabIndex = 82
        Me.lbU4.Text = "kPa"
        '
        'lbU3
        '
        Me.lbU3.AutoSize = True
        Me.lbU3.Location = New System.Drawing.Point(107, 86)
        Me.lbU3.Name = "lbU3"
        Me.lbU3.Size = New System.Drawing.Size(23, 12)
        Me.lbU3.TabIndex = 81
        Me.lbU3.Text = "kPa"
        '
        'lbU2
        '
        Me.lbU2.AutoSize = True
        Me.lbU2.Location = New System.Drawing.Point(107, 64)
        Me.lbU2.Name = "lbU2"
        Me.lbU2.Size = New System.Drawing.Size(23, 12)
        Me.lbU2.TabIndex = 80
        Me.lbU2.Text = "kPa"
        '
        'lbU1
        '
        Me.lbU1.AutoSize = True
        Me.lbU1.Location = New System.Drawing.Point(107, 42)
        Me.lbU1.Name = "lbU1"
        Me.lbU1.Size = New System.Drawing.Size(23, 12)
        Me.lbU1.TabIndex = 79
        Me.lbU1.Text = "kPa"
        '
        'txt5
        '
        Me.txt5.Location = New System.Drawing.Point(37, 127)
        Me.txt5.Name = "txt5"
        Me.txt5.Size = New System.Drawing.Size(67, 21)
        Me.txt5.TabIndex = 78
        '
        'lbIndx5
        '
        Me.lbIndx5.AutoSize = True
        Me.lbIndx5.Location = New System.Drawing.Point(14, 130)
        Me.lbIndx5.Name = "lbIndx5"
        Me.lbIndx5.Size = New System.Drawing.Size(17, 12)
        Me.lbIndx5.TabIndex = 77
        Me.lbIndx5.Text = "5:"
        '
        'txt4
        '
        Me.txt4.Location = New System.Drawing.Point(37, 105)
        Me.txt4.Name = "txt4"
        Me.txt4.Size = New System.Drawing.Size(67, 21)
        Me.txt4.TabIndex = 76
        '
        'lbIndx4
        '
        Me.lbIndx4.AutoSize = True
        Me.lbIndx4.Location = New System.Drawing.Point(14, 108)
        Me.lbIndx4.Name = "lbIndx4"
        Me.lbIndx4.Size = New System.Drawing.Size(17, 12)
        Me.lbIndx4.TabIndex = 75
        Me.lbIndx4.Text = "4:"
        '
        'txt3
        '
        Me.txt3.Location = New System.Drawing.Point(37, 83)
        Me.txt3.Name = "txt3"
        Me.txt3.Size = New System.Drawing.Size(67, 21)
        Me.txt3.TabIndex = 74
        '
        'lbIndx3
        '
        Me.lbIndx3.AutoSize = True
        Me.lbIndx3.Location = New System.Drawing.Point(14, 86)
        Me.lbIndx3.Name = "lbIndx3"
        Me.lbIndx3.Size = New System.Drawing.Size(17, 12)
        Me.lbIndx3.TabIndex = 73
        Me.lbIndx3.Text = "3:"
        '
        'txt2
        '
        Me.txt2.Location = New System.Drawing.Point(37, 61)
        Me.txt2.Name = "txt2"
        Me.txt2.Size = New System.Drawing.Size(67, 21)
        Me.txt2.TabIndex = 72
        '
        'lbIndx2
        '
        Me.lbIndx2.AutoSize = True
        Me.lbIndx2.Location = New System.Drawing.Point(14, 64)
        Me.lbIndx2.Name = "lbIndx2"
        Me.lbIndx2.Size = New System.Drawing.Size(17, 12)
        Me.lbIndx2.TabIndex = 71
        Me.lbIndx2.Text = "2:"
        '
        'txt1
        '
        Me.txt1.Location = New System.Drawing.Point(37, 39)
        Me.txt1.Name = "txt1"
        Me.txt1.Size = New System.Drawing.Size(67, 21)
        Me.txt1.TabIndex = 70
        '
        'lbIndx1
        '
        Me.lbIndx1.AutoSize = True
        Me.lbIndx1.Location = New System.Drawing.Point(14, 42)
        Me.lbIndx1.Name = "lbIndx1"
        Me.lbIndx1.Size = New System.Drawing.Size(17, 12)
        Me.lbIndx1.TabIndex = 69
        Me.lbIndx1.Text = "1:"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Location = New System.Drawing.Point(23, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(107, 25)
        Me.Label4.TabIndex = 68
        Me.Label4.Text = "标准压力点(kPa)"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbU10
        '
        Me.lbU10.AutoSize = True
        Me.lbU10.Location = New System.Drawing.Point(107, 240)
        Me.lbU10.Name = "lbU10"
        Me.lbU10.Size = New System.Drawing.Size(23, 12)
        Me.lbU10.TabIndex = 99
        Me.lbU10.Text = "kPa"
        '
        'lbU9
        '
        Me.lbU9.AutoSize = True
        Me.lbU9.Location = New System.Drawing.Point(107, 218)
        Me.lbU9.Name = "lbU9"
        Me.lbU9.Size = New System.Drawing.Size(23, 12)
        Me.lbU9.TabIndex = 98
        Me.lbU9.Text = "kPa"
        '
        'lbU8
        '
        Me.lbU8.AutoSize = True
        Me.lbU8.Location = New System.Drawing.Point(107, 196)
        Me.lbU8.Name = "lbU8"
        Me.lbU8.Size = New System.Drawing.Size(23, 12)
        Me.lbU8.TabIndex = 97
        Me.lbU8.Text = "kPa"
        '
        'lbU7
        '
        Me.lbU7.AutoSize = True
        Me.lbU7.Location = New System.Drawing.Point(107, 174)
        Me.lbU7.Name = "lbU7"
        Me.lbU7.Size = New System.Drawing.Size(23, 12)
        Me.lbU7.TabIndex = 96
        Me.lbU7.Text = "kPa"
        '
        'lbU6
        '
        Me.lbU6.AutoSize = True
        Me.lbU6.Location = New System.Drawing.Point(107, 152)
        Me.lbU6.Name = "lbU6"
        Me.lbU6.Size = New System.Drawing.Size(23, 12)
        Me.lbU6.TabIndex = 95
        Me.lbU6.Text = "kPa"
        '
        'txt10
        '
        Me.txt10.Location = New System.Drawing.Point(37, 237)
        Me.txt10.Name = "txt10"
        Me.txt10.Size = New System.Drawing.Size(67, 21)
        Me.txt10.TabIndex = 94
        '
        'lbIndx10
        '
        Me.lbIndx10.AutoSize = True
        Me.lbIndx10.Location = New System.Drawing.Point(14, 240)
        Me.lbIndx10.Name = "lbIndx10"
        Me.lbIndx10.Size = New System.Drawing.Size(23, 12)
        Me.lbIndx10.TabIndex = 93
        Me.lbIndx10.Text = "10:"
        '
        'txt9
        '
        Me.txt9.Location = New System.Drawing.Point(37, 215)
        Me.txt9.Name = "txt9"
        Me.txt9.Size = New System.Drawing.Size(67, 21)
        Me.txt9.TabIndex = 92
        '
        'lbIndx9
        '
        Me.lbIndx9.AutoSize = True
        Me.lbIndx9.Location = New System.Drawing.Point(14, 218)
        Me.lbIndx9.Name = "lbIndx9"
        Me.lbIndx9.Size = New System.Drawing.Size(17, 12)
        Me.lbIndx9.TabIndex = 91
        Me.lbIndx9.Text = "9:"
        '
        'txt8
        '
        Me.txt8.Location = New System.Drawing.Point(37, 193)
        Me.txt8.Name = "txt8"
        Me.txt8.Size = New System.Drawing.Size(67, 21)
        Me.txt8.TabIndex = 90
        '
        'lbIndx8
        '
        Me.lbIndx8.AutoSize = True
        Me.lbIndx8.Location = New System.Drawing.Point(14, 196)
        Me.lbIndx8.Name = "lbIndx8"
        Me.lbIndx8.Size = New System.Drawing.Size(17, 12)
        Me.lbIndx8.TabIndex = 89
        Me.lbIndx8.Text = "8:"
        '
        'txt7
        '
        Me.txt7.Location = New System.Drawing.Point(37, 171)
        Me.txt7.Name = "txt7"
        Me.txt7.Size = New System.Drawing.Size(67, 21)
        Me.txt7.TabIndex = 88
        '
        'lbIndx7
        '
        Me.lbIndx7.AutoSize = True
        Me.lbIndx7.Location = New System.Drawing.Point(14, 174)
        Me.lbIndx7.Name = "lbIndx7"
        Me.lbIndx7.Size = New System.Drawing.Size(17, 12)
        Me.lbIndx7.TabIndex = 87
        Me.lbIndx7.Text = "7:"
        '
        'txt6
        '
        Me.txt6.Location = New System.Drawing.Point(37, 149)
        Me.txt6.Name = "txt6"
        Me.txt6.Size = New System.Drawing.Size(67, 21)
        Me.txt6.TabIndex = 86
        '
        'lbIndx6
        '
        Me.lbIndx6.AutoSize = True
        Me.lbIndx6.Location = New System.Drawing.Point(14, 152)
        Me.lbIndx6.Name = "lbIndx6"
        Me.lbIndx6.Size = New System.Drawing.Size(17, 12)
        Me.lbIndx6.TabIndex = 85
        Me.lbIndx6.Text = "6:"
        '
        'lbU15
        '
        Me.lbU15.AutoSize = True
        Me.lbU15.Location = New System.Drawing.Point(107, 350)
        Me.lbU15.Name = "lbU15"
        Me.lbU15.Size = New System.Drawing.Size(23, 12)
        Me.lbU15.TabIndex = 114
        Me.lbU15.Text = "kPa"
        '
        'lbU14
        '
        Me.lbU14.AutoSize = True
        Me.lbU14.Location = New System.Drawing.Point(107, 328)
        Me.lbU14.Name = "lbU14"
        Me.lbU14.Size = New System.Drawing.Size(23, 12)
        Me.lbU14.TabIndex = 113
        Me.lbU14.Text = "kPa"
        '
        'lbU13
        '
        Me.lbU13.AutoSize = True
        Me.lbU13.Location = New System.Drawing.Point(107, 306)
        Me.lbU13.Name = "lbU13"
        Me.lbU13.Size = New System.Drawing.Size(23, 12)
        Me.lbU13.TabIndex = 112
        Me.lbU13.Text = "kPa"
        '
        'lbU12
        '
        Me.lbU12.AutoSize = True
        Me.lbU12.Location = New System.Drawing.Point(107, 284)
        Me.lbU12.Name = "lbU12"
        Me.lbU12.Size = New System.Drawing.Size(23, 12)
        Me.lbU12.TabIndex = 111
        Me.lbU12.Text = "kPa"
        '
        'lbU11
        '
        Me.lbU11.AutoSize = True
        Me.lbU11.Location = New System.Drawing.Point(107, 262)
        Me.lbU11.Name = "lbU11"
        Me.lbU11.Size = New System.Drawing.Size(23, 12)
        Me.lbU11.TabIndex = 110
        Me.lbU11.Text = "kPa"
        '
        'txt15
        '
        Me.txt15.Location = New System.Drawing.Point(37, 347)
        Me.txt15.Name = "txt15"
        Me.txt15.Size = New System.Drawing.Size(67, 21)
        Me.txt15.TabIndex = 109
        '
        'lbIndx15
        '
        Me.lbIndx15.AutoSize = True
        Me.lbIndx15.Location = New System.Drawing.Point(14, 350)
        Me.lbIndx15.Name = "lbIndx15"
        Me.lbIndx15.Size = New System.Drawing.Size(23, 12)
        Me.lbIndx15.TabIndex = 108
        Me.lbIndx15.Text = "15:"
        '
        'txt14
        '
        Me.txt14.Location = New System.Drawing.Point(37, 325)
        Me.txt14.Name = "txt14"
        Me.txt14.Size = New System.Drawing.Size(67, 21)
        Me.txt14.TabIndex = 107
        '
        'lbIndx14
        '
        Me.lbIndx14.AutoSize = True
        Me.lbIndx14.Location = New System.Drawing.Point(14, 328)
        Me.lbIndx14.Name = "lbIndx14"
        Me.lbIndx14.Size = New System.Drawing.Size(23, 12)
        Me.lbIndx14.TabIndex = 106
        Me.lbIndx14.Text = "14:"
        '
        'txt13
        '
        Me.txt13.Location = New System.Drawing.Point(37, 303)
        Me.txt13.Name = "txt13"
        Me.txt13.Size = New System.Drawing.Size(67, 21)
        Me.txt13.TabIndex = 105
        '
        'lbIndx13
        '
        Me.lbIndx13.AutoSize = True
        Me.lbIndx13.Location = New System.Drawing.Point(14, 306)
        Me.lbIndx13.Name = "lbIndx13"
        Me.lbIndx13.Size = New System.Drawing.Size(23, 12)
        Me.lbIndx13.TabIndex = 104
        Me.lbIndx13.Text = "13:"
        '
        'txt12
        '
        Me.txt12.Location = New System.Drawing.Point(37, 281)
        Me.txt12.Name = "txt12"
        Me.txt12.Size = New System.Drawing.Size(67, 21)
        Me.txt12.TabIndex = 103
        '
        'lbIndx12
        '
        Me.lbIndx12.AutoSize = True
        Me.lbIndx12.Location = New System.Drawing.Point(14, 284)
        Me.lbIndx12.Name = "lbIndx12"
        Me.lbIndx12.Size = New System.Drawing.Size(23, 12)
        Me.lbIndx12.TabIndex = 102
        Me.lbIndx12.Text = "12:"
        '
        'txt11
        '
        Me.txt11.Location = New System.Drawing.Point(37, 259)
        Me.txt11.Name = "txt11"
        Me.txt11.Size = New System.Drawing.Size(67, 21)
        Me.txt11.TabIndex = 101
        '
        'lbIndx11
        '
        Me.lbIndx11.AutoSize = True
        Me.lbIndx11.Location = New System.Drawing.Point(14, 262)
        Me.lbIndx11.Name = "lbIndx11"
        Me.lbIndx11.Size = New System.Drawing.Size(23, 12)
        Me.lbIndx11.TabIndex = 100
        Me.lbIndx11.Text = "11:"
        '
        'frmLinear_ResetSP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(149, 410)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLinear_ResetSP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "标准压力点"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lbU15 As System.Windows.Forms.Label
    Friend WithEvents lbU14 As System.Windows.Forms.Label
    Friend WithEvents lbU13 As System.Windows.Forms.Label
    Friend WithEvents lbU12 As System.Windows.Forms.Label
    Friend WithEvents lbU11 As System.Windows.Forms.Label
    Friend WithEvents txt15 As System.Windows.Forms.TextBox
    Friend WithEvents lbIndx15 As System.Windows.Forms.Label
    Friend WithEvents txt14 As System.Windows.Forms.TextBox
    Friend WithEvents lbIndx14 As System.Windows.Forms.Label
    Friend WithEvents txt13 As System.Windows.Forms.TextBox
    Friend WithEvents lbIndx13 As System.Windows.Forms.Label
    Friend WithEvents txt12 As System.Windows.Forms.TextBox
    Friend WithEvents lbIndx12 As System.Windows.Forms.Label
    Friend WithEvents txt11 As System.Windows.Forms.TextBox
    Friend WithEvents lbIndx11 As System.Windows.Forms.Label
    Friend WithEvents lbU10 As System.Windows.Forms.Label
    Friend WithEvents lbU9 As System.Windows.Forms.Label
    Friend WithEvents lbU8 As System.Windows.Forms.Label
    Friend WithEvents lbU7 As System.Windows.Forms.Label
    Friend WithEvents lbU6 As System.Windows.Forms.Label
    Friend WithEvents txt10 As System.Windows.Forms.TextBox
    Friend WithEvents lbIndx10 As System.Windows.Forms.Label
    Friend WithEvents txt9 As System.Windows.Forms.TextBox
    Friend WithEvents lbIndx9 As System.Windows.Forms.Label
    Friend WithEvents txt8 As System.Windows.Forms.TextBox
    Friend WithEvents lbIndx8 As System.Windows.Forms.Label
    Friend WithEvents txt7 As System.Windows.Forms.TextBox
    Friend WithEvents lbIndx7 As System.Windows.Forms.Label
    Friend WithEvents txt6 As System.Windows.Forms.TextBox
    Friend WithEvents lbIndx6 As System.Windows.Forms.Label
    Friend WithEvents btOK As System.Windows.Forms.Button
    Friend WithEvents lbU5 As System.Windows.Forms.Label
    Friend WithEvents lbU4 As System.Windows.Forms.Label
    Friend WithEvents lbU3 As System.Windows.Forms.Label
    Friend WithEvents lbU2 As System.Windows.Forms.Label
    Friend WithEvents lbU1 As System.Windows.Forms.Label
    Friend WithEvents txt5 As System.Windows.Forms.TextBox
    Friend WithEvents lbIndx5 As System.Windows.Forms.Label
    Friend WithEvents txt4 As System.Windows.Forms.TextBox
    Friend WithEvents lbIndx4 As System.Windows.Forms.Label
    Friend WithEvents txt3 As System.Windows.Forms.TextBox
    Friend WithEvents lbIndx3 As System.Windows.Forms.Label
    Friend WithEvents txt2 As System.Windows.Forms.TextBox
    Friend WithEvents lbIndx2 As System.Windows.Forms.Label
    Friend WithEvents txt1 As System.Windows.Forms.TextBox
    Friend WithEvents lbIndx1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class

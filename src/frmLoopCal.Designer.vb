<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLoopCal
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLoopCal))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rbtCheck8 = New System.Windows.Forms.RadioButton()
        Me.rbtCheck7 = New System.Windows.Forms.RadioButton()
        Me.rbtCheck6 = New System.Windows.Forms.RadioButton()
        Me.rbtCheck5 = New System.Windows.Forms.RadioButton()
        Me.rbtCheck4 = New System.Windows.Forms.RadioButton()
        Me.rbtCheck3 = New System.Windows.Forms.RadioButton()
        Me.rbtCheck2 = New System.Windows.Forms.RadioButton()
        Me.btStopChk = New System.Windows.Forms.Button()
        Me.btSendChkData = New System.Windows.Forms.Button()
        Me.btStartChk = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCheck = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.rbtCheck1 = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btStopCal = New System.Windows.Forms.Button()
        Me.btSendCalData = New System.Windows.Forms.Button()
        Me.btStartCal = New System.Windows.Forms.Button()
        Me.lbCalUnit = New System.Windows.Forms.Label()
        Me.txtCal = New System.Windows.Forms.TextBox()
        Me.txtTheor = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rbtCal2 = New System.Windows.Forms.RadioButton()
        Me.rbtCal1 = New System.Windows.Forms.RadioButton()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbtCheck8)
        Me.GroupBox2.Controls.Add(Me.rbtCheck7)
        Me.GroupBox2.Controls.Add(Me.rbtCheck6)
        Me.GroupBox2.Controls.Add(Me.rbtCheck5)
        Me.GroupBox2.Controls.Add(Me.rbtCheck4)
        Me.GroupBox2.Controls.Add(Me.rbtCheck3)
        Me.GroupBox2.Controls.Add(Me.rbtCheck2)
        Me.GroupBox2.Controls.Add(Me.btStopChk)
        Me.GroupBox2.Controls.Add(Me.btSendChkData)
        Me.GroupBox2.Controls.Add(Me.btStartChk)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtCheck)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.rbtCheck1)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 190)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(471, 140)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "回路电流校准"
        '
        'rbtCheck8
        '
        Me.rbtCheck8.AutoSize = True
        Me.rbtCheck8.Enabled = False
        Me.rbtCheck8.Location = New System.Drawing.Point(211, 62)
        Me.rbtCheck8.Name = "rbtCheck8"
        Me.rbtCheck8.Size = New System.Drawing.Size(83, 16)
        Me.rbtCheck8.TabIndex = 16
        Me.rbtCheck8.TabStop = True
        Me.rbtCheck8.Text = "其他电流值"
        Me.rbtCheck8.UseVisualStyleBackColor = True
        '
        'rbtCheck7
        '
        Me.rbtCheck7.AutoSize = True
        Me.rbtCheck7.Enabled = False
        Me.rbtCheck7.Location = New System.Drawing.Point(130, 62)
        Me.rbtCheck7.Name = "rbtCheck7"
        Me.rbtCheck7.Size = New System.Drawing.Size(47, 16)
        Me.rbtCheck7.TabIndex = 15
        Me.rbtCheck7.TabStop = True
        Me.rbtCheck7.Text = "22mA"
        Me.rbtCheck7.UseVisualStyleBackColor = True
        '
        'rbtCheck6
        '
        Me.rbtCheck6.AutoSize = True
        Me.rbtCheck6.Enabled = False
        Me.rbtCheck6.Location = New System.Drawing.Point(44, 62)
        Me.rbtCheck6.Name = "rbtCheck6"
        Me.rbtCheck6.Size = New System.Drawing.Size(47, 16)
        Me.rbtCheck6.TabIndex = 14
        Me.rbtCheck6.TabStop = True
        Me.rbtCheck6.Text = "20mA"
        Me.rbtCheck6.UseVisualStyleBackColor = True
        '
        'rbtCheck5
        '
        Me.rbtCheck5.AutoSize = True
        Me.rbtCheck5.Enabled = False
        Me.rbtCheck5.Location = New System.Drawing.Point(369, 31)
        Me.rbtCheck5.Name = "rbtCheck5"
        Me.rbtCheck5.Size = New System.Drawing.Size(47, 16)
        Me.rbtCheck5.TabIndex = 13
        Me.rbtCheck5.TabStop = True
        Me.rbtCheck5.Text = "16mA"
        Me.rbtCheck5.UseVisualStyleBackColor = True
        '
        'rbtCheck4
        '
        Me.rbtCheck4.AutoSize = True
        Me.rbtCheck4.Enabled = False
        Me.rbtCheck4.Location = New System.Drawing.Point(292, 31)
        Me.rbtCheck4.Name = "rbtCheck4"
        Me.rbtCheck4.Size = New System.Drawing.Size(47, 16)
        Me.rbtCheck4.TabIndex = 12
        Me.rbtCheck4.TabStop = True
        Me.rbtCheck4.Text = "12mA"
        Me.rbtCheck4.UseVisualStyleBackColor = True
        '
        'rbtCheck3
        '
        Me.rbtCheck3.AutoSize = True
        Me.rbtCheck3.Enabled = False
        Me.rbtCheck3.Location = New System.Drawing.Point(211, 31)
        Me.rbtCheck3.Name = "rbtCheck3"
        Me.rbtCheck3.Size = New System.Drawing.Size(41, 16)
        Me.rbtCheck3.TabIndex = 11
        Me.rbtCheck3.TabStop = True
        Me.rbtCheck3.Text = "8mA"
        Me.rbtCheck3.UseVisualStyleBackColor = True
        '
        'rbtCheck2
        '
        Me.rbtCheck2.AutoSize = True
        Me.rbtCheck2.Enabled = False
        Me.rbtCheck2.Location = New System.Drawing.Point(130, 29)
        Me.rbtCheck2.Name = "rbtCheck2"
        Me.rbtCheck2.Size = New System.Drawing.Size(41, 16)
        Me.rbtCheck2.TabIndex = 10
        Me.rbtCheck2.TabStop = True
        Me.rbtCheck2.Text = "4mA"
        Me.rbtCheck2.UseVisualStyleBackColor = True
        '
        'btStopChk
        '
        Me.btStopChk.Enabled = False
        Me.btStopChk.Location = New System.Drawing.Point(288, 93)
        Me.btStopChk.Name = "btStopChk"
        Me.btStopChk.Size = New System.Drawing.Size(79, 31)
        Me.btStopChk.TabIndex = 9
        Me.btStopChk.Text = "退出测试"
        Me.btStopChk.UseVisualStyleBackColor = True
        '
        'btSendChkData
        '
        Me.btSendChkData.Enabled = False
        Me.btSendChkData.Location = New System.Drawing.Point(193, 93)
        Me.btSendChkData.Name = "btSendChkData"
        Me.btSendChkData.Size = New System.Drawing.Size(79, 31)
        Me.btSendChkData.TabIndex = 8
        Me.btSendChkData.Text = "发送数据"
        Me.btSendChkData.UseVisualStyleBackColor = True
        '
        'btStartChk
        '
        Me.btStartChk.Location = New System.Drawing.Point(98, 93)
        Me.btStartChk.Name = "btStartChk"
        Me.btStartChk.Size = New System.Drawing.Size(79, 31)
        Me.btStartChk.TabIndex = 7
        Me.btStartChk.Text = "进入测试"
        Me.btStartChk.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Enabled = False
        Me.Label4.Location = New System.Drawing.Point(390, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 12)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "mA"
        '
        'txtCheck
        '
        Me.txtCheck.Enabled = False
        Me.txtCheck.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCheck.Location = New System.Drawing.Point(300, 58)
        Me.txtCheck.Name = "txtCheck"
        Me.txtCheck.Size = New System.Drawing.Size(84, 24)
        Me.txtCheck.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Enabled = False
        Me.Label5.Location = New System.Drawing.Point(209, 64)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 12)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "调  整  值："
        '
        'rbtCheck1
        '
        Me.rbtCheck1.AutoSize = True
        Me.rbtCheck1.Enabled = False
        Me.rbtCheck1.Location = New System.Drawing.Point(44, 29)
        Me.rbtCheck1.Name = "rbtCheck1"
        Me.rbtCheck1.Size = New System.Drawing.Size(53, 16)
        Me.rbtCheck1.TabIndex = 0
        Me.rbtCheck1.TabStop = True
        Me.rbtCheck1.Text = "3.8mA"
        Me.rbtCheck1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btStopCal)
        Me.GroupBox1.Controls.Add(Me.btSendCalData)
        Me.GroupBox1.Controls.Add(Me.btStartCal)
        Me.GroupBox1.Controls.Add(Me.lbCalUnit)
        Me.GroupBox1.Controls.Add(Me.txtCal)
        Me.GroupBox1.Controls.Add(Me.txtTheor)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.rbtCal2)
        Me.GroupBox1.Controls.Add(Me.rbtCal1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(471, 160)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "回路电流校准"
        '
        'btStopCal
        '
        Me.btStopCal.Enabled = False
        Me.btStopCal.Location = New System.Drawing.Point(288, 119)
        Me.btStopCal.Name = "btStopCal"
        Me.btStopCal.Size = New System.Drawing.Size(79, 31)
        Me.btStopCal.TabIndex = 9
        Me.btStopCal.Text = "退出校准"
        Me.btStopCal.UseVisualStyleBackColor = True
        '
        'btSendCalData
        '
        Me.btSendCalData.Enabled = False
        Me.btSendCalData.Location = New System.Drawing.Point(193, 119)
        Me.btSendCalData.Name = "btSendCalData"
        Me.btSendCalData.Size = New System.Drawing.Size(79, 31)
        Me.btSendCalData.TabIndex = 8
        Me.btSendCalData.Text = "发送数据"
        Me.btSendCalData.UseVisualStyleBackColor = True
        '
        'btStartCal
        '
        Me.btStartCal.Location = New System.Drawing.Point(98, 119)
        Me.btStartCal.Name = "btStartCal"
        Me.btStartCal.Size = New System.Drawing.Size(79, 31)
        Me.btStartCal.TabIndex = 7
        Me.btStartCal.Text = "进入校准"
        Me.btStartCal.UseVisualStyleBackColor = True
        '
        'lbCalUnit
        '
        Me.lbCalUnit.AutoSize = True
        Me.lbCalUnit.Location = New System.Drawing.Point(330, 78)
        Me.lbCalUnit.Name = "lbCalUnit"
        Me.lbCalUnit.Size = New System.Drawing.Size(17, 12)
        Me.lbCalUnit.TabIndex = 6
        Me.lbCalUnit.Text = "mA"
        '
        'txtCal
        '
        Me.txtCal.Enabled = False
        Me.txtCal.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCal.Location = New System.Drawing.Point(211, 72)
        Me.txtCal.Name = "txtCal"
        Me.txtCal.Size = New System.Drawing.Size(113, 24)
        Me.txtCal.TabIndex = 5
        '
        'txtTheor
        '
        Me.txtTheor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTheor.Enabled = False
        Me.txtTheor.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTheor.FormattingEnabled = True
        Me.txtTheor.Items.AddRange(New Object() {"4mA", "20mA"})
        Me.txtTheor.Location = New System.Drawing.Point(211, 42)
        Me.txtTheor.Name = "txtTheor"
        Me.txtTheor.Size = New System.Drawing.Size(113, 24)
        Me.txtTheor.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(128, 78)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 12)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "调  整  值："
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(128, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 12)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "输出理论值："
        '
        'rbtCal2
        '
        Me.rbtCal2.AutoSize = True
        Me.rbtCal2.Location = New System.Drawing.Point(230, 20)
        Me.rbtCal2.Name = "rbtCal2"
        Me.rbtCal2.Size = New System.Drawing.Size(137, 16)
        Me.rbtCal2.TabIndex = 1
        Me.rbtCal2.TabStop = True
        Me.rbtCal2.Text = "使用标准250欧姆电阻"
        Me.rbtCal2.UseVisualStyleBackColor = True
        '
        'rbtCal1
        '
        Me.rbtCal1.AutoSize = True
        Me.rbtCal1.Location = New System.Drawing.Point(98, 20)
        Me.rbtCal1.Name = "rbtCal1"
        Me.rbtCal1.Size = New System.Drawing.Size(107, 16)
        Me.rbtCal1.TabIndex = 0
        Me.rbtCal1.TabStop = True
        Me.rbtCal1.Text = "使用标准电流表"
        Me.rbtCal1.UseVisualStyleBackColor = True
        '
        'frmLoopCal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(493, 349)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLoopCal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "回路电流校准"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtCheck8 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtCheck7 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtCheck6 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtCheck5 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtCheck4 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtCheck3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtCheck2 As System.Windows.Forms.RadioButton
    Friend WithEvents btStopChk As System.Windows.Forms.Button
    Friend WithEvents btSendChkData As System.Windows.Forms.Button
    Friend WithEvents btStartChk As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtCheck As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents rbtCheck1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btStopCal As System.Windows.Forms.Button
    Friend WithEvents btSendCalData As System.Windows.Forms.Button
    Friend WithEvents btStartCal As System.Windows.Forms.Button
    Friend WithEvents lbCalUnit As System.Windows.Forms.Label
    Friend WithEvents txtCal As System.Windows.Forms.TextBox
    Friend WithEvents txtTheor As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rbtCal2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtCal1 As System.Windows.Forms.RadioButton
End Class

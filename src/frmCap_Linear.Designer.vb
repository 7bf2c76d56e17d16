<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCap_Linear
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCap_Linear))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.gbOpt = New System.Windows.Forms.GroupBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Dgv1 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbAddress = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbSN = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbSensorLowLimit = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lbSensorUpLimit = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lbAD = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lbError = New System.Windows.Forms.Label()
        Me.cmbCount = New System.Windows.Forms.ComboBox()
        Me.cmbPoint = New System.Windows.Forms.ComboBox()
        Me.cmbUP_Down = New System.Windows.Forms.ComboBox()
        Me.btResetSP = New System.Windows.Forms.Button()
        Me.btRdCurr = New System.Windows.Forms.Button()
        Me.btWrCurr = New System.Windows.Forms.Button()
        Me.wkRdADC = New System.ComponentModel.BackgroundWorker()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.gbOpt.SuspendLayout()
        CType(Me.Dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ListBox1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(120, 370)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "在线设备"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.lbAddress)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.lbSN)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.lbSensorLowLimit)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.lbSensorUpLimit)
        Me.GroupBox2.Location = New System.Drawing.Point(140, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(500, 50)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "传感器信息"
        '
        'gbOpt
        '
        Me.gbOpt.Controls.Add(Me.Label2)
        Me.gbOpt.Controls.Add(Me.Label4)
        Me.gbOpt.Controls.Add(Me.Label6)
        Me.gbOpt.Controls.Add(Me.Label8)
        Me.gbOpt.Controls.Add(Me.lbAD)
        Me.gbOpt.Controls.Add(Me.Label9)
        Me.gbOpt.Controls.Add(Me.lbError)
        Me.gbOpt.Controls.Add(Me.cmbCount)
        Me.gbOpt.Controls.Add(Me.cmbPoint)
        Me.gbOpt.Controls.Add(Me.cmbUP_Down)
        Me.gbOpt.Controls.Add(Me.btResetSP)
        Me.gbOpt.Controls.Add(Me.btRdCurr)
        Me.gbOpt.Controls.Add(Me.btWrCurr)
        Me.gbOpt.Location = New System.Drawing.Point(470, 70)
        Me.gbOpt.Name = "gbOpt"
        Me.gbOpt.Size = New System.Drawing.Size(170, 312)
        Me.gbOpt.TabIndex = 3
        Me.gbOpt.TabStop = False
        Me.gbOpt.Text = "操作"
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 12
        Me.ListBox1.Location = New System.Drawing.Point(6, 20)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(108, 340)
        Me.ListBox1.TabIndex = 0
        '
        'Dgv1
        '
        Me.Dgv1.AllowUserToAddRows = False
        Me.Dgv1.AllowUserToDeleteRows = False
        Me.Dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Dgv1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4})
        Me.Dgv1.Location = New System.Drawing.Point(140, 70)
        Me.Dgv1.Name = "Dgv1"
        Me.Dgv1.ReadOnly = True
        Me.Dgv1.RowHeadersVisible = False
        Me.Dgv1.RowTemplate.Height = 23
        Me.Dgv1.Size = New System.Drawing.Size(322, 312)
        Me.Dgv1.TabIndex = 2
        '
        'Column1
        '
        Me.Column1.HeaderText = "序号"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 50
        '
        'Column2
        '
        Me.Column2.HeaderText = "设定压力"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 80
        '
        'Column3
        '
        Me.Column3.HeaderText = "上行程"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 80
        '
        'Column4
        '
        Me.Column4.HeaderText = "下行程"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 80
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "地址："
        '
        'lbAddress
        '
        Me.lbAddress.AutoSize = True
        Me.lbAddress.Location = New System.Drawing.Point(50, 22)
        Me.lbAddress.Name = "lbAddress"
        Me.lbAddress.TabIndex = 1
        Me.lbAddress.Text = ""
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(100, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "序列号："
        '
        'lbSN
        '
        Me.lbSN.AutoSize = True
        Me.lbSN.Location = New System.Drawing.Point(160, 22)
        Me.lbSN.Name = "lbSN"
        Me.lbSN.TabIndex = 3
        Me.lbSN.Text = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(230, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "量程下限："
        '
        'lbSensorLowLimit
        '
        Me.lbSensorLowLimit.AutoSize = True
        Me.lbSensorLowLimit.Location = New System.Drawing.Point(300, 22)
        Me.lbSensorLowLimit.Name = "lbSensorLowLimit"
        Me.lbSensorLowLimit.TabIndex = 5
        Me.lbSensorLowLimit.Text = ""
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(370, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "量程上限："
        '
        'lbSensorUpLimit
        '
        Me.lbSensorUpLimit.AutoSize = True
        Me.lbSensorUpLimit.Location = New System.Drawing.Point(440, 22)
        Me.lbSensorUpLimit.Name = "lbSensorUpLimit"
        Me.lbSensorUpLimit.TabIndex = 7
        Me.lbSensorUpLimit.Text = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "点数："
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "压力点："
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 86)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "行程："
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 116)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "AD值："
        '
        'lbAD
        '
        Me.lbAD.AutoSize = True
        Me.lbAD.Location = New System.Drawing.Point(70, 116)
        Me.lbAD.Name = "lbAD"
        Me.lbAD.TabIndex = 12
        Me.lbAD.Text = ""
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(10, 256)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "最大误差："
        '
        'lbError
        '
        Me.lbError.AutoSize = True
        Me.lbError.Location = New System.Drawing.Point(80, 256)
        Me.lbError.Name = "lbError"
        Me.lbError.TabIndex = 14
        Me.lbError.Text = ""
        '
        'cmbCount
        '
        Me.cmbCount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCount.FormattingEnabled = True
        Me.cmbCount.Location = New System.Drawing.Point(70, 22)
        Me.cmbCount.Name = "cmbCount"
        Me.cmbCount.Size = New System.Drawing.Size(90, 20)
        Me.cmbCount.TabIndex = 15
        '
        'cmbPoint
        '
        Me.cmbPoint.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPoint.FormattingEnabled = True
        Me.cmbPoint.Location = New System.Drawing.Point(70, 52)
        Me.cmbPoint.Name = "cmbPoint"
        Me.cmbPoint.Size = New System.Drawing.Size(90, 20)
        Me.cmbPoint.TabIndex = 16
        '
        'cmbUP_Down
        '
        Me.cmbUP_Down.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUP_Down.FormattingEnabled = True
        Me.cmbUP_Down.Items.AddRange(New Object() {"上行程", "下行程"})
        Me.cmbUP_Down.Location = New System.Drawing.Point(70, 82)
        Me.cmbUP_Down.Name = "cmbUP_Down"
        Me.cmbUP_Down.Size = New System.Drawing.Size(90, 20)
        Me.cmbUP_Down.TabIndex = 17
        '
        'btResetSP
        '
        Me.btResetSP.Location = New System.Drawing.Point(10, 146)
        Me.btResetSP.Name = "btResetSP"
        Me.btResetSP.Size = New System.Drawing.Size(150, 27)
        Me.btResetSP.TabIndex = 18
        Me.btResetSP.Text = "设定压力点"
        Me.btResetSP.UseVisualStyleBackColor = True
        '
        'btRdCurr
        '
        Me.btRdCurr.Location = New System.Drawing.Point(10, 181)
        Me.btRdCurr.Name = "btRdCurr"
        Me.btRdCurr.Size = New System.Drawing.Size(150, 27)
        Me.btRdCurr.TabIndex = 19
        Me.btRdCurr.Text = "采集"
        Me.btRdCurr.UseVisualStyleBackColor = True
        '
        'btWrCurr
        '
        Me.btWrCurr.Location = New System.Drawing.Point(10, 216)
        Me.btWrCurr.Name = "btWrCurr"
        Me.btWrCurr.Size = New System.Drawing.Size(150, 27)
        Me.btWrCurr.TabIndex = 20
        Me.btWrCurr.Text = "下载"
        Me.btWrCurr.UseVisualStyleBackColor = True
        '
        'frmCap_Linear
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(652, 394)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Dgv1)
        Me.Controls.Add(Me.gbOpt)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmCap_Linear"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "线性校准"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.gbOpt.ResumeLayout(False)
        Me.gbOpt.PerformLayout()
        CType(Me.Dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents gbOpt As System.Windows.Forms.GroupBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Dgv1 As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbAddress As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbSN As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lbSensorLowLimit As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lbSensorUpLimit As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lbAD As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lbError As System.Windows.Forms.Label
    Friend WithEvents cmbCount As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPoint As System.Windows.Forms.ComboBox
    Friend WithEvents cmbUP_Down As System.Windows.Forms.ComboBox
    Friend WithEvents btResetSP As System.Windows.Forms.Button
    Friend WithEvents btRdCurr As System.Windows.Forms.Button
    Friend WithEvents btWrCurr As System.Windows.Forms.Button
    Private WithEvents wkRdADC As System.ComponentModel.BackgroundWorker
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCfg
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCfg))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btWrite = New System.Windows.Forms.Button()
        Me.btRead = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btUpOffset = New System.Windows.Forms.Button()
        Me.btLowOffset = New System.Windows.Forms.Button()
        Me.btZeroOffset = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cbSensorUnit = New System.Windows.Forms.Label()
        Me.txtMinSpan = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtSensorUpper = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtSensorLower = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtSensorSn = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cbFunction = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtSpan = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtZero = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cbCfgPVUnit = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtDamp = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cbScanSVUnit = New System.Windows.Forms.Label()
        Me.cbScanPVUnit = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtScanPercent = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtScanCurrent = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtScanSV = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtScanPV = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.wrkReadCfg = New System.ComponentModel.BackgroundWorker()
        Me.wrkWriteCfg = New System.ComponentModel.BackgroundWorker()
        Me.wrkSetUnit = New System.ComponentModel.BackgroundWorker()
        Me.wrkPVClr = New System.ComponentModel.BackgroundWorker()
        Me.wrkZeroOffset = New System.ComponentModel.BackgroundWorker()
        Me.wrkSpanOffset = New System.ComponentModel.BackgroundWorker()
        Me.wrkScan = New System.ComponentModel.BackgroundWorker()
        Me.Panel1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btWrite)
        Me.Panel1.Controls.Add(Me.btRead)
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(654, 445)
        Me.Panel1.TabIndex = 0
        '
        'btWrite
        '
        Me.btWrite.Location = New System.Drawing.Point(475, 394)
        Me.btWrite.Name = "btWrite"
        Me.btWrite.Size = New System.Drawing.Size(81, 32)
        Me.btWrite.TabIndex = 12
        Me.btWrite.Text = "应用(&W)"
        Me.btWrite.UseVisualStyleBackColor = True
        '
        'btRead
        '
        Me.btRead.Location = New System.Drawing.Point(90, 394)
        Me.btRead.Name = "btRead"
        Me.btRead.Size = New System.Drawing.Size(81, 32)
        Me.btRead.TabIndex = 11
        Me.btRead.Text = "读出(&R)"
        Me.btRead.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btUpOffset)
        Me.GroupBox4.Controls.Add(Me.btLowOffset)
        Me.GroupBox4.Controls.Add(Me.btZeroOffset)
        Me.GroupBox4.Location = New System.Drawing.Point(349, 4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(299, 164)
        Me.GroupBox4.TabIndex = 10
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "校准"
        '
        'btUpOffset
        '
        Me.btUpOffset.Location = New System.Drawing.Point(78, 109)
        Me.btUpOffset.Name = "btUpOffset"
        Me.btUpOffset.Size = New System.Drawing.Size(139, 26)
        Me.btUpOffset.TabIndex = 2
        Me.btUpOffset.Text = "满程迁移"
        Me.btUpOffset.UseVisualStyleBackColor = True
        '
        'btLowOffset
        '
        Me.btLowOffset.Location = New System.Drawing.Point(78, 70)
        Me.btLowOffset.Name = "btLowOffset"
        Me.btLowOffset.Size = New System.Drawing.Size(139, 26)
        Me.btLowOffset.TabIndex = 1
        Me.btLowOffset.Text = "零点迁移"
        Me.btLowOffset.UseVisualStyleBackColor = True
        '
        'btZeroOffset
        '
        Me.btZeroOffset.Location = New System.Drawing.Point(78, 31)
        Me.btZeroOffset.Name = "btZeroOffset"
        Me.btZeroOffset.Size = New System.Drawing.Size(139, 26)
        Me.btZeroOffset.TabIndex = 0
        Me.btZeroOffset.Text = "主变量清零"
        Me.btZeroOffset.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cbSensorUnit)
        Me.GroupBox3.Controls.Add(Me.txtMinSpan)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.txtSensorUpper)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.txtSensorLower)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.txtSensorSn)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Location = New System.Drawing.Point(349, 180)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(299, 198)
        Me.GroupBox3.TabIndex = 9
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "主变量传感器信息"
        '
        'cbSensorUnit
        '
        Me.cbSensorUnit.AutoSize = True
        Me.cbSensorUnit.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.cbSensorUnit.ForeColor = System.Drawing.Color.Black
        Me.cbSensorUnit.Location = New System.Drawing.Point(150, 166)
        Me.cbSensorUnit.Name = "cbSensorUnit"
        Me.cbSensorUnit.Size = New System.Drawing.Size(0, 16)
        Me.cbSensorUnit.TabIndex = 19
        Me.cbSensorUnit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMinSpan
        '
        Me.txtMinSpan.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMinSpan.ForeColor = System.Drawing.Color.Black
        Me.txtMinSpan.Location = New System.Drawing.Point(150, 127)
        Me.txtMinSpan.Name = "txtMinSpan"
        Me.txtMinSpan.ReadOnly = True
        Me.txtMinSpan.Size = New System.Drawing.Size(106, 24)
        Me.txtMinSpan.TabIndex = 18
        Me.txtMinSpan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(79, 133)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(65, 12)
        Me.Label16.TabIndex = 17
        Me.Label16.Text = "最小跨度："
        '
        'txtSensorUpper
        '
        Me.txtSensorUpper.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSensorUpper.ForeColor = System.Drawing.Color.Black
        Me.txtSensorUpper.Location = New System.Drawing.Point(150, 93)
        Me.txtSensorUpper.Name = "txtSensorUpper"
        Me.txtSensorUpper.ReadOnly = True
        Me.txtSensorUpper.Size = New System.Drawing.Size(106, 24)
        Me.txtSensorUpper.TabIndex = 16
        Me.txtSensorUpper.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(79, 99)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 12)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "量程上限："
        '
        'txtSensorLower
        '
        Me.txtSensorLower.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSensorLower.ForeColor = System.Drawing.Color.Black
        Me.txtSensorLower.Location = New System.Drawing.Point(150, 59)
        Me.txtSensorLower.Name = "txtSensorLower"
        Me.txtSensorLower.ReadOnly = True
        Me.txtSensorLower.Size = New System.Drawing.Size(106, 24)
        Me.txtSensorLower.TabIndex = 14
        Me.txtSensorLower.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(79, 65)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(65, 12)
        Me.Label14.TabIndex = 13
        Me.Label14.Text = "量程下限："
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(103, 166)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(41, 12)
        Me.Label15.TabIndex = 11
        Me.Label15.Text = "单位："
        '
        'txtSensorSn
        '
        Me.txtSensorSn.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSensorSn.ForeColor = System.Drawing.Color.Black
        Me.txtSensorSn.Location = New System.Drawing.Point(150, 25)
        Me.txtSensorSn.Name = "txtSensorSn"
        Me.txtSensorSn.ReadOnly = True
        Me.txtSensorSn.Size = New System.Drawing.Size(106, 24)
        Me.txtSensorSn.TabIndex = 1
        Me.txtSensorSn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(25, 31)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(119, 12)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "传感器序列号(Hex)："
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cbFunction)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.txtSpan)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txtZero)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.cbCfgPVUnit)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.txtDamp)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 180)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(337, 198)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "主变量输出信息"
        '
        'cbFunction
        '
        Me.cbFunction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFunction.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.cbFunction.FormattingEnabled = True
        Me.cbFunction.Items.AddRange(New Object() {"Linear", "Square Root"})
        Me.cbFunction.Location = New System.Drawing.Point(118, 161)
        Me.cbFunction.Name = "cbFunction"
        Me.cbFunction.Size = New System.Drawing.Size(130, 24)
        Me.cbFunction.TabIndex = 14
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(47, 166)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 12)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "传递函数："
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(266, 132)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(17, 12)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "秒"
        '
        'txtSpan
        '
        Me.txtSpan.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpan.Location = New System.Drawing.Point(118, 92)
        Me.txtSpan.Name = "txtSpan"
        Me.txtSpan.Size = New System.Drawing.Size(130, 24)
        Me.txtSpan.TabIndex = 10
        Me.txtSpan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(47, 98)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 12)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "量程上限："
        '
        'txtZero
        '
        Me.txtZero.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZero.Location = New System.Drawing.Point(118, 58)
        Me.txtZero.Name = "txtZero"
        Me.txtZero.Size = New System.Drawing.Size(130, 24)
        Me.txtZero.TabIndex = 7
        Me.txtZero.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(47, 64)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 12)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "量程下限："
        '
        'cbCfgPVUnit
        '
        Me.cbCfgPVUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCfgPVUnit.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.cbCfgPVUnit.FormattingEnabled = True
        Me.cbCfgPVUnit.Location = New System.Drawing.Point(118, 25)
        Me.cbCfgPVUnit.Name = "cbCfgPVUnit"
        Me.cbCfgPVUnit.Size = New System.Drawing.Size(130, 24)
        Me.cbCfgPVUnit.TabIndex = 5
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(35, 30)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(77, 12)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "主变量单位："
        '
        'txtDamp
        '
        Me.txtDamp.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDamp.Location = New System.Drawing.Point(118, 126)
        Me.txtDamp.Name = "txtDamp"
        Me.txtDamp.Size = New System.Drawing.Size(130, 24)
        Me.txtDamp.TabIndex = 1
        Me.txtDamp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(47, 132)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(65, 12)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "阻尼时间："
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cbScanSVUnit)
        Me.GroupBox1.Controls.Add(Me.cbScanPVUnit)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtScanPercent)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtScanCurrent)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtScanSV)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtScanPV)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(337, 164)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        '
        'cbScanSVUnit
        '
        Me.cbScanSVUnit.AutoSize = True
        Me.cbScanSVUnit.Location = New System.Drawing.Point(259, 65)
        Me.cbScanSVUnit.Name = "cbScanSVUnit"
        Me.cbScanSVUnit.Size = New System.Drawing.Size(0, 12)
        Me.cbScanSVUnit.TabIndex = 13
        Me.cbScanSVUnit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbScanPVUnit
        '
        Me.cbScanPVUnit.AutoSize = True
        Me.cbScanPVUnit.Location = New System.Drawing.Point(259, 31)
        Me.cbScanPVUnit.Name = "cbScanPVUnit"
        Me.cbScanPVUnit.Size = New System.Drawing.Size(0, 12)
        Me.cbScanPVUnit.TabIndex = 12
        Me.cbScanPVUnit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(259, 133)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(11, 12)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "%"
        '
        'txtScanPercent
        '
        Me.txtScanPercent.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtScanPercent.Location = New System.Drawing.Point(118, 127)
        Me.txtScanPercent.Name = "txtScanPercent"
        Me.txtScanPercent.ReadOnly = True
        Me.txtScanPercent.Size = New System.Drawing.Size(119, 24)
        Me.txtScanPercent.TabIndex = 10
        Me.txtScanPercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(66, 133)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 12)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "百分比："
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(259, 99)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 12)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "mA"
        '
        'txtScanCurrent
        '
        Me.txtScanCurrent.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtScanCurrent.Location = New System.Drawing.Point(118, 93)
        Me.txtScanCurrent.Name = "txtScanCurrent"
        Me.txtScanCurrent.ReadOnly = True
        Me.txtScanCurrent.Size = New System.Drawing.Size(119, 24)
        Me.txtScanCurrent.TabIndex = 7
        Me.txtScanCurrent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(66, 99)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 12)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "电流值："
        '
        'txtScanSV
        '
        Me.txtScanSV.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtScanSV.Location = New System.Drawing.Point(118, 59)
        Me.txtScanSV.Name = "txtScanSV"
        Me.txtScanSV.ReadOnly = True
        Me.txtScanSV.Size = New System.Drawing.Size(119, 24)
        Me.txtScanSV.TabIndex = 4
        Me.txtScanSV.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(54, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 12)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "第二变量："
        '
        'txtScanPV
        '
        Me.txtScanPV.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtScanPV.Location = New System.Drawing.Point(118, 25)
        Me.txtScanPV.Name = "txtScanPV"
        Me.txtScanPV.ReadOnly = True
        Me.txtScanPV.Size = New System.Drawing.Size(119, 24)
        Me.txtScanPV.TabIndex = 1
        Me.txtScanPV.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(66, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "主变量："
        '
        'wrkReadCfg
        '
        '
        'wrkWriteCfg
        '
        '
        'wrkSetUnit
        '
        '
        'wrkPVClr
        '
        '
        'wrkZeroOffset
        '
        '
        'wrkSpanOffset
        '
        '
        'wrkScan
        '
        '
        'frmCfg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(654, 445)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCfg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "设备组态"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btWrite As System.Windows.Forms.Button
    Friend WithEvents btRead As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btUpOffset As System.Windows.Forms.Button
    Friend WithEvents btLowOffset As System.Windows.Forms.Button
    Friend WithEvents btZeroOffset As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtMinSpan As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtSensorUpper As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtSensorLower As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtSensorSn As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cbFunction As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtSpan As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtZero As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cbCfgPVUnit As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtDamp As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtScanPercent As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtScanCurrent As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtScanSV As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtScanPV As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents wrkReadCfg As System.ComponentModel.BackgroundWorker
    Private WithEvents wrkWriteCfg As System.ComponentModel.BackgroundWorker
    Private WithEvents wrkSetUnit As System.ComponentModel.BackgroundWorker
    Private WithEvents wrkPVClr As System.ComponentModel.BackgroundWorker
    Private WithEvents wrkZeroOffset As System.ComponentModel.BackgroundWorker
    Private WithEvents wrkSpanOffset As System.ComponentModel.BackgroundWorker
    Private WithEvents wrkScan As System.ComponentModel.BackgroundWorker
    Friend WithEvents cbScanSVUnit As System.Windows.Forms.Label
    Friend WithEvents cbScanPVUnit As System.Windows.Forms.Label
    Friend WithEvents cbSensorUnit As System.Windows.Forms.Label
End Class

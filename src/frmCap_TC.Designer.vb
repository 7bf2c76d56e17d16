<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCap_TC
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCap_TC))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkAuto = New System.Windows.Forms.CheckBox()
        Me.btAuto = New System.Windows.Forms.Button()
        Me.gbOpt = New System.Windows.Forms.GroupBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.chkIgnoreBack = New System.Windows.Forms.CheckBox()
        Me.chkDefaultTC = New System.Windows.Forms.CheckBox()
        Me.btWrAll = New System.Windows.Forms.Button()
        Me.btRdAll = New System.Windows.Forms.Button()
        Me.btSave = New System.Windows.Forms.Button()
        Me.btImport = New System.Windows.Forms.Button()
        Me.cmbTemp = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbUP_Down = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btRdCurr = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbCount = New System.Windows.Forms.ComboBox()
        Me.btWrCurr = New System.Windows.Forms.Button()
        Me.gbLin = New System.Windows.Forms.GroupBox()
        Me.btResetSP = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtHighTemp = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtMidTemp = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtLowTemp = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Dgv1 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lbSensorUpLimit = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lbSensorLowLimit = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbSN = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbAddress = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.wkRdADC = New System.ComponentModel.BackgroundWorker()
        Me.wkRdALL = New System.ComponentModel.BackgroundWorker()
        Me.timAuto = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        Me.gbOpt.SuspendLayout()
        Me.gbLin.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.Dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.chkAuto)
        Me.Panel1.Controls.Add(Me.btAuto)
        Me.Panel1.Controls.Add(Me.gbOpt)
        Me.Panel1.Controls.Add(Me.gbLin)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(760, 413)
        Me.Panel1.TabIndex = 0
        '
        'chkAuto
        '
        Me.chkAuto.AutoSize = True
        Me.chkAuto.Location = New System.Drawing.Point(281, 392)
        Me.chkAuto.Name = "chkAuto"
        Me.chkAuto.Size = New System.Drawing.Size(84, 16)
        Me.chkAuto.TabIndex = 127
        Me.chkAuto.Text = "全自动采集"
        Me.chkAuto.UseVisualStyleBackColor = True
        '
        'btAuto
        '
        Me.btAuto.Enabled = False
        Me.btAuto.Location = New System.Drawing.Point(439, 388)
        Me.btAuto.Name = "btAuto"
        Me.btAuto.Size = New System.Drawing.Size(110, 22)
        Me.btAuto.TabIndex = 128
        Me.btAuto.Text = "开始"
        Me.btAuto.UseVisualStyleBackColor = True
        '
        'gbOpt
        '
        Me.gbOpt.Controls.Add(Me.GroupBox12)
        Me.gbOpt.Controls.Add(Me.GroupBox11)
        Me.gbOpt.Controls.Add(Me.GroupBox10)
        Me.gbOpt.Controls.Add(Me.GroupBox9)
        Me.gbOpt.Controls.Add(Me.chkIgnoreBack)
        Me.gbOpt.Controls.Add(Me.chkDefaultTC)
        Me.gbOpt.Controls.Add(Me.btWrAll)
        Me.gbOpt.Controls.Add(Me.btRdAll)
        Me.gbOpt.Controls.Add(Me.btSave)
        Me.gbOpt.Controls.Add(Me.btImport)
        Me.gbOpt.Controls.Add(Me.cmbTemp)
        Me.gbOpt.Controls.Add(Me.Label2)
        Me.gbOpt.Controls.Add(Me.cmbUP_Down)
        Me.gbOpt.Controls.Add(Me.Label4)
        Me.gbOpt.Controls.Add(Me.btRdCurr)
        Me.gbOpt.Controls.Add(Me.Label8)
        Me.gbOpt.Controls.Add(Me.cmbCount)
        Me.gbOpt.Controls.Add(Me.btWrCurr)
        Me.gbOpt.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbOpt.Location = New System.Drawing.Point(91, 280)
        Me.gbOpt.Name = "gbOpt"
        Me.gbOpt.Size = New System.Drawing.Size(669, 102)
        Me.gbOpt.TabIndex = 115
        Me.gbOpt.TabStop = False
        Me.gbOpt.Text = "操作"
        '
        'GroupBox12
        '
        Me.GroupBox12.Location = New System.Drawing.Point(560, 12)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(2, 84)
        Me.GroupBox12.TabIndex = 144
        Me.GroupBox12.TabStop = False
        '
        'GroupBox11
        '
        Me.GroupBox11.Location = New System.Drawing.Point(418, 14)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(2, 84)
        Me.GroupBox11.TabIndex = 143
        Me.GroupBox11.TabStop = False
        '
        'GroupBox10
        '
        Me.GroupBox10.Location = New System.Drawing.Point(256, 14)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(2, 84)
        Me.GroupBox10.TabIndex = 143
        Me.GroupBox10.TabStop = False
        '
        'GroupBox9
        '
        Me.GroupBox9.Location = New System.Drawing.Point(84, 12)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(2, 84)
        Me.GroupBox9.TabIndex = 142
        Me.GroupBox9.TabStop = False
        '
        'chkIgnoreBack
        '
        Me.chkIgnoreBack.AutoSize = True
        Me.chkIgnoreBack.Location = New System.Drawing.Point(281, 72)
        Me.chkIgnoreBack.Name = "chkIgnoreBack"
        Me.chkIgnoreBack.Size = New System.Drawing.Size(96, 16)
        Me.chkIgnoreBack.TabIndex = 129
        Me.chkIgnoreBack.Text = "忽略回程影响"
        Me.chkIgnoreBack.UseVisualStyleBackColor = True
        '
        'chkDefaultTC
        '
        Me.chkDefaultTC.AutoSize = True
        Me.chkDefaultTC.Location = New System.Drawing.Point(106, 72)
        Me.chkDefaultTC.Name = "chkDefaultTC"
        Me.chkDefaultTC.Size = New System.Drawing.Size(96, 16)
        Me.chkDefaultTC.TabIndex = 128
        Me.chkDefaultTC.Text = "忽略温度影响"
        Me.chkDefaultTC.UseVisualStyleBackColor = True
        '
        'btWrAll
        '
        Me.btWrAll.Location = New System.Drawing.Point(577, 72)
        Me.btWrAll.Name = "btWrAll"
        Me.btWrAll.Size = New System.Drawing.Size(79, 24)
        Me.btWrAll.TabIndex = 124
        Me.btWrAll.Text = "下载全部"
        Me.btWrAll.UseVisualStyleBackColor = True
        '
        'btRdAll
        '
        Me.btRdAll.Location = New System.Drawing.Point(447, 72)
        Me.btRdAll.Name = "btRdAll"
        Me.btRdAll.Size = New System.Drawing.Size(89, 24)
        Me.btRdAll.TabIndex = 123
        Me.btRdAll.Text = "采集[全部]"
        Me.btRdAll.UseVisualStyleBackColor = True
        '
        'btSave
        '
        Me.btSave.Location = New System.Drawing.Point(17, 66)
        Me.btSave.Name = "btSave"
        Me.btSave.Size = New System.Drawing.Size(53, 22)
        Me.btSave.TabIndex = 122
        Me.btSave.Text = "保存"
        Me.btSave.UseVisualStyleBackColor = True
        '
        'btImport
        '
        Me.btImport.Location = New System.Drawing.Point(17, 18)
        Me.btImport.Name = "btImport"
        Me.btImport.Size = New System.Drawing.Size(53, 22)
        Me.btImport.TabIndex = 121
        Me.btImport.Text = "导入"
        Me.btImport.UseVisualStyleBackColor = True
        '
        'cmbTemp
        '
        Me.cmbTemp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTemp.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTemp.FormattingEnabled = True
        Me.cmbTemp.Items.AddRange(New Object() {"低温", "常温", "高温"})
        Me.cmbTemp.Location = New System.Drawing.Point(149, 14)
        Me.cmbTemp.Name = "cmbTemp"
        Me.cmbTemp.Size = New System.Drawing.Size(74, 24)
        Me.cmbTemp.TabIndex = 119
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(104, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 12)
        Me.Label2.TabIndex = 120
        Me.Label2.Text = "温区："
        '
        'cmbUP_Down
        '
        Me.cmbUP_Down.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUP_Down.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbUP_Down.FormattingEnabled = True
        Me.cmbUP_Down.Items.AddRange(New Object() {"上行程", "下行程"})
        Me.cmbUP_Down.Location = New System.Drawing.Point(321, 14)
        Me.cmbUP_Down.Name = "cmbUP_Down"
        Me.cmbUP_Down.Size = New System.Drawing.Size(70, 24)
        Me.cmbUP_Down.TabIndex = 117
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(279, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 12)
        Me.Label4.TabIndex = 118
        Me.Label4.Text = "行程："
        '
        'btRdCurr
        '
        Me.btRdCurr.Location = New System.Drawing.Point(447, 44)
        Me.btRdCurr.Name = "btRdCurr"
        Me.btRdCurr.Size = New System.Drawing.Size(89, 24)
        Me.btRdCurr.TabIndex = 115
        Me.btRdCurr.Text = "采集[当前]"
        Me.btRdCurr.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(445, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 12)
        Me.Label8.TabIndex = 114
        Me.Label8.Text = "序号："
        '
        'cmbCount
        '
        Me.cmbCount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCount.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCount.FormattingEnabled = True
        Me.cmbCount.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.cmbCount.Location = New System.Drawing.Point(490, 14)
        Me.cmbCount.Name = "cmbCount"
        Me.cmbCount.Size = New System.Drawing.Size(43, 24)
        Me.cmbCount.TabIndex = 113
        '
        'btWrCurr
        '
        Me.btWrCurr.Location = New System.Drawing.Point(576, 14)
        Me.btWrCurr.Name = "btWrCurr"
        Me.btWrCurr.Size = New System.Drawing.Size(79, 24)
        Me.btWrCurr.TabIndex = 116
        Me.btWrCurr.Text = "下载当前"
        Me.btWrCurr.UseVisualStyleBackColor = True
        '
        'gbLin
        '
        Me.gbLin.Controls.Add(Me.btResetSP)
        Me.gbLin.Controls.Add(Me.GroupBox5)
        Me.gbLin.Controls.Add(Me.GroupBox4)
        Me.gbLin.Controls.Add(Me.GroupBox6)
        Me.gbLin.Controls.Add(Me.Dgv1)
        Me.gbLin.Controls.Add(Me.GroupBox7)
        Me.gbLin.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbLin.Location = New System.Drawing.Point(91, 46)
        Me.gbLin.Name = "gbLin"
        Me.gbLin.Size = New System.Drawing.Size(669, 234)
        Me.gbLin.TabIndex = 20
        Me.gbLin.TabStop = False
        Me.gbLin.Text = "线性校准"
        '
        'btResetSP
        '
        Me.btResetSP.Location = New System.Drawing.Point(25, 210)
        Me.btResetSP.Name = "btResetSP"
        Me.btResetSP.Size = New System.Drawing.Size(98, 24)
        Me.btResetSP.TabIndex = 113
        Me.btResetSP.Text = "重新分布压力点"
        Me.btResetSP.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label14)
        Me.GroupBox5.Controls.Add(Me.txtHighTemp)
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Location = New System.Drawing.Point(481, 13)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(184, 45)
        Me.GroupBox5.TabIndex = 111
        Me.GroupBox5.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Maroon
        Me.Label14.Location = New System.Drawing.Point(142, 21)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(17, 12)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "℃"
        '
        'txtHighTemp
        '
        Me.txtHighTemp.ForeColor = System.Drawing.Color.Maroon
        Me.txtHighTemp.Location = New System.Drawing.Point(80, 17)
        Me.txtHighTemp.Name = "txtHighTemp"
        Me.txtHighTemp.Size = New System.Drawing.Size(58, 21)
        Me.txtHighTemp.TabIndex = 1
        Me.txtHighTemp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.Maroon
        Me.Label15.Location = New System.Drawing.Point(16, 21)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(53, 12)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "高温段："
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.txtMidTemp)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Location = New System.Drawing.Point(300, 13)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(178, 45)
        Me.GroupBox4.TabIndex = 110
        Me.GroupBox4.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Green
        Me.Label12.Location = New System.Drawing.Point(145, 21)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(17, 12)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "℃"
        '
        'txtMidTemp
        '
        Me.txtMidTemp.ForeColor = System.Drawing.Color.Green
        Me.txtMidTemp.Location = New System.Drawing.Point(83, 17)
        Me.txtMidTemp.Name = "txtMidTemp"
        Me.txtMidTemp.Size = New System.Drawing.Size(58, 21)
        Me.txtMidTemp.TabIndex = 1
        Me.txtMidTemp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.Green
        Me.Label13.Location = New System.Drawing.Point(19, 21)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(53, 12)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "常温段："
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label11)
        Me.GroupBox6.Controls.Add(Me.txtLowTemp)
        Me.GroupBox6.Controls.Add(Me.Label10)
        Me.GroupBox6.Location = New System.Drawing.Point(120, 13)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(176, 45)
        Me.GroupBox6.TabIndex = 109
        Me.GroupBox6.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(142, 21)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(17, 12)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "℃"
        '
        'txtLowTemp
        '
        Me.txtLowTemp.ForeColor = System.Drawing.Color.Blue
        Me.txtLowTemp.Location = New System.Drawing.Point(80, 17)
        Me.txtLowTemp.Name = "txtLowTemp"
        Me.txtLowTemp.Size = New System.Drawing.Size(58, 21)
        Me.txtLowTemp.TabIndex = 1
        Me.txtLowTemp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(16, 21)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 12)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "低温段："
        '
        'Dgv1
        '
        Me.Dgv1.AllowUserToAddRows = False
        Me.Dgv1.AllowUserToDeleteRows = False
        Me.Dgv1.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Dgv1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Dgv1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column4, Me.Column2, Me.Column3, Me.Column5, Me.Column6, Me.Column7, Me.Column8})
        Me.Dgv1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnF2
        Me.Dgv1.EnableHeadersVisualStyles = False
        Me.Dgv1.Location = New System.Drawing.Point(8, 64)
        Me.Dgv1.MultiSelect = False
        Me.Dgv1.Name = "Dgv1"
        Me.Dgv1.RowHeadersVisible = False
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dgv1.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.Dgv1.RowTemplate.Height = 23
        Me.Dgv1.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Dgv1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Dgv1.Size = New System.Drawing.Size(657, 146)
        Me.Dgv1.TabIndex = 3
        '
        'Column1
        '
        Me.Column1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle3
        Me.Column1.HeaderText = "序号"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = 40
        '
        'Column4
        '
        Me.Column4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column4.HeaderText = "标准点"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column4.Width = 70
        '
        'Column2
        '
        Me.Column2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Blue
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column2.HeaderText = "低温-上行程"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column2.Width = 90
        '
        'Column3
        '
        Me.Column3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Blue
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle6
        Me.Column3.HeaderText = "低温-下行程"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column3.Width = 90
        '
        'Column5
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Green
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle7
        Me.Column5.HeaderText = "常温-上行程"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 90
        '
        'Column6
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Green
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle8
        Me.Column6.HeaderText = "常温-下行程"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 90
        '
        'Column7
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Maroon
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle9
        Me.Column7.HeaderText = "高温-上行程"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Width = 90
        '
        'Column8
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Maroon
        Me.Column8.DefaultCellStyle = DataGridViewCellStyle10
        Me.Column8.HeaderText = "高温-下行程"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Width = 90
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label17)
        Me.GroupBox7.Location = New System.Drawing.Point(8, 13)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(110, 45)
        Me.GroupBox7.TabIndex = 112
        Me.GroupBox7.TabStop = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(15, 21)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(71, 12)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "标准点(kPa)"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.lbSensorUpLimit)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.lbSensorLowLimit)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.lbSN)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.lbAddress)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox2.Location = New System.Drawing.Point(91, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(669, 46)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "设备信息"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(628, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(23, 12)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "kPa"
        '
        'lbSensorUpLimit
        '
        Me.lbSensorUpLimit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbSensorUpLimit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSensorUpLimit.ForeColor = System.Drawing.Color.Black
        Me.lbSensorUpLimit.Location = New System.Drawing.Point(560, 17)
        Me.lbSensorUpLimit.Name = "lbSensorUpLimit"
        Me.lbSensorUpLimit.Size = New System.Drawing.Size(62, 20)
        Me.lbSensorUpLimit.TabIndex = 8
        Me.lbSensorUpLimit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(488, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(77, 12)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "传感器上限："
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(435, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(23, 12)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "kPa"
        '
        'lbSensorLowLimit
        '
        Me.lbSensorLowLimit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbSensorLowLimit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSensorLowLimit.ForeColor = System.Drawing.Color.Black
        Me.lbSensorLowLimit.Location = New System.Drawing.Point(367, 17)
        Me.lbSensorLowLimit.Name = "lbSensorLowLimit"
        Me.lbSensorLowLimit.Size = New System.Drawing.Size(62, 20)
        Me.lbSensorLowLimit.TabIndex = 5
        Me.lbSensorLowLimit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(295, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 12)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "传感器下限："
        '
        'lbSN
        '
        Me.lbSN.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbSN.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSN.ForeColor = System.Drawing.Color.Black
        Me.lbSN.Location = New System.Drawing.Point(212, 17)
        Me.lbSN.Name = "lbSN"
        Me.lbSN.Size = New System.Drawing.Size(62, 20)
        Me.lbSN.TabIndex = 3
        Me.lbSN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(127, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(89, 12)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "传感器序列号："
        '
        'lbAddress
        '
        Me.lbAddress.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbAddress.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbAddress.ForeColor = System.Drawing.Color.Red
        Me.lbAddress.Location = New System.Drawing.Point(68, 17)
        Me.lbAddress.Name = "lbAddress"
        Me.lbAddress.Size = New System.Drawing.Size(26, 20)
        Me.lbAddress.TabIndex = 1
        Me.lbAddress.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "设备地址："
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ListBox1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(91, 413)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "在线设备地址"
        '
        'ListBox1
        '
        Me.ListBox1.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.ForeColor = System.Drawing.Color.Red
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 16
        Me.ListBox1.Location = New System.Drawing.Point(6, 20)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(79, 388)
        Me.ListBox1.TabIndex = 0
        '
        'wkRdADC
        '
        '
        'wkRdALL
        '
        '
        'timAuto
        '
        Me.timAuto.Interval = 500
        '
        'frmCap_TC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 413)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCap_TC"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "温度补偿"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.gbOpt.ResumeLayout(False)
        Me.gbOpt.PerformLayout()
        Me.gbLin.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.Dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents gbLin As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtHighTemp As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtMidTemp As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtLowTemp As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Dgv1 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lbSensorUpLimit As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lbSensorLowLimit As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lbSN As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbAddress As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents chkAuto As System.Windows.Forms.CheckBox
    Friend WithEvents btAuto As System.Windows.Forms.Button
    Friend WithEvents gbOpt As System.Windows.Forms.GroupBox
    Friend WithEvents btWrAll As System.Windows.Forms.Button
    Friend WithEvents btRdAll As System.Windows.Forms.Button
    Friend WithEvents btSave As System.Windows.Forms.Button
    Friend WithEvents btImport As System.Windows.Forms.Button
    Friend WithEvents cmbTemp As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbUP_Down As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btRdCurr As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbCount As System.Windows.Forms.ComboBox
    Friend WithEvents btWrCurr As System.Windows.Forms.Button
    Friend WithEvents chkIgnoreBack As System.Windows.Forms.CheckBox
    Friend WithEvents chkDefaultTC As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Private WithEvents wkRdADC As System.ComponentModel.BackgroundWorker
    Friend WithEvents btResetSP As System.Windows.Forms.Button
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents wkRdALL As System.ComponentModel.BackgroundWorker
    Private WithEvents timAuto As System.Windows.Forms.Timer
End Class

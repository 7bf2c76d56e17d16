<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTemp_MfrCal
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTemp_MfrCal))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btWrC = New System.Windows.Forms.Button()
        Me.btWrA = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btRd5 = New System.Windows.Forms.Button()
        Me.btRd4 = New System.Windows.Forms.Button()
        Me.btRd3 = New System.Windows.Forms.Button()
        Me.btRd2 = New System.Windows.Forms.Button()
        Me.btRd1 = New System.Windows.Forms.Button()
        Me.lbTP5 = New System.Windows.Forms.Label()
        Me.lbTP4 = New System.Windows.Forms.Label()
        Me.lbTP3 = New System.Windows.Forms.Label()
        Me.lbTP2 = New System.Windows.Forms.Label()
        Me.lbTP1 = New System.Windows.Forms.Label()
        Me.lbST1 = New System.Windows.Forms.Label()
        Me.lbST2 = New System.Windows.Forms.Label()
        Me.lbST3 = New System.Windows.Forms.Label()
        Me.lbST4 = New System.Windows.Forms.Label()
        Me.lbST5 = New System.Windows.Forms.Label()
        Me.txt55 = New System.Windows.Forms.TextBox()
        Me.txt54 = New System.Windows.Forms.TextBox()
        Me.txt53 = New System.Windows.Forms.TextBox()
        Me.txt52 = New System.Windows.Forms.TextBox()
        Me.txt51 = New System.Windows.Forms.TextBox()
        Me.txt45 = New System.Windows.Forms.TextBox()
        Me.txt44 = New System.Windows.Forms.TextBox()
        Me.txt43 = New System.Windows.Forms.TextBox()
        Me.txt42 = New System.Windows.Forms.TextBox()
        Me.txt41 = New System.Windows.Forms.TextBox()
        Me.txt35 = New System.Windows.Forms.TextBox()
        Me.txt34 = New System.Windows.Forms.TextBox()
        Me.txt33 = New System.Windows.Forms.TextBox()
        Me.txt32 = New System.Windows.Forms.TextBox()
        Me.txt31 = New System.Windows.Forms.TextBox()
        Me.txt25 = New System.Windows.Forms.TextBox()
        Me.txt24 = New System.Windows.Forms.TextBox()
        Me.txt23 = New System.Windows.Forms.TextBox()
        Me.txt22 = New System.Windows.Forms.TextBox()
        Me.txt21 = New System.Windows.Forms.TextBox()
        Me.txt15 = New System.Windows.Forms.TextBox()
        Me.txt14 = New System.Windows.Forms.TextBox()
        Me.txt13 = New System.Windows.Forms.TextBox()
        Me.txt12 = New System.Windows.Forms.TextBox()
        Me.txt11 = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lbDispST = New System.Windows.Forms.Label()
        Me.lbAD = New System.Windows.Forms.Label()
        Me.cbType = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.wkScan = New System.ComponentModel.BackgroundWorker()
        Me.btClear = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(531, 376)
        Me.Panel1.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btWrC)
        Me.GroupBox3.Controls.Add(Me.btWrA)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(0, 300)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(531, 76)
        Me.GroupBox3.TabIndex = 19
        Me.GroupBox3.TabStop = False
        '
        'btWrC
        '
        Me.btWrC.Location = New System.Drawing.Point(34, 22)
        Me.btWrC.Name = "btWrC"
        Me.btWrC.Size = New System.Drawing.Size(95, 38)
        Me.btWrC.TabIndex = 16
        Me.btWrC.Text = "下载当前项"
        Me.btWrC.UseVisualStyleBackColor = True
        '
        'btWrA
        '
        Me.btWrA.Location = New System.Drawing.Point(392, 22)
        Me.btWrA.Name = "btWrA"
        Me.btWrA.Size = New System.Drawing.Size(95, 38)
        Me.btWrA.TabIndex = 17
        Me.btWrA.Text = "下载全部项"
        Me.btWrA.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btClear)
        Me.GroupBox2.Controls.Add(Me.btRd5)
        Me.GroupBox2.Controls.Add(Me.btRd4)
        Me.GroupBox2.Controls.Add(Me.btRd3)
        Me.GroupBox2.Controls.Add(Me.btRd2)
        Me.GroupBox2.Controls.Add(Me.btRd1)
        Me.GroupBox2.Controls.Add(Me.lbTP5)
        Me.GroupBox2.Controls.Add(Me.lbTP4)
        Me.GroupBox2.Controls.Add(Me.lbTP3)
        Me.GroupBox2.Controls.Add(Me.lbTP2)
        Me.GroupBox2.Controls.Add(Me.lbTP1)
        Me.GroupBox2.Controls.Add(Me.lbST1)
        Me.GroupBox2.Controls.Add(Me.lbST2)
        Me.GroupBox2.Controls.Add(Me.lbST3)
        Me.GroupBox2.Controls.Add(Me.lbST4)
        Me.GroupBox2.Controls.Add(Me.lbST5)
        Me.GroupBox2.Controls.Add(Me.txt55)
        Me.GroupBox2.Controls.Add(Me.txt54)
        Me.GroupBox2.Controls.Add(Me.txt53)
        Me.GroupBox2.Controls.Add(Me.txt52)
        Me.GroupBox2.Controls.Add(Me.txt51)
        Me.GroupBox2.Controls.Add(Me.txt45)
        Me.GroupBox2.Controls.Add(Me.txt44)
        Me.GroupBox2.Controls.Add(Me.txt43)
        Me.GroupBox2.Controls.Add(Me.txt42)
        Me.GroupBox2.Controls.Add(Me.txt41)
        Me.GroupBox2.Controls.Add(Me.txt35)
        Me.GroupBox2.Controls.Add(Me.txt34)
        Me.GroupBox2.Controls.Add(Me.txt33)
        Me.GroupBox2.Controls.Add(Me.txt32)
        Me.GroupBox2.Controls.Add(Me.txt31)
        Me.GroupBox2.Controls.Add(Me.txt25)
        Me.GroupBox2.Controls.Add(Me.txt24)
        Me.GroupBox2.Controls.Add(Me.txt23)
        Me.GroupBox2.Controls.Add(Me.txt22)
        Me.GroupBox2.Controls.Add(Me.txt21)
        Me.GroupBox2.Controls.Add(Me.txt15)
        Me.GroupBox2.Controls.Add(Me.txt14)
        Me.GroupBox2.Controls.Add(Me.txt13)
        Me.GroupBox2.Controls.Add(Me.txt12)
        Me.GroupBox2.Controls.Add(Me.txt11)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox2.Location = New System.Drawing.Point(0, 69)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(531, 231)
        Me.GroupBox2.TabIndex = 18
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "数据"
        '
        'btRd5
        '
        Me.btRd5.BackColor = System.Drawing.Color.Pink
        Me.btRd5.Location = New System.Drawing.Point(439, 196)
        Me.btRd5.Name = "btRd5"
        Me.btRd5.Size = New System.Drawing.Size(80, 27)
        Me.btRd5.TabIndex = 39
        Me.btRd5.Text = "读取"
        Me.btRd5.UseVisualStyleBackColor = False
        '
        'btRd4
        '
        Me.btRd4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btRd4.Location = New System.Drawing.Point(353, 196)
        Me.btRd4.Name = "btRd4"
        Me.btRd4.Size = New System.Drawing.Size(80, 27)
        Me.btRd4.TabIndex = 38
        Me.btRd4.Text = "读取"
        Me.btRd4.UseVisualStyleBackColor = False
        '
        'btRd3
        '
        Me.btRd3.BackColor = System.Drawing.Color.LightSalmon
        Me.btRd3.Location = New System.Drawing.Point(265, 196)
        Me.btRd3.Name = "btRd3"
        Me.btRd3.Size = New System.Drawing.Size(80, 27)
        Me.btRd3.TabIndex = 37
        Me.btRd3.Text = "读取"
        Me.btRd3.UseVisualStyleBackColor = False
        '
        'btRd2
        '
        Me.btRd2.BackColor = System.Drawing.Color.PaleTurquoise
        Me.btRd2.Location = New System.Drawing.Point(179, 196)
        Me.btRd2.Name = "btRd2"
        Me.btRd2.Size = New System.Drawing.Size(80, 27)
        Me.btRd2.TabIndex = 36
        Me.btRd2.Text = "读取"
        Me.btRd2.UseVisualStyleBackColor = False
        '
        'btRd1
        '
        Me.btRd1.BackColor = System.Drawing.Color.Wheat
        Me.btRd1.Location = New System.Drawing.Point(93, 196)
        Me.btRd1.Name = "btRd1"
        Me.btRd1.Size = New System.Drawing.Size(80, 27)
        Me.btRd1.TabIndex = 35
        Me.btRd1.Text = "读取"
        Me.btRd1.UseVisualStyleBackColor = False
        '
        'lbTP5
        '
        Me.lbTP5.BackColor = System.Drawing.Color.LightGray
        Me.lbTP5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbTP5.Location = New System.Drawing.Point(7, 168)
        Me.lbTP5.Name = "lbTP5"
        Me.lbTP5.Size = New System.Drawing.Size(80, 20)
        Me.lbTP5.TabIndex = 34
        Me.lbTP5.Text = "冷端"
        Me.lbTP5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbTP4
        '
        Me.lbTP4.BackColor = System.Drawing.Color.LightGray
        Me.lbTP4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbTP4.Location = New System.Drawing.Point(7, 138)
        Me.lbTP4.Name = "lbTP4"
        Me.lbTP4.Size = New System.Drawing.Size(80, 20)
        Me.lbTP4.TabIndex = 33
        Me.lbTP4.Text = "800mV"
        Me.lbTP4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbTP3
        '
        Me.lbTP3.BackColor = System.Drawing.Color.LightGray
        Me.lbTP3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbTP3.Location = New System.Drawing.Point(6, 108)
        Me.lbTP3.Name = "lbTP3"
        Me.lbTP3.Size = New System.Drawing.Size(80, 20)
        Me.lbTP3.TabIndex = 32
        Me.lbTP3.Text = "80mV"
        Me.lbTP3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbTP2
        '
        Me.lbTP2.BackColor = System.Drawing.Color.LightGray
        Me.lbTP2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbTP2.Location = New System.Drawing.Point(6, 78)
        Me.lbTP2.Name = "lbTP2"
        Me.lbTP2.Size = New System.Drawing.Size(80, 20)
        Me.lbTP2.TabIndex = 31
        Me.lbTP2.Text = "4000Ω"
        Me.lbTP2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbTP1
        '
        Me.lbTP1.BackColor = System.Drawing.Color.LightGray
        Me.lbTP1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbTP1.Location = New System.Drawing.Point(7, 48)
        Me.lbTP1.Name = "lbTP1"
        Me.lbTP1.Size = New System.Drawing.Size(80, 20)
        Me.lbTP1.TabIndex = 30
        Me.lbTP1.Text = "400Ω"
        Me.lbTP1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbST1
        '
        Me.lbST1.BackColor = System.Drawing.Color.Wheat
        Me.lbST1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbST1.Location = New System.Drawing.Point(93, 17)
        Me.lbST1.Name = "lbST1"
        Me.lbST1.Size = New System.Drawing.Size(80, 20)
        Me.lbST1.TabIndex = 29
        Me.lbST1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbST2
        '
        Me.lbST2.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lbST2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbST2.Location = New System.Drawing.Point(179, 17)
        Me.lbST2.Name = "lbST2"
        Me.lbST2.Size = New System.Drawing.Size(80, 20)
        Me.lbST2.TabIndex = 28
        Me.lbST2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbST3
        '
        Me.lbST3.BackColor = System.Drawing.Color.LightSalmon
        Me.lbST3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbST3.Location = New System.Drawing.Point(267, 17)
        Me.lbST3.Name = "lbST3"
        Me.lbST3.Size = New System.Drawing.Size(80, 20)
        Me.lbST3.TabIndex = 27
        Me.lbST3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbST4
        '
        Me.lbST4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lbST4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbST4.Location = New System.Drawing.Point(353, 17)
        Me.lbST4.Name = "lbST4"
        Me.lbST4.Size = New System.Drawing.Size(80, 20)
        Me.lbST4.TabIndex = 26
        Me.lbST4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbST5
        '
        Me.lbST5.BackColor = System.Drawing.Color.Pink
        Me.lbST5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbST5.Location = New System.Drawing.Point(439, 17)
        Me.lbST5.Name = "lbST5"
        Me.lbST5.Size = New System.Drawing.Size(80, 20)
        Me.lbST5.TabIndex = 25
        Me.lbST5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt55
        '
        Me.txt55.BackColor = System.Drawing.Color.Pink
        Me.txt55.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt55.Location = New System.Drawing.Point(439, 166)
        Me.txt55.Name = "txt55"
        Me.txt55.Size = New System.Drawing.Size(80, 24)
        Me.txt55.TabIndex = 24
        Me.txt55.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt54
        '
        Me.txt54.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txt54.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt54.Location = New System.Drawing.Point(353, 166)
        Me.txt54.Name = "txt54"
        Me.txt54.Size = New System.Drawing.Size(80, 24)
        Me.txt54.TabIndex = 23
        Me.txt54.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt53
        '
        Me.txt53.BackColor = System.Drawing.Color.LightSalmon
        Me.txt53.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt53.Location = New System.Drawing.Point(265, 166)
        Me.txt53.Name = "txt53"
        Me.txt53.Size = New System.Drawing.Size(80, 24)
        Me.txt53.TabIndex = 22
        Me.txt53.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt52
        '
        Me.txt52.BackColor = System.Drawing.Color.PaleTurquoise
        Me.txt52.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt52.Location = New System.Drawing.Point(179, 166)
        Me.txt52.Name = "txt52"
        Me.txt52.Size = New System.Drawing.Size(80, 24)
        Me.txt52.TabIndex = 21
        Me.txt52.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt51
        '
        Me.txt51.BackColor = System.Drawing.Color.Wheat
        Me.txt51.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt51.Location = New System.Drawing.Point(93, 166)
        Me.txt51.Name = "txt51"
        Me.txt51.Size = New System.Drawing.Size(80, 24)
        Me.txt51.TabIndex = 20
        Me.txt51.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt45
        '
        Me.txt45.BackColor = System.Drawing.Color.Pink
        Me.txt45.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt45.Location = New System.Drawing.Point(439, 136)
        Me.txt45.Name = "txt45"
        Me.txt45.Size = New System.Drawing.Size(80, 24)
        Me.txt45.TabIndex = 19
        Me.txt45.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt44
        '
        Me.txt44.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txt44.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt44.Location = New System.Drawing.Point(353, 136)
        Me.txt44.Name = "txt44"
        Me.txt44.Size = New System.Drawing.Size(80, 24)
        Me.txt44.TabIndex = 18
        Me.txt44.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt43
        '
        Me.txt43.BackColor = System.Drawing.Color.LightSalmon
        Me.txt43.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt43.Location = New System.Drawing.Point(265, 136)
        Me.txt43.Name = "txt43"
        Me.txt43.Size = New System.Drawing.Size(80, 24)
        Me.txt43.TabIndex = 17
        Me.txt43.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt42
        '
        Me.txt42.BackColor = System.Drawing.Color.PaleTurquoise
        Me.txt42.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt42.Location = New System.Drawing.Point(179, 136)
        Me.txt42.Name = "txt42"
        Me.txt42.Size = New System.Drawing.Size(80, 24)
        Me.txt42.TabIndex = 16
        Me.txt42.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt41
        '
        Me.txt41.BackColor = System.Drawing.Color.Wheat
        Me.txt41.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt41.Location = New System.Drawing.Point(93, 136)
        Me.txt41.Name = "txt41"
        Me.txt41.Size = New System.Drawing.Size(80, 24)
        Me.txt41.TabIndex = 15
        Me.txt41.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt35
        '
        Me.txt35.BackColor = System.Drawing.Color.Pink
        Me.txt35.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt35.Location = New System.Drawing.Point(439, 106)
        Me.txt35.Name = "txt35"
        Me.txt35.Size = New System.Drawing.Size(80, 24)
        Me.txt35.TabIndex = 14
        Me.txt35.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt34
        '
        Me.txt34.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txt34.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt34.Location = New System.Drawing.Point(353, 106)
        Me.txt34.Name = "txt34"
        Me.txt34.Size = New System.Drawing.Size(80, 24)
        Me.txt34.TabIndex = 13
        Me.txt34.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt33
        '
        Me.txt33.BackColor = System.Drawing.Color.LightSalmon
        Me.txt33.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt33.Location = New System.Drawing.Point(265, 106)
        Me.txt33.Name = "txt33"
        Me.txt33.Size = New System.Drawing.Size(80, 24)
        Me.txt33.TabIndex = 12
        Me.txt33.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt32
        '
        Me.txt32.BackColor = System.Drawing.Color.PaleTurquoise
        Me.txt32.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt32.Location = New System.Drawing.Point(179, 106)
        Me.txt32.Name = "txt32"
        Me.txt32.Size = New System.Drawing.Size(80, 24)
        Me.txt32.TabIndex = 11
        Me.txt32.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt31
        '
        Me.txt31.BackColor = System.Drawing.Color.Wheat
        Me.txt31.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt31.Location = New System.Drawing.Point(93, 106)
        Me.txt31.Name = "txt31"
        Me.txt31.Size = New System.Drawing.Size(80, 24)
        Me.txt31.TabIndex = 10
        Me.txt31.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt25
        '
        Me.txt25.BackColor = System.Drawing.Color.Pink
        Me.txt25.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt25.Location = New System.Drawing.Point(439, 76)
        Me.txt25.Name = "txt25"
        Me.txt25.Size = New System.Drawing.Size(80, 24)
        Me.txt25.TabIndex = 9
        Me.txt25.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt24
        '
        Me.txt24.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txt24.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt24.Location = New System.Drawing.Point(353, 76)
        Me.txt24.Name = "txt24"
        Me.txt24.Size = New System.Drawing.Size(80, 24)
        Me.txt24.TabIndex = 8
        Me.txt24.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt23
        '
        Me.txt23.BackColor = System.Drawing.Color.LightSalmon
        Me.txt23.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt23.Location = New System.Drawing.Point(265, 76)
        Me.txt23.Name = "txt23"
        Me.txt23.Size = New System.Drawing.Size(80, 24)
        Me.txt23.TabIndex = 7
        Me.txt23.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt22
        '
        Me.txt22.BackColor = System.Drawing.Color.PaleTurquoise
        Me.txt22.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt22.Location = New System.Drawing.Point(179, 76)
        Me.txt22.Name = "txt22"
        Me.txt22.Size = New System.Drawing.Size(80, 24)
        Me.txt22.TabIndex = 6
        Me.txt22.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt21
        '
        Me.txt21.BackColor = System.Drawing.Color.Wheat
        Me.txt21.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt21.Location = New System.Drawing.Point(93, 76)
        Me.txt21.Name = "txt21"
        Me.txt21.Size = New System.Drawing.Size(80, 24)
        Me.txt21.TabIndex = 5
        Me.txt21.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt15
        '
        Me.txt15.BackColor = System.Drawing.Color.Pink
        Me.txt15.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt15.Location = New System.Drawing.Point(439, 46)
        Me.txt15.Name = "txt15"
        Me.txt15.Size = New System.Drawing.Size(80, 24)
        Me.txt15.TabIndex = 4
        Me.txt15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt14
        '
        Me.txt14.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txt14.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt14.Location = New System.Drawing.Point(353, 46)
        Me.txt14.Name = "txt14"
        Me.txt14.Size = New System.Drawing.Size(80, 24)
        Me.txt14.TabIndex = 3
        Me.txt14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt13
        '
        Me.txt13.BackColor = System.Drawing.Color.LightSalmon
        Me.txt13.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt13.Location = New System.Drawing.Point(265, 46)
        Me.txt13.Name = "txt13"
        Me.txt13.Size = New System.Drawing.Size(80, 24)
        Me.txt13.TabIndex = 2
        Me.txt13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt12
        '
        Me.txt12.BackColor = System.Drawing.Color.PaleTurquoise
        Me.txt12.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt12.Location = New System.Drawing.Point(179, 46)
        Me.txt12.Name = "txt12"
        Me.txt12.Size = New System.Drawing.Size(80, 24)
        Me.txt12.TabIndex = 1
        Me.txt12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt11
        '
        Me.txt11.BackColor = System.Drawing.Color.Wheat
        Me.txt11.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt11.Location = New System.Drawing.Point(93, 46)
        Me.txt11.Name = "txt11"
        Me.txt11.Size = New System.Drawing.Size(80, 24)
        Me.txt11.TabIndex = 0
        Me.txt11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lbDispST)
        Me.GroupBox1.Controls.Add(Me.lbAD)
        Me.GroupBox1.Controls.Add(Me.cbType)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(531, 69)
        Me.GroupBox1.TabIndex = 17
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "控制"
        '
        'lbDispST
        '
        Me.lbDispST.Location = New System.Drawing.Point(269, 27)
        Me.lbDispST.Name = "lbDispST"
        Me.lbDispST.Size = New System.Drawing.Size(96, 21)
        Me.lbDispST.TabIndex = 24
        Me.lbDispST.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbAD
        '
        Me.lbAD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbAD.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbAD.ForeColor = System.Drawing.Color.Red
        Me.lbAD.Location = New System.Drawing.Point(371, 20)
        Me.lbAD.Name = "lbAD"
        Me.lbAD.Size = New System.Drawing.Size(148, 33)
        Me.lbAD.TabIndex = 23
        Me.lbAD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbType
        '
        Me.cbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbType.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbType.FormattingEnabled = True
        Me.cbType.Items.AddRange(New Object() {"400ohms", "4000ohms", "80mV", "800mV", "冷端"})
        Me.cbType.Location = New System.Drawing.Point(93, 24)
        Me.cbType.Name = "cbType"
        Me.cbType.Size = New System.Drawing.Size(86, 24)
        Me.cbType.TabIndex = 20
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(12, 30)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(77, 12)
        Me.Label24.TabIndex = 21
        Me.Label24.Text = "传感器类型："
        '
        'wkScan
        '
        '
        'btClear
        '
        Me.btClear.Location = New System.Drawing.Point(9, 199)
        Me.btClear.Name = "btClear"
        Me.btClear.Size = New System.Drawing.Size(62, 23)
        Me.btClear.TabIndex = 40
        Me.btClear.Text = "清除数据"
        Me.btClear.UseVisualStyleBackColor = True
        '
        'frmTemp_MfrCal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(531, 376)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTemp_MfrCal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "制造商校准"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btWrC As System.Windows.Forms.Button
    Friend WithEvents btWrA As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btRd5 As System.Windows.Forms.Button
    Friend WithEvents btRd4 As System.Windows.Forms.Button
    Friend WithEvents btRd3 As System.Windows.Forms.Button
    Friend WithEvents btRd2 As System.Windows.Forms.Button
    Friend WithEvents btRd1 As System.Windows.Forms.Button
    Friend WithEvents lbTP5 As System.Windows.Forms.Label
    Friend WithEvents lbTP4 As System.Windows.Forms.Label
    Friend WithEvents lbTP3 As System.Windows.Forms.Label
    Friend WithEvents lbTP2 As System.Windows.Forms.Label
    Friend WithEvents lbTP1 As System.Windows.Forms.Label
    Friend WithEvents lbST1 As System.Windows.Forms.Label
    Friend WithEvents lbST2 As System.Windows.Forms.Label
    Friend WithEvents lbST3 As System.Windows.Forms.Label
    Friend WithEvents lbST4 As System.Windows.Forms.Label
    Friend WithEvents lbST5 As System.Windows.Forms.Label
    Friend WithEvents txt55 As System.Windows.Forms.TextBox
    Friend WithEvents txt54 As System.Windows.Forms.TextBox
    Friend WithEvents txt53 As System.Windows.Forms.TextBox
    Friend WithEvents txt52 As System.Windows.Forms.TextBox
    Friend WithEvents txt51 As System.Windows.Forms.TextBox
    Friend WithEvents txt45 As System.Windows.Forms.TextBox
    Friend WithEvents txt44 As System.Windows.Forms.TextBox
    Friend WithEvents txt43 As System.Windows.Forms.TextBox
    Friend WithEvents txt42 As System.Windows.Forms.TextBox
    Friend WithEvents txt41 As System.Windows.Forms.TextBox
    Friend WithEvents txt35 As System.Windows.Forms.TextBox
    Friend WithEvents txt34 As System.Windows.Forms.TextBox
    Friend WithEvents txt33 As System.Windows.Forms.TextBox
    Friend WithEvents txt32 As System.Windows.Forms.TextBox
    Friend WithEvents txt31 As System.Windows.Forms.TextBox
    Friend WithEvents txt25 As System.Windows.Forms.TextBox
    Friend WithEvents txt24 As System.Windows.Forms.TextBox
    Friend WithEvents txt23 As System.Windows.Forms.TextBox
    Friend WithEvents txt22 As System.Windows.Forms.TextBox
    Friend WithEvents txt21 As System.Windows.Forms.TextBox
    Friend WithEvents txt15 As System.Windows.Forms.TextBox
    Friend WithEvents txt14 As System.Windows.Forms.TextBox
    Friend WithEvents txt13 As System.Windows.Forms.TextBox
    Friend WithEvents txt12 As System.Windows.Forms.TextBox
    Friend WithEvents txt11 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lbDispST As System.Windows.Forms.Label
    Friend WithEvents lbAD As System.Windows.Forms.Label
    Friend WithEvents cbType As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Private WithEvents wkScan As System.ComponentModel.BackgroundWorker
    Friend WithEvents btClear As System.Windows.Forms.Button

End Class

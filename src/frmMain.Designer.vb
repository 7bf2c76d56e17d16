Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.lbComPortStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lbLastError = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStrip_File = New System.Windows.Forms.MenuStrip()
        Me.CommStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuHartPortSet = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuControlsPortSet = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuStopComm = New System.Windows.Forms.ToolStripMenuItem()
        Me.控制器CToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FlukeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RusskaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeviceList = New System.Windows.Forms.TreeView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.ctMenuHart = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.搜索单ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.地址0ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.地址1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.地址2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.地址3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.地址4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.地址5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.地址6ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.地址7ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.地址8ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.地址9ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.地址10ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.地址11ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.地址12ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.地址13ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.地址14ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.地址15ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.在线搜索ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.变量监视ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctMenuHart_JALLEREN_Cap_Press = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.组态ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.基本信息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripSeparator()
        Me.电流微调ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripSeparator()
        Me.高级功能ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.小数位数设置ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.介质密度液位ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.传感器状态ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem62 = New System.Windows.Forms.ToolStripSeparator()
        Me.更改地址ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.更改长帧地址ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem34 = New System.Windows.Forms.ToolStripSeparator()
        Me.备份数据ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.恢复出厂值ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem23 = New System.Windows.Forms.ToolStripSeparator()
        Me.制造商校准ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.传感器初始化ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.温度补偿ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.线性补偿ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.用户量程校准ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.用户量程校准ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem67 = New System.Windows.Forms.ToolStripSeparator()
        Me.用户量程校准状态ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctMenuHart_JALLEREN_HP = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem41 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem42 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem43 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem44 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem45 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem46 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem47 = New System.Windows.Forms.ToolStripMenuItem()
        Me.增益设置ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem55 = New System.Windows.Forms.ToolStripSeparator()
        Me.静压校准ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem50 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem48 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem49 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem57 = New System.Windows.Forms.ToolStripSeparator()
        Me.静压补偿ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem51 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem52 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem53 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem54 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem64 = New System.Windows.Forms.ToolStripSeparator()
        Me.密度设置液位ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctMenuHart_Universal = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem25 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem26 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem27 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem29 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem35 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctMenuHart_JALLEREN_Si_Press = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.密度设置液位ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem40 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem36 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem39 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem63 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.传感器增益设置ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctMenuHart_JALLEREN_TEMP = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem24 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem37 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem38 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem59 = New System.Windows.Forms.ToolStripMenuItem()
        Me.温ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem60 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem65 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctMenuHart_JALLEREN_MV = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.增益设置ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem28 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem30 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem31 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem32 = New System.Windows.Forms.ToolStripMenuItem()
        Me.外接温度传感器校准ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem33 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem56 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem58 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem61 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem66 = New System.Windows.Forms.ToolStripSeparator()
        Me.密度设置液位ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.wrkSearchSingle = New System.ComponentModel.BackgroundWorker()
        Me.bgwCycle = New System.ComponentModel.BackgroundWorker()
        Me.StatusStrip.SuspendLayout()
        Me.MenuStrip_File.SuspendLayout()
        Me.ctMenuHart.SuspendLayout()
        Me.ctMenuHart_JALLEREN_Cap_Press.SuspendLayout()
        Me.ctMenuHart_JALLEREN_HP.SuspendLayout()
        Me.ctMenuHart_Universal.SuspendLayout()
        Me.ctMenuHart_JALLEREN_Si_Press.SuspendLayout()
        Me.ctMenuHart_JALLEREN_TEMP.SuspendLayout()
        Me.ctMenuHart_JALLEREN_MV.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lbComPortStatus, Me.lbLastError, Me.ToolStripProgressBar1})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 534)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(1119, 22)
        Me.StatusStrip.TabIndex = 7
        Me.StatusStrip.Text = "StatusStrip"
        '
        'lbComPortStatus
        '
        Me.lbComPortStatus.AutoSize = False
        Me.lbComPortStatus.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom),System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lbComPortStatus.Name = "lbComPortStatus"
        Me.lbComPortStatus.Size = New System.Drawing.Size(150, 17)
        Me.lbComPortStatus.Text = "状态"
        Me.lbComPortStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbLastError
        '
        Me.lbLastError.AutoSize = False
        Me.lbLastError.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom),System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lbLastError.Name = "lbLastError"
        Me.lbLastError.Size = New System.Drawing.Size(150, 17)
        Me.lbLastError.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.AutoSize = False
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(100, 16)
        '
        'MenuStrip_File
        '
        Me.MenuStrip_File.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CommStripMenuItem, Me.menuStopComm, Me.控制器CToolStripMenuItem})
        Me.MenuStrip_File.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip_File.Name = "MenuStrip_File"
        Me.MenuStrip_File.Size = New System.Drawing.Size(1119, 24)
        Me.MenuStrip_File.TabIndex = 5
        Me.MenuStrip_File.Text = "MenuStrip"
        '
        'CommStripMenuItem
        '
        Me.CommStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuHartPortSet, Me.menuControlsPortSet})
        Me.CommStripMenuItem.Name = "CommStripMenuItem"
        Me.CommStripMenuItem.Size = New System.Drawing.Size(83, 20)
        Me.CommStripMenuItem.Text = "通讯设置(&T)"
        '
        'menuHartPortSet
        '
        Me.menuHartPortSet.Name = "menuHartPortSet"
        Me.menuHartPortSet.Size = New System.Drawing.Size(178, 22)
        Me.menuHartPortSet.Text = "HART通讯端口设置"
        '
        'menuControlsPortSet
        '
        Me.menuControlsPortSet.Name = "menuControlsPortSet"
        Me.menuControlsPortSet.Size = New System.Drawing.Size(178, 22)
        Me.menuControlsPortSet.Text = "压力控制器通讯设置"
        '
        'menuStopComm
        '
        Me.menuStopComm.Name = "menuStopComm"
        Me.menuStopComm.Size = New System.Drawing.Size(83, 20)
        Me.menuStopComm.Text = "停止通讯(&P)"
        Me.menuStopComm.Visible = False
        '
        '控制器CToolStripMenuItem
        '
        Me.控制器CToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FlukeToolStripMenuItem, Me.RusskaToolStripMenuItem})
        Me.控制器CToolStripMenuItem.Name = "控制器CToolStripMenuItem"
        Me.控制器CToolStripMenuItem.Size = New System.Drawing.Size(71, 20)
        Me.控制器CToolStripMenuItem.Text = "控制器(&C)"
        '
        'FlukeToolStripMenuItem
        '
        Me.FlukeToolStripMenuItem.Name = "FlukeToolStripMenuItem"
        Me.FlukeToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.FlukeToolStripMenuItem.Text = "PPC4EX"
        '
        'RusskaToolStripMenuItem
        '
        Me.RusskaToolStripMenuItem.Name = "RusskaToolStripMenuItem"
        Me.RusskaToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.RusskaToolStripMenuItem.Text = "7250xi"
        '
        'DeviceList
        '
        Me.DeviceList.Dock = System.Windows.Forms.DockStyle.Left
        Me.DeviceList.ImageIndex = 0
        Me.DeviceList.ImageList = Me.ImageList1
        Me.DeviceList.Location = New System.Drawing.Point(0, 24)
        Me.DeviceList.Name = "DeviceList"
        Me.DeviceList.SelectedImageIndex = 0
        Me.DeviceList.ShowRootLines = False
        Me.DeviceList.Size = New System.Drawing.Size(184, 510)
        Me.DeviceList.TabIndex = 9
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Meter_group.png")
        Me.ImageList1.Images.SetKeyName(1, "Temperature.bmp")
        Me.ImageList1.Images.SetKeyName(2, "Cap.bmp")
        Me.ImageList1.Images.SetKeyName(3, "Si.bmp")
        Me.ImageList1.Images.SetKeyName(4, "MultiVariable.bmp")
        Me.ImageList1.Images.SetKeyName(5, "HP.bmp")
        Me.ImageList1.Images.SetKeyName(6, "Device.ico")
        Me.ImageList1.Images.SetKeyName(7, "Device.ico")
        Me.ImageList1.Images.SetKeyName(8, "Device.ico")
        Me.ImageList1.Images.SetKeyName(9, "Device.ico")
        Me.ImageList1.Images.SetKeyName(10, "Device.ico")
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(184, 24)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(5, 510)
        Me.Splitter1.TabIndex = 10
        Me.Splitter1.TabStop = False
        '
        'ctMenuHart
        '
        Me.ctMenuHart.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.搜索单ToolStripMenuItem, Me.在线搜索ToolStripMenuItem, Me.ToolStripMenuItem1, Me.变量监视ToolStripMenuItem})
        Me.ctMenuHart.Name = "ctMenuHart"
        Me.ctMenuHart.Size = New System.Drawing.Size(153, 98)
        '
        '搜索单ToolStripMenuItem
        '
        Me.搜索单ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.地址0ToolStripMenuItem, Me.地址1ToolStripMenuItem, Me.地址2ToolStripMenuItem, Me.地址3ToolStripMenuItem, Me.地址4ToolStripMenuItem, Me.地址5ToolStripMenuItem, Me.地址6ToolStripMenuItem, Me.地址7ToolStripMenuItem, Me.地址8ToolStripMenuItem, Me.地址9ToolStripMenuItem, Me.地址10ToolStripMenuItem, Me.地址11ToolStripMenuItem, Me.地址12ToolStripMenuItem, Me.地址13ToolStripMenuItem, Me.地址14ToolStripMenuItem, Me.地址15ToolStripMenuItem})
        Me.搜索单ToolStripMenuItem.Name = "搜索单ToolStripMenuItem"
        Me.搜索单ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.搜索单ToolStripMenuItem.Text = "单节点"
        '
        '地址0ToolStripMenuItem
        '
        Me.地址0ToolStripMenuItem.Name = "地址0ToolStripMenuItem"
        Me.地址0ToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.地址0ToolStripMenuItem.Text = "地址0"
        '
        '地址1ToolStripMenuItem
        '
        Me.地址1ToolStripMenuItem.Name = "地址1ToolStripMenuItem"
        Me.地址1ToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.地址1ToolStripMenuItem.Text = "地址1"
        '
        '地址2ToolStripMenuItem
        '
        Me.地址2ToolStripMenuItem.Name = "地址2ToolStripMenuItem"
        Me.地址2ToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.地址2ToolStripMenuItem.Text = "地址2"
        '
        '地址3ToolStripMenuItem
        '
        Me.地址3ToolStripMenuItem.Name = "地址3ToolStripMenuItem"
        Me.地址3ToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.地址3ToolStripMenuItem.Text = "地址3"
        '
        '地址4ToolStripMenuItem
        '
        Me.地址4ToolStripMenuItem.Name = "地址4ToolStripMenuItem"
        Me.地址4ToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.地址4ToolStripMenuItem.Text = "地址4"
        '
        '地址5ToolStripMenuItem
        '
        Me.地址5ToolStripMenuItem.Name = "地址5ToolStripMenuItem"
        Me.地址5ToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.地址5ToolStripMenuItem.Text = "地址5"
        '
        '地址6ToolStripMenuItem
        '
        Me.地址6ToolStripMenuItem.Name = "地址6ToolStripMenuItem"
        Me.地址6ToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.地址6ToolStripMenuItem.Text = "地址6"
        '
        '地址7ToolStripMenuItem
        '
        Me.地址7ToolStripMenuItem.Name = "地址7ToolStripMenuItem"
        Me.地址7ToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.地址7ToolStripMenuItem.Text = "地址7"
        '
        '地址8ToolStripMenuItem
        '
        Me.地址8ToolStripMenuItem.Name = "地址8ToolStripMenuItem"
        Me.地址8ToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.地址8ToolStripMenuItem.Text = "地址8"
        '
        '地址9ToolStripMenuItem
        '
        Me.地址9ToolStripMenuItem.Name = "地址9ToolStripMenuItem"
        Me.地址9ToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.地址9ToolStripMenuItem.Text = "地址9"
        '
        '地址10ToolStripMenuItem
        '
        Me.地址10ToolStripMenuItem.Name = "地址10ToolStripMenuItem"
        Me.地址10ToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.地址10ToolStripMenuItem.Text = "地址10"
        '
        '地址11ToolStripMenuItem
        '
        Me.地址11ToolStripMenuItem.Name = "地址11ToolStripMenuItem"
        Me.地址11ToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.地址11ToolStripMenuItem.Text = "地址11"
        '
        '地址12ToolStripMenuItem
        '
        Me.地址12ToolStripMenuItem.Name = "地址12ToolStripMenuItem"
        Me.地址12ToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.地址12ToolStripMenuItem.Text = "地址12"
        '
        '地址13ToolStripMenuItem
        '
        Me.地址13ToolStripMenuItem.Name = "地址13ToolStripMenuItem"
        Me.地址13ToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.地址13ToolStripMenuItem.Text = "地址13"
        '
        '地址14ToolStripMenuItem
        '
        Me.地址14ToolStripMenuItem.Name = "地址14ToolStripMenuItem"
        Me.地址14ToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.地址14ToolStripMenuItem.Text = "地址14"
        '
        '地址15ToolStripMenuItem
        '
        Me.地址15ToolStripMenuItem.Name = "地址15ToolStripMenuItem"
        Me.地址15ToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.地址15ToolStripMenuItem.Text = "地址15"
        '
        '在线搜索ToolStripMenuItem
        '
        Me.在线搜索ToolStripMenuItem.Name = "在线搜索ToolStripMenuItem"
        Me.在线搜索ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.在线搜索ToolStripMenuItem.Text = "在线搜索"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(149, 6)
        '
        '变量监视ToolStripMenuItem
        '
        Me.变量监视ToolStripMenuItem.Name = "变量监视ToolStripMenuItem"
        Me.变量监视ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.变量监视ToolStripMenuItem.Text = "变量监视"
        '
        'ctMenuHart_JALLEREN_Cap_Press
        '
        Me.ctMenuHart_JALLEREN_Cap_Press.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.组态ToolStripMenuItem, Me.基本信息ToolStripMenuItem, Me.ToolStripMenuItem21, Me.电流微调ToolStripMenuItem, Me.ToolStripMenuItem22, Me.高级功能ToolStripMenuItem})
        Me.ctMenuHart_JALLEREN_Cap_Press.Name = "ctMenuHart"
        Me.ctMenuHart_JALLEREN_Cap_Press.Size = New System.Drawing.Size(119, 104)
        '
        '组态ToolStripMenuItem
        '
        Me.组态ToolStripMenuItem.Name = "组态ToolStripMenuItem"
        Me.组态ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.组态ToolStripMenuItem.Text = "组态"
        '
        '基本信息ToolStripMenuItem
        '
        Me.基本信息ToolStripMenuItem.Name = "基本信息ToolStripMenuItem"
        Me.基本信息ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.基本信息ToolStripMenuItem.Text = "基本信息"
        '
        'ToolStripMenuItem21
        '
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.Size = New System.Drawing.Size(115, 6)
        '
        '电流微调ToolStripMenuItem
        '
        Me.电流微调ToolStripMenuItem.Name = "电流微调ToolStripMenuItem"
        Me.电流微调ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.电流微调ToolStripMenuItem.Text = "电流微调"
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Size = New System.Drawing.Size(115, 6)
        '
        '高级功能ToolStripMenuItem
        '
        Me.高级功能ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.小数位数设置ToolStripMenuItem, Me.介质密度液位ToolStripMenuItem, Me.传感器状态ToolStripMenuItem, Me.ToolStripMenuItem62, Me.更改地址ToolStripMenuItem, Me.更改长帧地址ToolStripMenuItem, Me.ToolStripMenuItem34, Me.备份数据ToolStripMenuItem, Me.恢复出厂值ToolStripMenuItem, Me.ToolStripMenuItem23, Me.制造商校准ToolStripMenuItem1, Me.用户量程校准ToolStripMenuItem})
        Me.高级功能ToolStripMenuItem.Name = "高级功能ToolStripMenuItem"
        Me.高级功能ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.高级功能ToolStripMenuItem.Text = "高级功能"
        '
        '小数位数设置ToolStripMenuItem
        '
        Me.小数位数设置ToolStripMenuItem.Name = "小数位数设置ToolStripMenuItem"
        Me.小数位数设置ToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.小数位数设置ToolStripMenuItem.Text = "小数位/写保护/零点偏移"
        '
        '介质密度液位ToolStripMenuItem
        '
        Me.介质密度液位ToolStripMenuItem.Name = "介质密度液位ToolStripMenuItem"
        Me.介质密度液位ToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.介质密度液位ToolStripMenuItem.Text = "介质密度(液位)"
        '
        '传感器状态ToolStripMenuItem
        '
        Me.传感器状态ToolStripMenuItem.Name = "传感器状态ToolStripMenuItem"
        Me.传感器状态ToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.传感器状态ToolStripMenuItem.Text = "传感器状态"
        '
        'ToolStripMenuItem62
        '
        Me.ToolStripMenuItem62.Name = "ToolStripMenuItem62"
        Me.ToolStripMenuItem62.Size = New System.Drawing.Size(199, 6)
        '
        '更改地址ToolStripMenuItem
        '
        Me.更改地址ToolStripMenuItem.Name = "更改地址ToolStripMenuItem"
        Me.更改地址ToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.更改地址ToolStripMenuItem.Text = "更改短帧地址"
        '
        '更改长帧地址ToolStripMenuItem
        '
        Me.更改长帧地址ToolStripMenuItem.Enabled = False
        Me.更改长帧地址ToolStripMenuItem.Name = "更改长帧地址ToolStripMenuItem"
        Me.更改长帧地址ToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.更改长帧地址ToolStripMenuItem.Text = "更改长帧地址"
        '
        'ToolStripMenuItem34
        '
        Me.ToolStripMenuItem34.Name = "ToolStripMenuItem34"
        Me.ToolStripMenuItem34.Size = New System.Drawing.Size(199, 6)
        '
        '备份数据ToolStripMenuItem
        '
        Me.备份数据ToolStripMenuItem.Name = "备份数据ToolStripMenuItem"
        Me.备份数据ToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.备份数据ToolStripMenuItem.Text = "备份数据"
        '
        '恢复出厂值ToolStripMenuItem
        '
        Me.恢复出厂值ToolStripMenuItem.Name = "恢复出厂值ToolStripMenuItem"
        Me.恢复出厂值ToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.恢复出厂值ToolStripMenuItem.Text = "恢复出厂值"
        '
        'ToolStripMenuItem23
        '
        Me.ToolStripMenuItem23.Name = "ToolStripMenuItem23"
        Me.ToolStripMenuItem23.Size = New System.Drawing.Size(199, 6)
        '
        '制造商校准ToolStripMenuItem1
        '
        Me.制造商校准ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.传感器初始化ToolStripMenuItem, Me.温度补偿ToolStripMenuItem1, Me.线性补偿ToolStripMenuItem})
        Me.制造商校准ToolStripMenuItem1.Name = "制造商校准ToolStripMenuItem1"
        Me.制造商校准ToolStripMenuItem1.Size = New System.Drawing.Size(202, 22)
        Me.制造商校准ToolStripMenuItem1.Text = "制造商校准"
        '
        '传感器初始化ToolStripMenuItem
        '
        Me.传感器初始化ToolStripMenuItem.Name = "传感器初始化ToolStripMenuItem"
        Me.传感器初始化ToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.传感器初始化ToolStripMenuItem.Text = "传感器初始化"
        '
        '温度补偿ToolStripMenuItem1
        '
        Me.温度补偿ToolStripMenuItem1.Name = "温度补偿ToolStripMenuItem1"
        Me.温度补偿ToolStripMenuItem1.Size = New System.Drawing.Size(154, 22)
        Me.温度补偿ToolStripMenuItem1.Text = "温度补偿"
        '
        '线性补偿ToolStripMenuItem
        '
        Me.线性补偿ToolStripMenuItem.Name = "线性补偿ToolStripMenuItem"
        Me.线性补偿ToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.线性补偿ToolStripMenuItem.Text = "制造商线性校准"
        '
        '用户量程校准ToolStripMenuItem
        '
        Me.用户量程校准ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.用户量程校准ToolStripMenuItem1, Me.ToolStripMenuItem67, Me.用户量程校准状态ToolStripMenuItem})
        Me.用户量程校准ToolStripMenuItem.Name = "用户量程校准ToolStripMenuItem"
        Me.用户量程校准ToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.用户量程校准ToolStripMenuItem.Text = "用户量程校准"
        '
        '用户量程校准ToolStripMenuItem1
        '
        Me.用户量程校准ToolStripMenuItem1.Name = "用户量程校准ToolStripMenuItem1"
        Me.用户量程校准ToolStripMenuItem1.Size = New System.Drawing.Size(142, 22)
        Me.用户量程校准ToolStripMenuItem1.Text = "用户量程校准"
        '
        'ToolStripMenuItem67
        '
        Me.ToolStripMenuItem67.Name = "ToolStripMenuItem67"
        Me.ToolStripMenuItem67.Size = New System.Drawing.Size(139, 6)
        '
        '用户量程校准状态ToolStripMenuItem
        '
        Me.用户量程校准状态ToolStripMenuItem.Name = "用户量程校准状态ToolStripMenuItem"
        Me.用户量程校准状态ToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.用户量程校准状态ToolStripMenuItem.Text = "启用/禁用"
        '
        'ctMenuHart_JALLEREN_HP
        '
        Me.ctMenuHart_JALLEREN_HP.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem41, Me.ToolStripMenuItem42, Me.ToolStripSeparator13, Me.ToolStripMenuItem43, Me.ToolStripSeparator14, Me.ToolStripMenuItem44})
        Me.ctMenuHart_JALLEREN_HP.Name = "ctMenuHart"
        Me.ctMenuHart_JALLEREN_HP.Size = New System.Drawing.Size(119, 104)
        '
        'ToolStripMenuItem41
        '
        Me.ToolStripMenuItem41.Name = "ToolStripMenuItem41"
        Me.ToolStripMenuItem41.Size = New System.Drawing.Size(118, 22)
        Me.ToolStripMenuItem41.Text = "组态"
        '
        'ToolStripMenuItem42
        '
        Me.ToolStripMenuItem42.Name = "ToolStripMenuItem42"
        Me.ToolStripMenuItem42.Size = New System.Drawing.Size(118, 22)
        Me.ToolStripMenuItem42.Text = "基本信息"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(115, 6)
        '
        'ToolStripMenuItem43
        '
        Me.ToolStripMenuItem43.Name = "ToolStripMenuItem43"
        Me.ToolStripMenuItem43.Size = New System.Drawing.Size(118, 22)
        Me.ToolStripMenuItem43.Text = "电流微调"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(115, 6)
        '
        'ToolStripMenuItem44
        '
        Me.ToolStripMenuItem44.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem45, Me.ToolStripMenuItem46, Me.ToolStripSeparator15, Me.ToolStripMenuItem51, Me.ToolStripMenuItem52, Me.ToolStripSeparator16, Me.ToolStripMenuItem53, Me.ToolStripMenuItem54, Me.ToolStripMenuItem64, Me.密度设置液位ToolStripMenuItem1})
        Me.ToolStripMenuItem44.Name = "ToolStripMenuItem44"
        Me.ToolStripMenuItem44.Size = New System.Drawing.Size(118, 22)
        Me.ToolStripMenuItem44.Text = "高级功能"
        '
        'ToolStripMenuItem45
        '
        Me.ToolStripMenuItem45.Name = "ToolStripMenuItem45"
        Me.ToolStripMenuItem45.Size = New System.Drawing.Size(154, 22)
        Me.ToolStripMenuItem45.Text = "小数位/写保护"
        '
        'ToolStripMenuItem46
        '
        Me.ToolStripMenuItem46.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem47, Me.增益设置ToolStripMenuItem, Me.ToolStripMenuItem55, Me.静压校准ToolStripMenuItem, Me.ToolStripMenuItem50, Me.ToolStripMenuItem48, Me.ToolStripMenuItem49, Me.ToolStripMenuItem57, Me.静压补偿ToolStripMenuItem})
        Me.ToolStripMenuItem46.Name = "ToolStripMenuItem46"
        Me.ToolStripMenuItem46.Size = New System.Drawing.Size(154, 22)
        Me.ToolStripMenuItem46.Text = "制造商校准"
        '
        'ToolStripMenuItem47
        '
        Me.ToolStripMenuItem47.Name = "ToolStripMenuItem47"
        Me.ToolStripMenuItem47.Size = New System.Drawing.Size(142, 22)
        Me.ToolStripMenuItem47.Text = "传感器初始化"
        '
        '增益设置ToolStripMenuItem
        '
        Me.增益设置ToolStripMenuItem.Name = "增益设置ToolStripMenuItem"
        Me.增益设置ToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.增益设置ToolStripMenuItem.Text = "增益设置"
        '
        'ToolStripMenuItem55
        '
        Me.ToolStripMenuItem55.Name = "ToolStripMenuItem55"
        Me.ToolStripMenuItem55.Size = New System.Drawing.Size(139, 6)
        '
        '静压校准ToolStripMenuItem
        '
        Me.静压校准ToolStripMenuItem.Name = "静压校准ToolStripMenuItem"
        Me.静压校准ToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.静压校准ToolStripMenuItem.Text = "静压校准"
        '
        'ToolStripMenuItem50
        '
        Me.ToolStripMenuItem50.Name = "ToolStripMenuItem50"
        Me.ToolStripMenuItem50.Size = New System.Drawing.Size(139, 6)
        '
        'ToolStripMenuItem48
        '
        Me.ToolStripMenuItem48.Name = "ToolStripMenuItem48"
        Me.ToolStripMenuItem48.Size = New System.Drawing.Size(142, 22)
        Me.ToolStripMenuItem48.Text = "温度补偿"
        '
        'ToolStripMenuItem49
        '
        Me.ToolStripMenuItem49.Name = "ToolStripMenuItem49"
        Me.ToolStripMenuItem49.Size = New System.Drawing.Size(142, 22)
        Me.ToolStripMenuItem49.Text = "线性补偿"
        '
        'ToolStripMenuItem57
        '
        Me.ToolStripMenuItem57.Name = "ToolStripMenuItem57"
        Me.ToolStripMenuItem57.Size = New System.Drawing.Size(139, 6)
        '
        '静压补偿ToolStripMenuItem
        '
        Me.静压补偿ToolStripMenuItem.Name = "静压补偿ToolStripMenuItem"
        Me.静压补偿ToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.静压补偿ToolStripMenuItem.Text = "静压补偿"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(151, 6)
        '
        'ToolStripMenuItem51
        '
        Me.ToolStripMenuItem51.Name = "ToolStripMenuItem51"
        Me.ToolStripMenuItem51.Size = New System.Drawing.Size(154, 22)
        Me.ToolStripMenuItem51.Text = "更改短帧地址"
        '
        'ToolStripMenuItem52
        '
        Me.ToolStripMenuItem52.Name = "ToolStripMenuItem52"
        Me.ToolStripMenuItem52.Size = New System.Drawing.Size(154, 22)
        Me.ToolStripMenuItem52.Text = "更改长帧地址"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(151, 6)
        '
        'ToolStripMenuItem53
        '
        Me.ToolStripMenuItem53.Name = "ToolStripMenuItem53"
        Me.ToolStripMenuItem53.Size = New System.Drawing.Size(154, 22)
        Me.ToolStripMenuItem53.Text = "备份数据"
        '
        'ToolStripMenuItem54
        '
        Me.ToolStripMenuItem54.Name = "ToolStripMenuItem54"
        Me.ToolStripMenuItem54.Size = New System.Drawing.Size(154, 22)
        Me.ToolStripMenuItem54.Text = "恢复出厂值"
        '
        'ToolStripMenuItem64
        '
        Me.ToolStripMenuItem64.Name = "ToolStripMenuItem64"
        Me.ToolStripMenuItem64.Size = New System.Drawing.Size(151, 6)
        '
        '密度设置液位ToolStripMenuItem1
        '
        Me.密度设置液位ToolStripMenuItem1.Name = "密度设置液位ToolStripMenuItem1"
        Me.密度设置液位ToolStripMenuItem1.Size = New System.Drawing.Size(154, 22)
        Me.密度设置液位ToolStripMenuItem1.Text = "密度设置(液位)"
        '
        'ctMenuHart_Universal
        '
        Me.ctMenuHart_Universal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem25, Me.ToolStripMenuItem26, Me.ToolStripSeparator1, Me.ToolStripMenuItem27, Me.ToolStripSeparator2, Me.ToolStripMenuItem29})
        Me.ctMenuHart_Universal.Name = "ctMenuHart"
        Me.ctMenuHart_Universal.Size = New System.Drawing.Size(119, 104)
        '
        'ToolStripMenuItem25
        '
        Me.ToolStripMenuItem25.Name = "ToolStripMenuItem25"
        Me.ToolStripMenuItem25.Size = New System.Drawing.Size(118, 22)
        Me.ToolStripMenuItem25.Text = "组态"
        '
        'ToolStripMenuItem26
        '
        Me.ToolStripMenuItem26.Name = "ToolStripMenuItem26"
        Me.ToolStripMenuItem26.Size = New System.Drawing.Size(118, 22)
        Me.ToolStripMenuItem26.Text = "基本信息"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(115, 6)
        '
        'ToolStripMenuItem27
        '
        Me.ToolStripMenuItem27.Name = "ToolStripMenuItem27"
        Me.ToolStripMenuItem27.Size = New System.Drawing.Size(118, 22)
        Me.ToolStripMenuItem27.Text = "电流微调"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(115, 6)
        '
        'ToolStripMenuItem29
        '
        Me.ToolStripMenuItem29.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem35})
        Me.ToolStripMenuItem29.Name = "ToolStripMenuItem29"
        Me.ToolStripMenuItem29.Size = New System.Drawing.Size(118, 22)
        Me.ToolStripMenuItem29.Text = "高级功能"
        '
        'ToolStripMenuItem35
        '
        Me.ToolStripMenuItem35.Name = "ToolStripMenuItem35"
        Me.ToolStripMenuItem35.Size = New System.Drawing.Size(142, 22)
        Me.ToolStripMenuItem35.Text = "更改短帧地址"
        '
        'ctMenuHart_JALLEREN_Si_Press
        '
        Me.ctMenuHart_JALLEREN_Si_Press.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripSeparator3, Me.ToolStripMenuItem4, Me.ToolStripSeparator4, Me.ToolStripMenuItem5})
        Me.ctMenuHart_JALLEREN_Si_Press.Name = "ctMenuHart"
        Me.ctMenuHart_JALLEREN_Si_Press.Size = New System.Drawing.Size(119, 104)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(118, 22)
        Me.ToolStripMenuItem2.Text = "组态"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(118, 22)
        Me.ToolStripMenuItem3.Text = "基本信息"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(115, 6)
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(118, 22)
        Me.ToolStripMenuItem4.Text = "电流微调"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(115, 6)
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem6, Me.密度设置液位ToolStripMenuItem, Me.ToolStripSeparator5, Me.ToolStripMenuItem12, Me.ToolStripMenuItem13, Me.ToolStripMenuItem40, Me.ToolStripMenuItem36, Me.ToolStripMenuItem39, Me.ToolStripMenuItem63, Me.ToolStripMenuItem7})
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(118, 22)
        Me.ToolStripMenuItem5.Text = "高级功能"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(238, 22)
        Me.ToolStripMenuItem6.Text = "写保护/显示小数位/零点偏移值"
        '
        '密度设置液位ToolStripMenuItem
        '
        Me.密度设置液位ToolStripMenuItem.Name = "密度设置液位ToolStripMenuItem"
        Me.密度设置液位ToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.密度设置液位ToolStripMenuItem.Text = "密度设置(液位)"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(235, 6)
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(238, 22)
        Me.ToolStripMenuItem12.Text = "更改短帧地址"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Enabled = False
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(238, 22)
        Me.ToolStripMenuItem13.Text = "更改长帧地址"
        Me.ToolStripMenuItem13.Visible = False
        '
        'ToolStripMenuItem40
        '
        Me.ToolStripMenuItem40.Name = "ToolStripMenuItem40"
        Me.ToolStripMenuItem40.Size = New System.Drawing.Size(235, 6)
        '
        'ToolStripMenuItem36
        '
        Me.ToolStripMenuItem36.Name = "ToolStripMenuItem36"
        Me.ToolStripMenuItem36.Size = New System.Drawing.Size(238, 22)
        Me.ToolStripMenuItem36.Text = "备份数据"
        '
        'ToolStripMenuItem39
        '
        Me.ToolStripMenuItem39.Name = "ToolStripMenuItem39"
        Me.ToolStripMenuItem39.Size = New System.Drawing.Size(238, 22)
        Me.ToolStripMenuItem39.Text = "恢复出厂值"
        '
        'ToolStripMenuItem63
        '
        Me.ToolStripMenuItem63.Name = "ToolStripMenuItem63"
        Me.ToolStripMenuItem63.Size = New System.Drawing.Size(235, 6)
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem8, Me.传感器增益设置ToolStripMenuItem, Me.ToolStripMenuItem11, Me.ToolStripMenuItem9, Me.ToolStripMenuItem10})
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(238, 22)
        Me.ToolStripMenuItem7.Text = "制造商校准"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(154, 22)
        Me.ToolStripMenuItem8.Text = "传感器初始化"
        '
        '传感器增益设置ToolStripMenuItem
        '
        Me.传感器增益设置ToolStripMenuItem.Name = "传感器增益设置ToolStripMenuItem"
        Me.传感器增益设置ToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.传感器增益设置ToolStripMenuItem.Text = "传感器增益设置"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(151, 6)
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(154, 22)
        Me.ToolStripMenuItem9.Text = "温度补偿"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(154, 22)
        Me.ToolStripMenuItem10.Text = "线性校准"
        '
        'ctMenuHart_JALLEREN_TEMP
        '
        Me.ctMenuHart_JALLEREN_TEMP.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem24, Me.ToolStripMenuItem37, Me.ToolStripSeparator6, Me.ToolStripMenuItem38, Me.ToolStripSeparator7, Me.ToolStripMenuItem59})
        Me.ctMenuHart_JALLEREN_TEMP.Name = "ctMenuHart"
        Me.ctMenuHart_JALLEREN_TEMP.Size = New System.Drawing.Size(119, 104)
        '
        'ToolStripMenuItem24
        '
        Me.ToolStripMenuItem24.Name = "ToolStripMenuItem24"
        Me.ToolStripMenuItem24.Size = New System.Drawing.Size(118, 22)
        Me.ToolStripMenuItem24.Text = "组态"
        '
        'ToolStripMenuItem37
        '
        Me.ToolStripMenuItem37.Name = "ToolStripMenuItem37"
        Me.ToolStripMenuItem37.Size = New System.Drawing.Size(118, 22)
        Me.ToolStripMenuItem37.Text = "基本信息"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(115, 6)
        '
        'ToolStripMenuItem38
        '
        Me.ToolStripMenuItem38.Name = "ToolStripMenuItem38"
        Me.ToolStripMenuItem38.Size = New System.Drawing.Size(118, 22)
        Me.ToolStripMenuItem38.Text = "电流微调"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(115, 6)
        '
        'ToolStripMenuItem59
        '
        Me.ToolStripMenuItem59.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.温ToolStripMenuItem, Me.ToolStripMenuItem60, Me.ToolStripSeparator8, Me.ToolStripMenuItem65})
        Me.ToolStripMenuItem59.Name = "ToolStripMenuItem59"
        Me.ToolStripMenuItem59.Size = New System.Drawing.Size(118, 22)
        Me.ToolStripMenuItem59.Text = "高级功能"
        '
        '温ToolStripMenuItem
        '
        Me.温ToolStripMenuItem.Name = "温ToolStripMenuItem"
        Me.温ToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.温ToolStripMenuItem.Text = "高级组态"
        '
        'ToolStripMenuItem60
        '
        Me.ToolStripMenuItem60.Name = "ToolStripMenuItem60"
        Me.ToolStripMenuItem60.Size = New System.Drawing.Size(142, 22)
        Me.ToolStripMenuItem60.Text = "制造商校准"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(139, 6)
        '
        'ToolStripMenuItem65
        '
        Me.ToolStripMenuItem65.Name = "ToolStripMenuItem65"
        Me.ToolStripMenuItem65.Size = New System.Drawing.Size(142, 22)
        Me.ToolStripMenuItem65.Text = "更改短帧地址"
        '
        'ctMenuHart_JALLEREN_MV
        '
        Me.ctMenuHart_JALLEREN_MV.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem14, Me.ToolStripMenuItem15, Me.ToolStripSeparator9, Me.ToolStripMenuItem16, Me.ToolStripSeparator10, Me.ToolStripMenuItem17})
        Me.ctMenuHart_JALLEREN_MV.Name = "ctMenuHart"
        Me.ctMenuHart_JALLEREN_MV.Size = New System.Drawing.Size(119, 104)
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(118, 22)
        Me.ToolStripMenuItem14.Text = "组态"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(118, 22)
        Me.ToolStripMenuItem15.Text = "基本信息"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(115, 6)
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(118, 22)
        Me.ToolStripMenuItem16.Text = "电流微调"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(115, 6)
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem18, Me.ToolStripMenuItem19, Me.ToolStripSeparator18, Me.ToolStripMenuItem33, Me.ToolStripMenuItem56, Me.ToolStripSeparator19, Me.ToolStripMenuItem58, Me.ToolStripMenuItem61, Me.ToolStripMenuItem66, Me.密度设置液位ToolStripMenuItem2})
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(118, 22)
        Me.ToolStripMenuItem17.Text = "高级功能"
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(154, 22)
        Me.ToolStripMenuItem18.Text = "小数位/写保护"
        '
        'ToolStripMenuItem19
        '
        Me.ToolStripMenuItem19.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem20, Me.增益设置ToolStripMenuItem1, Me.ToolStripSeparator11, Me.ToolStripMenuItem28, Me.ToolStripSeparator12, Me.ToolStripMenuItem30, Me.ToolStripMenuItem31, Me.ToolStripSeparator17, Me.ToolStripMenuItem32, Me.外接温度传感器校准ToolStripMenuItem})
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.Size = New System.Drawing.Size(154, 22)
        Me.ToolStripMenuItem19.Text = "制造商校准"
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.Size = New System.Drawing.Size(178, 22)
        Me.ToolStripMenuItem20.Text = "传感器初始化"
        '
        '增益设置ToolStripMenuItem1
        '
        Me.增益设置ToolStripMenuItem1.Name = "增益设置ToolStripMenuItem1"
        Me.增益设置ToolStripMenuItem1.Size = New System.Drawing.Size(178, 22)
        Me.增益设置ToolStripMenuItem1.Text = "增益设置"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(175, 6)
        '
        'ToolStripMenuItem28
        '
        Me.ToolStripMenuItem28.Name = "ToolStripMenuItem28"
        Me.ToolStripMenuItem28.Size = New System.Drawing.Size(178, 22)
        Me.ToolStripMenuItem28.Text = "静压校准"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(175, 6)
        '
        'ToolStripMenuItem30
        '
        Me.ToolStripMenuItem30.Name = "ToolStripMenuItem30"
        Me.ToolStripMenuItem30.Size = New System.Drawing.Size(178, 22)
        Me.ToolStripMenuItem30.Text = "温度补偿"
        '
        'ToolStripMenuItem31
        '
        Me.ToolStripMenuItem31.Name = "ToolStripMenuItem31"
        Me.ToolStripMenuItem31.Size = New System.Drawing.Size(178, 22)
        Me.ToolStripMenuItem31.Text = "线性补偿"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(175, 6)
        '
        'ToolStripMenuItem32
        '
        Me.ToolStripMenuItem32.Name = "ToolStripMenuItem32"
        Me.ToolStripMenuItem32.Size = New System.Drawing.Size(178, 22)
        Me.ToolStripMenuItem32.Text = "静压补偿"
        '
        '外接温度传感器校准ToolStripMenuItem
        '
        Me.外接温度传感器校准ToolStripMenuItem.Name = "外接温度传感器校准ToolStripMenuItem"
        Me.外接温度传感器校准ToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.外接温度传感器校准ToolStripMenuItem.Text = "外接温度传感器校准"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(151, 6)
        '
        'ToolStripMenuItem33
        '
        Me.ToolStripMenuItem33.Name = "ToolStripMenuItem33"
        Me.ToolStripMenuItem33.Size = New System.Drawing.Size(154, 22)
        Me.ToolStripMenuItem33.Text = "更改短帧地址"
        '
        'ToolStripMenuItem56
        '
        Me.ToolStripMenuItem56.Name = "ToolStripMenuItem56"
        Me.ToolStripMenuItem56.Size = New System.Drawing.Size(154, 22)
        Me.ToolStripMenuItem56.Text = "更改长帧地址"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(151, 6)
        '
        'ToolStripMenuItem58
        '
        Me.ToolStripMenuItem58.Name = "ToolStripMenuItem58"
        Me.ToolStripMenuItem58.Size = New System.Drawing.Size(154, 22)
        Me.ToolStripMenuItem58.Text = "备份数据"
        '
        'ToolStripMenuItem61
        '
        Me.ToolStripMenuItem61.Name = "ToolStripMenuItem61"
        Me.ToolStripMenuItem61.Size = New System.Drawing.Size(154, 22)
        Me.ToolStripMenuItem61.Text = "恢复出厂值"
        '
        'ToolStripMenuItem66
        '
        Me.ToolStripMenuItem66.Name = "ToolStripMenuItem66"
        Me.ToolStripMenuItem66.Size = New System.Drawing.Size(151, 6)
        '
        '密度设置液位ToolStripMenuItem2
        '
        Me.密度设置液位ToolStripMenuItem2.Name = "密度设置液位ToolStripMenuItem2"
        Me.密度设置液位ToolStripMenuItem2.Size = New System.Drawing.Size(154, 22)
        Me.密度设置液位ToolStripMenuItem2.Text = "密度设置(液位)"
        '
        'bgwCycle
        '
        Me.bgwCycle.WorkerSupportsCancellation = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1119, 556)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.DeviceList)
        Me.Controls.Add(Me.MenuStrip_File)
        Me.Controls.Add(Me.StatusStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip_File
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "HART调试工具"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.MenuStrip_File.ResumeLayout(False)
        Me.MenuStrip_File.PerformLayout()
        Me.ctMenuHart.ResumeLayout(False)
        Me.ctMenuHart_JALLEREN_Cap_Press.ResumeLayout(False)
        Me.ctMenuHart_JALLEREN_HP.ResumeLayout(False)
        Me.ctMenuHart_Universal.ResumeLayout(False)
        Me.ctMenuHart_JALLEREN_Si_Press.ResumeLayout(False)
        Me.ctMenuHart_JALLEREN_TEMP.ResumeLayout(False)
        Me.ctMenuHart_JALLEREN_MV.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPPC4EX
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
        Me.plRusskaCommStatus = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btVent = New System.Windows.Forms.Button()
        Me.lbSens_Mode = New System.Windows.Forms.Label()
        Me.lbPPC4E_Set = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lbPPC4E_Status = New System.Windows.Forms.Label()
        Me.lbPPC4E_Press = New System.Windows.Forms.Label()
        Me.gbAutoSpan = New System.Windows.Forms.GroupBox()
        Me.btPPC4E_AutoSpan_Read = New System.Windows.Forms.Button()
        Me.btPPC4E_AutoSpanSet = New System.Windows.Forms.Button()
        Me.cmb_AutoSpan_Unit = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_AutoSpan = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.gbSet = New System.Windows.Forms.GroupBox()
        Me.btOK = New System.Windows.Forms.Button()
        Me.txtSet = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btQuit = New System.Windows.Forms.Button()
        Me.wkCycle = New System.ComponentModel.BackgroundWorker()
        Me.CommRcvTimer = New System.Windows.Forms.Timer(Me.components)
        Me.gbAutoSpan.SuspendLayout()
        Me.gbSet.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'plRusskaCommStatus
        '
        Me.plRusskaCommStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.plRusskaCommStatus.Location = New System.Drawing.Point(5, 34)
        Me.plRusskaCommStatus.Name = "plRusskaCommStatus"
        Me.plRusskaCommStatus.Size = New System.Drawing.Size(10, 12)
        Me.plRusskaCommStatus.TabIndex = 29
        Me.plRusskaCommStatus.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 19)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "PPC4EX"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btVent
        '
        Me.btVent.Location = New System.Drawing.Point(89, 1)
        Me.btVent.Name = "btVent"
        Me.btVent.Size = New System.Drawing.Size(50, 23)
        Me.btVent.TabIndex = 30
        Me.btVent.Text = "排放"
        Me.btVent.UseVisualStyleBackColor = True
        '
        'lbSens_Mode
        '
        Me.lbSens_Mode.BackColor = System.Drawing.Color.Blue
        Me.lbSens_Mode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbSens_Mode.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbSens_Mode.ForeColor = System.Drawing.Color.Yellow
        Me.lbSens_Mode.Location = New System.Drawing.Point(94, 27)
        Me.lbSens_Mode.Name = "lbSens_Mode"
        Me.lbSens_Mode.Size = New System.Drawing.Size(41, 20)
        Me.lbSens_Mode.TabIndex = 31
        Me.lbSens_Mode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbPPC4E_Set
        '
        Me.lbPPC4E_Set.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbPPC4E_Set.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPPC4E_Set.ForeColor = System.Drawing.Color.Black
        Me.lbPPC4E_Set.Location = New System.Drawing.Point(197, 2)
        Me.lbPPC4E_Set.Name = "lbPPC4E_Set"
        Me.lbPPC4E_Set.Size = New System.Drawing.Size(93, 17)
        Me.lbPPC4E_Set.TabIndex = 33
        Me.lbPPC4E_Set.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(152, 3)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(43, 15)
        Me.Label8.TabIndex = 32
        Me.Label8.Text = "目标值"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbPPC4E_Status
        '
        Me.lbPPC4E_Status.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbPPC4E_Status.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbPPC4E_Status.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbPPC4E_Status.ForeColor = System.Drawing.Color.Yellow
        Me.lbPPC4E_Status.Location = New System.Drawing.Point(154, 27)
        Me.lbPPC4E_Status.Name = "lbPPC4E_Status"
        Me.lbPPC4E_Status.Size = New System.Drawing.Size(33, 20)
        Me.lbPPC4E_Status.TabIndex = 35
        Me.lbPPC4E_Status.Text = "稳定"
        Me.lbPPC4E_Status.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbPPC4E_Status.Visible = False
        '
        'lbPPC4E_Press
        '
        Me.lbPPC4E_Press.BackColor = System.Drawing.Color.Blue
        Me.lbPPC4E_Press.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbPPC4E_Press.Font = New System.Drawing.Font("Arial", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPPC4E_Press.ForeColor = System.Drawing.Color.Yellow
        Me.lbPPC4E_Press.Location = New System.Drawing.Point(196, 22)
        Me.lbPPC4E_Press.Name = "lbPPC4E_Press"
        Me.lbPPC4E_Press.Size = New System.Drawing.Size(158, 27)
        Me.lbPPC4E_Press.TabIndex = 34
        Me.lbPPC4E_Press.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'gbAutoSpan
        '
        Me.gbAutoSpan.Controls.Add(Me.btPPC4E_AutoSpan_Read)
        Me.gbAutoSpan.Controls.Add(Me.btPPC4E_AutoSpanSet)
        Me.gbAutoSpan.Controls.Add(Me.cmb_AutoSpan_Unit)
        Me.gbAutoSpan.Controls.Add(Me.Label5)
        Me.gbAutoSpan.Controls.Add(Me.txt_AutoSpan)
        Me.gbAutoSpan.Controls.Add(Me.Label3)
        Me.gbAutoSpan.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.gbAutoSpan.Location = New System.Drawing.Point(365, 2)
        Me.gbAutoSpan.Name = "gbAutoSpan"
        Me.gbAutoSpan.Size = New System.Drawing.Size(320, 45)
        Me.gbAutoSpan.TabIndex = 36
        Me.gbAutoSpan.TabStop = False
        Me.gbAutoSpan.Text = "自动量程设置"
        '
        'btPPC4E_AutoSpan_Read
        '
        Me.btPPC4E_AutoSpan_Read.Location = New System.Drawing.Point(270, 17)
        Me.btPPC4E_AutoSpan_Read.Name = "btPPC4E_AutoSpan_Read"
        Me.btPPC4E_AutoSpan_Read.Size = New System.Drawing.Size(44, 23)
        Me.btPPC4E_AutoSpan_Read.TabIndex = 23
        Me.btPPC4E_AutoSpan_Read.Text = "读出"
        Me.btPPC4E_AutoSpan_Read.UseVisualStyleBackColor = True
        '
        'btPPC4E_AutoSpanSet
        '
        Me.btPPC4E_AutoSpanSet.Location = New System.Drawing.Point(220, 17)
        Me.btPPC4E_AutoSpanSet.Name = "btPPC4E_AutoSpanSet"
        Me.btPPC4E_AutoSpanSet.Size = New System.Drawing.Size(42, 24)
        Me.btPPC4E_AutoSpanSet.TabIndex = 22
        Me.btPPC4E_AutoSpanSet.Text = "设定"
        Me.btPPC4E_AutoSpanSet.UseVisualStyleBackColor = True
        '
        'cmb_AutoSpan_Unit
        '
        Me.cmb_AutoSpan_Unit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_AutoSpan_Unit.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_AutoSpan_Unit.FormattingEnabled = True
        Me.cmb_AutoSpan_Unit.Items.AddRange(New Object() {"表压", "绝压", "负压"})
        Me.cmb_AutoSpan_Unit.Location = New System.Drawing.Point(161, 17)
        Me.cmb_AutoSpan_Unit.Name = "cmb_AutoSpan_Unit"
        Me.cmb_AutoSpan_Unit.Size = New System.Drawing.Size(53, 24)
        Me.cmb_AutoSpan_Unit.TabIndex = 21
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(127, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(28, 15)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "kPa"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_AutoSpan
        '
        Me.txt_AutoSpan.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_AutoSpan.Location = New System.Drawing.Point(56, 17)
        Me.txt_AutoSpan.Name = "txt_AutoSpan"
        Me.txt_AutoSpan.Size = New System.Drawing.Size(65, 24)
        Me.txt_AutoSpan.TabIndex = 19
        Me.txt_AutoSpan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(6, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 15)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "满量程:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gbSet
        '
        Me.gbSet.Controls.Add(Me.btOK)
        Me.gbSet.Controls.Add(Me.txtSet)
        Me.gbSet.ForeColor = System.Drawing.Color.Black
        Me.gbSet.Location = New System.Drawing.Point(690, 2)
        Me.gbSet.Name = "gbSet"
        Me.gbSet.Size = New System.Drawing.Size(142, 45)
        Me.gbSet.TabIndex = 37
        Me.gbSet.TabStop = False
        Me.gbSet.Text = "设定"
        '
        'btOK
        '
        Me.btOK.ForeColor = System.Drawing.Color.Black
        Me.btOK.Location = New System.Drawing.Point(93, 15)
        Me.btOK.Name = "btOK"
        Me.btOK.Size = New System.Drawing.Size(44, 24)
        Me.btOK.TabIndex = 32
        Me.btOK.Text = "确定"
        Me.btOK.UseVisualStyleBackColor = True
        '
        'txtSet
        '
        Me.txtSet.BackColor = System.Drawing.Color.Cyan
        Me.txtSet.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSet.ForeColor = System.Drawing.Color.Black
        Me.txtSet.Location = New System.Drawing.Point(7, 15)
        Me.txtSet.Name = "txtSet"
        Me.txtSet.Size = New System.Drawing.Size(70, 26)
        Me.txtSet.TabIndex = 31
        Me.txtSet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btQuit)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(889, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(44, 50)
        Me.Panel1.TabIndex = 38
        '
        'btQuit
        '
        Me.btQuit.AutoSize = True
        Me.btQuit.Location = New System.Drawing.Point(3, 1)
        Me.btQuit.Name = "btQuit"
        Me.btQuit.Size = New System.Drawing.Size(39, 22)
        Me.btQuit.TabIndex = 3
        Me.btQuit.Text = "关闭"
        Me.btQuit.UseVisualStyleBackColor = True
        '
        'wkCycle
        '
        '
        'CommRcvTimer
        '
        Me.CommRcvTimer.Enabled = True
        Me.CommRcvTimer.Interval = 10
        '
        'frmPPC4EX
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(933, 50)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.gbSet)
        Me.Controls.Add(Me.gbAutoSpan)
        Me.Controls.Add(Me.lbPPC4E_Status)
        Me.Controls.Add(Me.lbPPC4E_Press)
        Me.Controls.Add(Me.lbPPC4E_Set)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lbSens_Mode)
        Me.Controls.Add(Me.btVent)
        Me.Controls.Add(Me.plRusskaCommStatus)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmPPC4EX"
        Me.Text = "frmPPC4EX"
        Me.gbAutoSpan.ResumeLayout(False)
        Me.gbAutoSpan.PerformLayout()
        Me.gbSet.ResumeLayout(False)
        Me.gbSet.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents plRusskaCommStatus As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btVent As System.Windows.Forms.Button
    Friend WithEvents lbSens_Mode As System.Windows.Forms.Label
    Friend WithEvents lbPPC4E_Set As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lbPPC4E_Status As System.Windows.Forms.Label
    Friend WithEvents lbPPC4E_Press As System.Windows.Forms.Label
    Friend WithEvents gbAutoSpan As System.Windows.Forms.GroupBox
    Friend WithEvents btPPC4E_AutoSpan_Read As System.Windows.Forms.Button
    Friend WithEvents btPPC4E_AutoSpanSet As System.Windows.Forms.Button
    Friend WithEvents cmb_AutoSpan_Unit As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txt_AutoSpan As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents gbSet As System.Windows.Forms.GroupBox
    Friend WithEvents btOK As System.Windows.Forms.Button
    Friend WithEvents txtSet As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btQuit As System.Windows.Forms.Button
    Private WithEvents wkCycle As System.ComponentModel.BackgroundWorker
    Private WithEvents CommRcvTimer As System.Windows.Forms.Timer
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRuska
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btMeas = New System.Windows.Forms.Button()
        Me.btVent = New System.Windows.Forms.Button()
        Me.lbSens_Mode = New System.Windows.Forms.Label()
        Me.lbCon_Mode = New System.Windows.Forms.Label()
        Me.lbStable = New System.Windows.Forms.Label()
        Me.lbUnit = New System.Windows.Forms.Label()
        Me.lbPress = New System.Windows.Forms.Label()
        Me.lbDec = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbSet = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.plRusskaCommStatus = New System.Windows.Forms.Panel()
        Me.gbSet = New System.Windows.Forms.GroupBox()
        Me.btOK = New System.Windows.Forms.Button()
        Me.txtSet = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btQuit = New System.Windows.Forms.Button()
        Me.wkCycle = New System.ComponentModel.BackgroundWorker()
        Me.CommRcvTimer = New System.Windows.Forms.Timer(Me.components)
        Me.gbSet.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Aqua
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 19)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "7250xi"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btMeas
        '
        Me.btMeas.Location = New System.Drawing.Point(63, 1)
        Me.btMeas.Name = "btMeas"
        Me.btMeas.Size = New System.Drawing.Size(50, 22)
        Me.btMeas.TabIndex = 3
        Me.btMeas.Text = "测量"
        Me.btMeas.UseVisualStyleBackColor = True
        '
        'btVent
        '
        Me.btVent.Location = New System.Drawing.Point(63, 26)
        Me.btVent.Name = "btVent"
        Me.btVent.Size = New System.Drawing.Size(50, 22)
        Me.btVent.TabIndex = 4
        Me.btVent.Text = "排放"
        Me.btVent.UseVisualStyleBackColor = True
        '
        'lbSens_Mode
        '
        Me.lbSens_Mode.BackColor = System.Drawing.Color.Blue
        Me.lbSens_Mode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbSens_Mode.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbSens_Mode.ForeColor = System.Drawing.Color.Yellow
        Me.lbSens_Mode.Location = New System.Drawing.Point(122, 5)
        Me.lbSens_Mode.Name = "lbSens_Mode"
        Me.lbSens_Mode.Size = New System.Drawing.Size(41, 18)
        Me.lbSens_Mode.TabIndex = 18
        Me.lbSens_Mode.Text = "表压"
        Me.lbSens_Mode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbCon_Mode
        '
        Me.lbCon_Mode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbCon_Mode.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbCon_Mode.ForeColor = System.Drawing.Color.White
        Me.lbCon_Mode.Location = New System.Drawing.Point(122, 27)
        Me.lbCon_Mode.Name = "lbCon_Mode"
        Me.lbCon_Mode.Size = New System.Drawing.Size(41, 18)
        Me.lbCon_Mode.TabIndex = 19
        Me.lbCon_Mode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbStable
        '
        Me.lbStable.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbStable.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbStable.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbStable.ForeColor = System.Drawing.Color.Yellow
        Me.lbStable.Location = New System.Drawing.Point(169, 5)
        Me.lbStable.Name = "lbStable"
        Me.lbStable.Size = New System.Drawing.Size(20, 40)
        Me.lbStable.TabIndex = 20
        Me.lbStable.Text = "稳定"
        Me.lbStable.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbStable.Visible = False
        '
        'lbUnit
        '
        Me.lbUnit.AutoSize = True
        Me.lbUnit.Font = New System.Drawing.Font("Arial", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbUnit.ForeColor = System.Drawing.Color.White
        Me.lbUnit.Location = New System.Drawing.Point(364, 19)
        Me.lbUnit.Name = "lbUnit"
        Me.lbUnit.Size = New System.Drawing.Size(45, 24)
        Me.lbUnit.TabIndex = 22
        Me.lbUnit.Text = "kPa"
        Me.lbUnit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbPress
        '
        Me.lbPress.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbPress.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPress.ForeColor = System.Drawing.Color.Yellow
        Me.lbPress.Location = New System.Drawing.Point(195, 5)
        Me.lbPress.Name = "lbPress"
        Me.lbPress.Size = New System.Drawing.Size(166, 42)
        Me.lbPress.TabIndex = 21
        Me.lbPress.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbDec
        '
        Me.lbDec.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDec.ForeColor = System.Drawing.Color.White
        Me.lbDec.Location = New System.Drawing.Point(486, 24)
        Me.lbDec.Name = "lbDec"
        Me.lbDec.Size = New System.Drawing.Size(110, 26)
        Me.lbDec.TabIndex = 26
        Me.lbDec.Text = "0.0000"
        Me.lbDec.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(440, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 16)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "差   值"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbSet
        '
        Me.lbSet.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSet.ForeColor = System.Drawing.Color.White
        Me.lbSet.Location = New System.Drawing.Point(486, 1)
        Me.lbSet.Name = "lbSet"
        Me.lbSet.Size = New System.Drawing.Size(110, 23)
        Me.lbSet.TabIndex = 24
        Me.lbSet.Text = "0.0000"
        Me.lbSet.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(440, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 16)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "设定点"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'plRusskaCommStatus
        '
        Me.plRusskaCommStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.plRusskaCommStatus.Location = New System.Drawing.Point(5, 33)
        Me.plRusskaCommStatus.Name = "plRusskaCommStatus"
        Me.plRusskaCommStatus.Size = New System.Drawing.Size(10, 12)
        Me.plRusskaCommStatus.TabIndex = 27
        Me.plRusskaCommStatus.Visible = False
        '
        'gbSet
        '
        Me.gbSet.Controls.Add(Me.btOK)
        Me.gbSet.Controls.Add(Me.txtSet)
        Me.gbSet.ForeColor = System.Drawing.Color.White
        Me.gbSet.Location = New System.Drawing.Point(602, 1)
        Me.gbSet.Name = "gbSet"
        Me.gbSet.Size = New System.Drawing.Size(142, 47)
        Me.gbSet.TabIndex = 31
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
        Me.Panel1.Location = New System.Drawing.Point(767, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(44, 50)
        Me.Panel1.TabIndex = 32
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
        'frmRuska
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Blue
        Me.ClientSize = New System.Drawing.Size(811, 50)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.gbSet)
        Me.Controls.Add(Me.plRusskaCommStatus)
        Me.Controls.Add(Me.lbDec)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lbSet)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbUnit)
        Me.Controls.Add(Me.lbPress)
        Me.Controls.Add(Me.lbStable)
        Me.Controls.Add(Me.lbCon_Mode)
        Me.Controls.Add(Me.lbSens_Mode)
        Me.Controls.Add(Me.btVent)
        Me.Controls.Add(Me.btMeas)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmRuska"
        Me.Text = "frmRuska"
        Me.gbSet.ResumeLayout(False)
        Me.gbSet.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btMeas As System.Windows.Forms.Button
    Friend WithEvents btVent As System.Windows.Forms.Button
    Friend WithEvents lbSens_Mode As System.Windows.Forms.Label
    Friend WithEvents lbCon_Mode As System.Windows.Forms.Label
    Friend WithEvents lbStable As System.Windows.Forms.Label
    Friend WithEvents lbUnit As System.Windows.Forms.Label
    Friend WithEvents lbPress As System.Windows.Forms.Label
    Friend WithEvents lbDec As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbSet As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents plRusskaCommStatus As System.Windows.Forms.Panel
    Friend WithEvents gbSet As System.Windows.Forms.GroupBox
    Friend WithEvents btOK As System.Windows.Forms.Button
    Friend WithEvents txtSet As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btQuit As System.Windows.Forms.Button
    Private WithEvents wkCycle As System.ComponentModel.BackgroundWorker
    Private WithEvents CommRcvTimer As System.Windows.Forms.Timer
End Class

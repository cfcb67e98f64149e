<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S_sp6
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CHK1 = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.NUM1 = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.NUM2 = New System.Windows.Forms.NumericUpDown()
        Me.LBC0 = New System.Windows.Forms.Label()
        Me.LBC1 = New System.Windows.Forms.Label()
        Me.LBC2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.NUM3 = New System.Windows.Forms.NumericUpDown()
        Me.LBC3 = New System.Windows.Forms.Label()
        Me.LBC4 = New System.Windows.Forms.Label()
        Me.LBC5 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.NUM4 = New System.Windows.Forms.NumericUpDown()
        Me.LBC6 = New System.Windows.Forms.Label()
        Me.LBC7 = New System.Windows.Forms.Label()
        Me.LBC8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.NUM5 = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.NUM6 = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.NUM7 = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.NUM8 = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.NUM9 = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.NUM10 = New System.Windows.Forms.NumericUpDown()
        Me.LB16 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.NUM11 = New System.Windows.Forms.NumericUpDown()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.NUM12 = New System.Windows.Forms.NumericUpDown()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.NUM13 = New System.Windows.Forms.NumericUpDown()
        Me.LB24 = New System.Windows.Forms.Label()
        Me.CmdUpd = New System.Windows.Forms.Button()
        Me.CDL1 = New System.Windows.Forms.ColorDialog()
        CType(Me.NUM1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUM2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUM3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUM4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUM5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUM6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUM7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUM8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUM9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUM10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUM11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUM12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUM13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CHK1
        '
        Me.CHK1.AutoSize = True
        Me.CHK1.Location = New System.Drawing.Point(15, 12)
        Me.CHK1.Name = "CHK1"
        Me.CHK1.TabIndex = 0
        Me.CHK1.Text = "枠を点滅させる"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "枠の幅"
        '
        'NUM1
        '
        Me.NUM1.Location = New System.Drawing.Point(150, 46)
        Me.NUM1.Name = "NUM1"
        Me.NUM1.Size = New System.Drawing.Size(70, 26)
        Me.NUM1.TabIndex = 2
        Me.NUM1.Maximum = 60
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 84)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "点滅間隔(10ms)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 123)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "回転"
        '
        'NUM2
        '
        Me.NUM2.Location = New System.Drawing.Point(90, 120)
        Me.NUM2.Name = "NUM2"
        Me.NUM2.Size = New System.Drawing.Size(60, 26)
        Me.NUM2.TabIndex = 5
        Me.NUM2.Minimum = 1
        Me.NUM2.Maximum = 100
        Me.NUM2.Value = 1
        '
        'LBC0
        '
        Me.LBC0.Location = New System.Drawing.Point(165, 120)
        Me.LBC0.Name = "LBC0"
        Me.LBC0.Size = New System.Drawing.Size(34, 26)
        Me.LBC0.TabIndex = 6
        Me.LBC0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'LBC1
        '
        Me.LBC1.Location = New System.Drawing.Point(205, 120)
        Me.LBC1.Name = "LBC1"
        Me.LBC1.Size = New System.Drawing.Size(34, 26)
        Me.LBC1.TabIndex = 7
        Me.LBC1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'LBC2
        '
        Me.LBC2.Location = New System.Drawing.Point(245, 120)
        Me.LBC2.Name = "LBC2"
        Me.LBC2.Size = New System.Drawing.Size(34, 26)
        Me.LBC2.TabIndex = 8
        Me.LBC2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 159)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "リーチ"
        '
        'NUM3
        '
        Me.NUM3.Location = New System.Drawing.Point(90, 156)
        Me.NUM3.Name = "NUM3"
        Me.NUM3.Size = New System.Drawing.Size(60, 26)
        Me.NUM3.TabIndex = 10
        Me.NUM3.Minimum = 1
        Me.NUM3.Maximum = 100
        Me.NUM3.Value = 1
        '
        'LBC3
        '
        Me.LBC3.Location = New System.Drawing.Point(165, 156)
        Me.LBC3.Name = "LBC3"
        Me.LBC3.Size = New System.Drawing.Size(34, 26)
        Me.LBC3.TabIndex = 11
        Me.LBC3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'LBC4
        '
        Me.LBC4.Location = New System.Drawing.Point(205, 156)
        Me.LBC4.Name = "LBC4"
        Me.LBC4.Size = New System.Drawing.Size(34, 26)
        Me.LBC4.TabIndex = 12
        Me.LBC4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'LBC5
        '
        Me.LBC5.Location = New System.Drawing.Point(245, 156)
        Me.LBC5.Name = "LBC5"
        Me.LBC5.Size = New System.Drawing.Size(34, 26)
        Me.LBC5.TabIndex = 13
        Me.LBC5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 195)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "当たり"
        '
        'NUM4
        '
        Me.NUM4.Location = New System.Drawing.Point(90, 192)
        Me.NUM4.Name = "NUM4"
        Me.NUM4.Size = New System.Drawing.Size(60, 26)
        Me.NUM4.TabIndex = 15
        Me.NUM4.Minimum = 1
        Me.NUM4.Maximum = 100
        Me.NUM4.Value = 1
        '
        'LBC6
        '
        Me.LBC6.Location = New System.Drawing.Point(165, 192)
        Me.LBC6.Name = "LBC6"
        Me.LBC6.Size = New System.Drawing.Size(34, 26)
        Me.LBC6.TabIndex = 16
        Me.LBC6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'LBC7
        '
        Me.LBC7.Location = New System.Drawing.Point(205, 192)
        Me.LBC7.Name = "LBC7"
        Me.LBC7.Size = New System.Drawing.Size(34, 26)
        Me.LBC7.TabIndex = 17
        Me.LBC7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'LBC8
        '
        Me.LBC8.Location = New System.Drawing.Point(245, 192)
        Me.LBC8.Name = "LBC8"
        Me.LBC8.Size = New System.Drawing.Size(34, 26)
        Me.LBC8.TabIndex = 18
        Me.LBC8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(300, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "特殊リーチ(%)"
        '
        'NUM5
        '
        Me.NUM5.Location = New System.Drawing.Point(470, 10)
        Me.NUM5.Name = "NUM5"
        Me.NUM5.Size = New System.Drawing.Size(70, 26)
        Me.NUM5.TabIndex = 20
        Me.NUM5.Maximum = 100
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(300, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "当たりの演出(%)"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(300, 78)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "11"
        '
        'NUM6
        '
        Me.NUM6.Location = New System.Drawing.Point(325, 76)
        Me.NUM6.Name = "NUM6"
        Me.NUM6.Size = New System.Drawing.Size(55, 26)
        Me.NUM6.TabIndex = 23
        Me.NUM6.Maximum = 100
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(385, 78)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "12"
        '
        'NUM7
        '
        Me.NUM7.Location = New System.Drawing.Point(410, 76)
        Me.NUM7.Name = "NUM7"
        Me.NUM7.Size = New System.Drawing.Size(55, 26)
        Me.NUM7.TabIndex = 25
        Me.NUM7.Maximum = 100
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(470, 78)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 26
        Me.Label10.Text = "13"
        '
        'NUM8
        '
        Me.NUM8.Location = New System.Drawing.Point(495, 76)
        Me.NUM8.Name = "NUM8"
        Me.NUM8.Size = New System.Drawing.Size(55, 26)
        Me.NUM8.TabIndex = 27
        Me.NUM8.Maximum = 100
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(300, 114)
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 28
        Me.Label11.Text = "14"
        '
        'NUM9
        '
        Me.NUM9.Location = New System.Drawing.Point(325, 112)
        Me.NUM9.Name = "NUM9"
        Me.NUM9.Size = New System.Drawing.Size(55, 26)
        Me.NUM9.TabIndex = 29
        Me.NUM9.Maximum = 100
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(385, 114)
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 30
        Me.Label12.Text = "15"
        '
        'NUM10
        '
        Me.NUM10.Location = New System.Drawing.Point(410, 112)
        Me.NUM10.Name = "NUM10"
        Me.NUM10.Size = New System.Drawing.Size(55, 26)
        Me.NUM10.TabIndex = 31
        Me.NUM10.Maximum = 100
        '
        'LB16
        '
        Me.LB16.AutoSize = True
        Me.LB16.Location = New System.Drawing.Point(470, 114)
        Me.LB16.Name = "LB16"
        Me.LB16.TabIndex = 32
        Me.LB16.Text = "16"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(300, 160)
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 33
        Me.Label13.Text = "ハズレの演出(%)"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(300, 190)
        Me.Label14.Name = "Label14"
        Me.Label14.TabIndex = 34
        Me.Label14.Text = "21"
        '
        'NUM11
        '
        Me.NUM11.Location = New System.Drawing.Point(325, 188)
        Me.NUM11.Name = "NUM11"
        Me.NUM11.Size = New System.Drawing.Size(55, 26)
        Me.NUM11.TabIndex = 35
        Me.NUM11.Maximum = 100
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(385, 190)
        Me.Label15.Name = "Label15"
        Me.Label15.TabIndex = 36
        Me.Label15.Text = "22"
        '
        'NUM12
        '
        Me.NUM12.Location = New System.Drawing.Point(410, 188)
        Me.NUM12.Name = "NUM12"
        Me.NUM12.Size = New System.Drawing.Size(55, 26)
        Me.NUM12.TabIndex = 37
        Me.NUM12.Maximum = 100
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(470, 190)
        Me.Label16.Name = "Label16"
        Me.Label16.TabIndex = 38
        Me.Label16.Text = "23"
        '
        'NUM13
        '
        Me.NUM13.Location = New System.Drawing.Point(495, 188)
        Me.NUM13.Name = "NUM13"
        Me.NUM13.Size = New System.Drawing.Size(55, 26)
        Me.NUM13.TabIndex = 39
        Me.NUM13.Maximum = 100
        '
        'LB24
        '
        Me.LB24.AutoSize = True
        Me.LB24.Location = New System.Drawing.Point(300, 226)
        Me.LB24.Name = "LB24"
        Me.LB24.TabIndex = 40
        Me.LB24.Text = "24"
        '
        'CmdUpd
        '
        Me.CmdUpd.Location = New System.Drawing.Point(455, 255)
        Me.CmdUpd.Name = "CmdUpd"
        Me.CmdUpd.Size = New System.Drawing.Size(100, 32)
        Me.CmdUpd.TabIndex = 41
        Me.CmdUpd.Text = "登録(&U)"
        '
        'S_sp6
        '
        Me.ClientSize = New System.Drawing.Size(570, 300)
        Me.Controls.Add(Me.CHK1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.NUM1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.NUM2)
        Me.Controls.Add(Me.LBC0)
        Me.Controls.Add(Me.LBC1)
        Me.Controls.Add(Me.LBC2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.NUM3)
        Me.Controls.Add(Me.LBC3)
        Me.Controls.Add(Me.LBC4)
        Me.Controls.Add(Me.LBC5)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.NUM4)
        Me.Controls.Add(Me.LBC6)
        Me.Controls.Add(Me.LBC7)
        Me.Controls.Add(Me.LBC8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.NUM5)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.NUM6)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.NUM7)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.NUM8)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.NUM9)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.NUM10)
        Me.Controls.Add(Me.LB16)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.NUM11)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.NUM12)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.NUM13)
        Me.Controls.Add(Me.LB24)
        Me.Controls.Add(Me.CmdUpd)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "S_sp6"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "設定2－効果"
        CType(Me.NUM1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUM2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUM3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUM4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUM5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUM6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUM7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUM8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUM9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUM10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUM11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUM12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUM13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents CHK1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents NUM1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents NUM2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LBC0 As System.Windows.Forms.Label
    Friend WithEvents LBC1 As System.Windows.Forms.Label
    Friend WithEvents LBC2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents NUM3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LBC3 As System.Windows.Forms.Label
    Friend WithEvents LBC4 As System.Windows.Forms.Label
    Friend WithEvents LBC5 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents NUM4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LBC6 As System.Windows.Forms.Label
    Friend WithEvents LBC7 As System.Windows.Forms.Label
    Friend WithEvents LBC8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents NUM5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents NUM6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents NUM7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents NUM8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents NUM9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents NUM10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LB16 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents NUM11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents NUM12 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents NUM13 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LB24 As System.Windows.Forms.Label
    Friend WithEvents CmdUpd As System.Windows.Forms.Button
    Friend WithEvents CDL1 As System.Windows.Forms.ColorDialog
End Class

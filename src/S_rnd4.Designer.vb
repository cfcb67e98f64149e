<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S_rnd4
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.NUM1 = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NUM2 = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.NUM3 = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.NUM4 = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.NUM5 = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.NUM6 = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.NUM7 = New System.Windows.Forms.NumericUpDown()
        Me.CHK1 = New System.Windows.Forms.CheckBox()
        Me.CHK2 = New System.Windows.Forms.CheckBox()
        Me.CHK3 = New System.Windows.Forms.CheckBox()
        Me.CHK4 = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CMB1 = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.CMB2 = New System.Windows.Forms.ComboBox()
        Me.CmdUpd = New System.Windows.Forms.Button()
        CType(Me.NUM1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUM2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUM3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUM4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUM5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUM6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUM7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "停止時間(秒)"
        '
        'NUM1
        '
        Me.NUM1.Location = New System.Drawing.Point(160, 12)
        Me.NUM1.Name = "NUM1"
        Me.NUM1.Size = New System.Drawing.Size(80, 26)
        Me.NUM1.TabIndex = 1
        Me.NUM1.DecimalPlaces = 1
        Me.NUM1.Minimum = 1
        Me.NUM1.Maximum = 60
        Me.NUM1.Value = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "リーチ時間(秒)"
        '
        'NUM2
        '
        Me.NUM2.Location = New System.Drawing.Point(160, 48)
        Me.NUM2.Name = "NUM2"
        Me.NUM2.Size = New System.Drawing.Size(80, 26)
        Me.NUM2.TabIndex = 3
        Me.NUM2.DecimalPlaces = 1
        Me.NUM2.Maximum = 60
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 87)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "リーチ確率(%)"
        '
        'NUM3
        '
        Me.NUM3.Location = New System.Drawing.Point(160, 84)
        Me.NUM3.Name = "NUM3"
        Me.NUM3.Size = New System.Drawing.Size(80, 26)
        Me.NUM3.TabIndex = 5
        Me.NUM3.Maximum = 100
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 123)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "動作間隔"
        '
        'NUM4
        '
        Me.NUM4.Location = New System.Drawing.Point(160, 120)
        Me.NUM4.Name = "NUM4"
        Me.NUM4.Size = New System.Drawing.Size(80, 26)
        Me.NUM4.TabIndex = 7
        Me.NUM4.Minimum = 1
        Me.NUM4.Maximum = 100
        Me.NUM4.Value = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 159)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "当たり静止(秒)"
        '
        'NUM5
        '
        Me.NUM5.Location = New System.Drawing.Point(160, 156)
        Me.NUM5.Name = "NUM5"
        Me.NUM5.Size = New System.Drawing.Size(80, 26)
        Me.NUM5.TabIndex = 9
        Me.NUM5.DecimalPlaces = 1
        Me.NUM5.Maximum = 30
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(15, 195)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "ハズレ静止(秒)"
        '
        'NUM6
        '
        Me.NUM6.Location = New System.Drawing.Point(160, 192)
        Me.NUM6.Name = "NUM6"
        Me.NUM6.Size = New System.Drawing.Size(80, 26)
        Me.NUM6.TabIndex = 11
        Me.NUM6.DecimalPlaces = 1
        Me.NUM6.Maximum = 30
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(15, 231)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "リーチなしの図柄"
        '
        'NUM7
        '
        Me.NUM7.Location = New System.Drawing.Point(160, 228)
        Me.NUM7.Name = "NUM7"
        Me.NUM7.Size = New System.Drawing.Size(80, 26)
        Me.NUM7.TabIndex = 13
        Me.NUM7.Minimum = 1
        Me.NUM7.Maximum = 17
        Me.NUM7.Value = 1
        '
        'CHK1
        '
        Me.CHK1.AutoSize = True
        Me.CHK1.Location = New System.Drawing.Point(270, 15)
        Me.CHK1.Name = "CHK1"
        Me.CHK1.TabIndex = 14
        Me.CHK1.Text = "ストップを使う"
        '
        'CHK2
        '
        Me.CHK2.AutoSize = True
        Me.CHK2.Location = New System.Drawing.Point(270, 51)
        Me.CHK2.Name = "CHK2"
        Me.CHK2.TabIndex = 15
        Me.CHK2.Text = "マウスを使う"
        '
        'CHK3
        '
        Me.CHK3.AutoSize = True
        Me.CHK3.Location = New System.Drawing.Point(270, 87)
        Me.CHK3.Name = "CHK3"
        Me.CHK3.TabIndex = 16
        Me.CHK3.Text = "マウスを画面下に制限"
        '
        'CHK4
        '
        Me.CHK4.AutoSize = True
        Me.CHK4.Location = New System.Drawing.Point(270, 123)
        Me.CHK4.Name = "CHK4"
        Me.CHK4.TabIndex = 17
        Me.CHK4.Text = "本数表示"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(270, 162)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "スタートロック"
        '
        'CMB1
        '
        Me.CMB1.Location = New System.Drawing.Point(270, 186)
        Me.CMB1.Name = "CMB1"
        Me.CMB1.Size = New System.Drawing.Size(200, 26)
        Me.CMB1.TabIndex = 19
        Me.CMB1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(270, 222)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "結果から戻る"
        '
        'CMB2
        '
        Me.CMB2.Location = New System.Drawing.Point(270, 246)
        Me.CMB2.Name = "CMB2"
        Me.CMB2.Size = New System.Drawing.Size(200, 26)
        Me.CMB2.TabIndex = 21
        Me.CMB2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'CmdUpd
        '
        Me.CmdUpd.Location = New System.Drawing.Point(370, 285)
        Me.CmdUpd.Name = "CmdUpd"
        Me.CmdUpd.Size = New System.Drawing.Size(100, 32)
        Me.CmdUpd.TabIndex = 22
        Me.CmdUpd.Text = "登録(&U)"
        '
        'S_rnd4
        '
        Me.ClientSize = New System.Drawing.Size(490, 330)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.NUM1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.NUM2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.NUM3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.NUM4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.NUM5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.NUM6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.NUM7)
        Me.Controls.Add(Me.CHK1)
        Me.Controls.Add(Me.CHK2)
        Me.Controls.Add(Me.CHK3)
        Me.Controls.Add(Me.CHK4)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.CMB1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.CMB2)
        Me.Controls.Add(Me.CmdUpd)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "S_rnd4"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "設定1－動作"
        CType(Me.NUM1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUM2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUM3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUM4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUM5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUM6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUM7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents NUM1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NUM2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents NUM3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents NUM4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents NUM5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents NUM6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents NUM7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CHK1 As System.Windows.Forms.CheckBox
    Friend WithEvents CHK2 As System.Windows.Forms.CheckBox
    Friend WithEvents CHK3 As System.Windows.Forms.CheckBox
    Friend WithEvents CHK4 As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CMB1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents CMB2 As System.Windows.Forms.ComboBox
    Friend WithEvents CmdUpd As System.Windows.Forms.Button
End Class

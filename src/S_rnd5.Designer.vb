<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S_rnd5
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LB1 = New System.Windows.Forms.Label()
        Me.LBC0 = New System.Windows.Forms.Label()
        Me.LB2 = New System.Windows.Forms.Label()
        Me.LBC1 = New System.Windows.Forms.Label()
        Me.LB3 = New System.Windows.Forms.Label()
        Me.LBC2 = New System.Windows.Forms.Label()
        Me.LB4 = New System.Windows.Forms.Label()
        Me.LBC3 = New System.Windows.Forms.Label()
        Me.LB5 = New System.Windows.Forms.Label()
        Me.LBC4 = New System.Windows.Forms.Label()
        Me.LB6 = New System.Windows.Forms.Label()
        Me.LBC5 = New System.Windows.Forms.Label()
        Me.LB7 = New System.Windows.Forms.Label()
        Me.LBC6 = New System.Windows.Forms.Label()
        Me.LB8 = New System.Windows.Forms.Label()
        Me.LBC7 = New System.Windows.Forms.Label()
        Me.LB9 = New System.Windows.Forms.Label()
        Me.LBC8 = New System.Windows.Forms.Label()
        Me.LB10 = New System.Windows.Forms.Label()
        Me.LBC9 = New System.Windows.Forms.Label()
        Me.LB11 = New System.Windows.Forms.Label()
        Me.LBC10 = New System.Windows.Forms.Label()
        Me.LB12 = New System.Windows.Forms.Label()
        Me.LBC11 = New System.Windows.Forms.Label()
        Me.LB13 = New System.Windows.Forms.Label()
        Me.LBC12 = New System.Windows.Forms.Label()
        Me.LB14 = New System.Windows.Forms.Label()
        Me.LBC13 = New System.Windows.Forms.Label()
        Me.LB15 = New System.Windows.Forms.Label()
        Me.LBC14 = New System.Windows.Forms.Label()
        Me.LB16 = New System.Windows.Forms.Label()
        Me.LBC15 = New System.Windows.Forms.Label()
        Me.LB17 = New System.Windows.Forms.Label()
        Me.LBC16 = New System.Windows.Forms.Label()
        Me.LB18 = New System.Windows.Forms.Label()
        Me.LBC17 = New System.Windows.Forms.Label()
        Me.LB19 = New System.Windows.Forms.Label()
        Me.LBC18 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CMB1 = New System.Windows.Forms.ComboBox()
        Me.CHK1 = New System.Windows.Forms.CheckBox()
        Me.CHK2 = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CMB2 = New System.Windows.Forms.ComboBox()
        Me.CHK5 = New System.Windows.Forms.CheckBox()
        Me.CHK6 = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CMB3 = New System.Windows.Forms.ComboBox()
        Me.CHK7 = New System.Windows.Forms.CheckBox()
        Me.CHK8 = New System.Windows.Forms.CheckBox()
        Me.CHK3 = New System.Windows.Forms.CheckBox()
        Me.CHK4 = New System.Windows.Forms.CheckBox()
        Me.CHK9 = New System.Windows.Forms.CheckBox()
        Me.CHK10 = New System.Windows.Forms.CheckBox()
        Me.CHK11 = New System.Windows.Forms.CheckBox()
        Me.CHK12 = New System.Windows.Forms.CheckBox()
        Me.CmdUpd = New System.Windows.Forms.Button()
        Me.CDL1 = New System.Windows.Forms.ColorDialog()
        Me.SuspendLayout()
        '
        'LB1
        '
        Me.LB1.AutoSize = True
        Me.LB1.Location = New System.Drawing.Point(15, 15)
        Me.LB1.Name = "LB1"
        Me.LB1.TabIndex = 0
        Me.LB1.Text = "抽選背景"
        '
        'LBC0
        '
        Me.LBC0.Location = New System.Drawing.Point(145, 12)
        Me.LBC0.Name = "LBC0"
        Me.LBC0.Size = New System.Drawing.Size(40, 24)
        Me.LBC0.TabIndex = 1
        Me.LBC0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'LB2
        '
        Me.LB2.AutoSize = True
        Me.LB2.Location = New System.Drawing.Point(15, 45)
        Me.LB2.Name = "LB2"
        Me.LB2.TabIndex = 2
        Me.LB2.Text = "ドラム枠"
        '
        'LBC1
        '
        Me.LBC1.Location = New System.Drawing.Point(145, 42)
        Me.LBC1.Name = "LBC1"
        Me.LBC1.Size = New System.Drawing.Size(40, 24)
        Me.LBC1.TabIndex = 3
        Me.LBC1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'LB3
        '
        Me.LB3.AutoSize = True
        Me.LB3.Location = New System.Drawing.Point(15, 75)
        Me.LB3.Name = "LB3"
        Me.LB3.TabIndex = 4
        Me.LB3.Text = "停止枠"
        '
        'LBC2
        '
        Me.LBC2.Location = New System.Drawing.Point(145, 72)
        Me.LBC2.Name = "LBC2"
        Me.LBC2.Size = New System.Drawing.Size(40, 24)
        Me.LBC2.TabIndex = 5
        Me.LBC2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'LB4
        '
        Me.LB4.AutoSize = True
        Me.LB4.Location = New System.Drawing.Point(15, 105)
        Me.LB4.Name = "LB4"
        Me.LB4.TabIndex = 6
        Me.LB4.Text = "見出文字"
        '
        'LBC3
        '
        Me.LBC3.Location = New System.Drawing.Point(145, 102)
        Me.LBC3.Name = "LBC3"
        Me.LBC3.Size = New System.Drawing.Size(40, 24)
        Me.LBC3.TabIndex = 7
        Me.LBC3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'LB5
        '
        Me.LB5.AutoSize = True
        Me.LB5.Location = New System.Drawing.Point(15, 135)
        Me.LB5.Name = "LB5"
        Me.LB5.TabIndex = 8
        Me.LB5.Text = "見出背景"
        '
        'LBC4
        '
        Me.LBC4.Location = New System.Drawing.Point(145, 132)
        Me.LBC4.Name = "LBC4"
        Me.LBC4.Size = New System.Drawing.Size(40, 24)
        Me.LBC4.TabIndex = 9
        Me.LBC4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'LB6
        '
        Me.LB6.AutoSize = True
        Me.LB6.Location = New System.Drawing.Point(15, 165)
        Me.LB6.Name = "LB6"
        Me.LB6.TabIndex = 10
        Me.LB6.Text = "スタート文字"
        '
        'LBC5
        '
        Me.LBC5.Location = New System.Drawing.Point(145, 162)
        Me.LBC5.Name = "LBC5"
        Me.LBC5.Size = New System.Drawing.Size(40, 24)
        Me.LBC5.TabIndex = 11
        Me.LBC5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'LB7
        '
        Me.LB7.AutoSize = True
        Me.LB7.Location = New System.Drawing.Point(15, 195)
        Me.LB7.Name = "LB7"
        Me.LB7.TabIndex = 12
        Me.LB7.Text = "スタート背景"
        '
        'LBC6
        '
        Me.LBC6.Location = New System.Drawing.Point(145, 192)
        Me.LBC6.Name = "LBC6"
        Me.LBC6.Size = New System.Drawing.Size(40, 24)
        Me.LBC6.TabIndex = 13
        Me.LBC6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'LB8
        '
        Me.LB8.AutoSize = True
        Me.LB8.Location = New System.Drawing.Point(15, 225)
        Me.LB8.Name = "LB8"
        Me.LB8.TabIndex = 14
        Me.LB8.Text = "ストップ文字"
        '
        'LBC7
        '
        Me.LBC7.Location = New System.Drawing.Point(145, 222)
        Me.LBC7.Name = "LBC7"
        Me.LBC7.Size = New System.Drawing.Size(40, 24)
        Me.LBC7.TabIndex = 15
        Me.LBC7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'LB9
        '
        Me.LB9.AutoSize = True
        Me.LB9.Location = New System.Drawing.Point(15, 255)
        Me.LB9.Name = "LB9"
        Me.LB9.TabIndex = 16
        Me.LB9.Text = "ストップ背景"
        '
        'LBC8
        '
        Me.LBC8.Location = New System.Drawing.Point(145, 252)
        Me.LBC8.Name = "LBC8"
        Me.LBC8.Size = New System.Drawing.Size(40, 24)
        Me.LBC8.TabIndex = 17
        Me.LBC8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'LB10
        '
        Me.LB10.AutoSize = True
        Me.LB10.Location = New System.Drawing.Point(15, 285)
        Me.LB10.Name = "LB10"
        Me.LB10.TabIndex = 18
        Me.LB10.Text = "加速文字"
        '
        'LBC9
        '
        Me.LBC9.Location = New System.Drawing.Point(145, 282)
        Me.LBC9.Name = "LBC9"
        Me.LBC9.Size = New System.Drawing.Size(40, 24)
        Me.LBC9.TabIndex = 19
        Me.LBC9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'LB11
        '
        Me.LB11.AutoSize = True
        Me.LB11.Location = New System.Drawing.Point(205, 15)
        Me.LB11.Name = "LB11"
        Me.LB11.TabIndex = 20
        Me.LB11.Text = "加速背景"
        '
        'LBC10
        '
        Me.LBC10.Location = New System.Drawing.Point(335, 12)
        Me.LBC10.Name = "LBC10"
        Me.LBC10.Size = New System.Drawing.Size(40, 24)
        Me.LBC10.TabIndex = 21
        Me.LBC10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'LB12
        '
        Me.LB12.AutoSize = True
        Me.LB12.Location = New System.Drawing.Point(205, 45)
        Me.LB12.Name = "LB12"
        Me.LB12.TabIndex = 22
        Me.LB12.Text = "減速文字"
        '
        'LBC11
        '
        Me.LBC11.Location = New System.Drawing.Point(335, 42)
        Me.LBC11.Name = "LBC11"
        Me.LBC11.Size = New System.Drawing.Size(40, 24)
        Me.LBC11.TabIndex = 23
        Me.LBC11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'LB13
        '
        Me.LB13.AutoSize = True
        Me.LB13.Location = New System.Drawing.Point(205, 75)
        Me.LB13.Name = "LB13"
        Me.LB13.TabIndex = 24
        Me.LB13.Text = "減速背景"
        '
        'LBC12
        '
        Me.LBC12.Location = New System.Drawing.Point(335, 72)
        Me.LBC12.Name = "LBC12"
        Me.LBC12.Size = New System.Drawing.Size(40, 24)
        Me.LBC12.TabIndex = 25
        Me.LBC12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'LB14
        '
        Me.LB14.AutoSize = True
        Me.LB14.Location = New System.Drawing.Point(205, 105)
        Me.LB14.Name = "LB14"
        Me.LB14.TabIndex = 26
        Me.LB14.Text = "停止文字"
        '
        'LBC13
        '
        Me.LBC13.Location = New System.Drawing.Point(335, 102)
        Me.LBC13.Name = "LBC13"
        Me.LBC13.Size = New System.Drawing.Size(40, 24)
        Me.LBC13.TabIndex = 27
        Me.LBC13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'LB15
        '
        Me.LB15.AutoSize = True
        Me.LB15.Location = New System.Drawing.Point(205, 135)
        Me.LB15.Name = "LB15"
        Me.LB15.TabIndex = 28
        Me.LB15.Text = "停止背景"
        '
        'LBC14
        '
        Me.LBC14.Location = New System.Drawing.Point(335, 132)
        Me.LBC14.Name = "LBC14"
        Me.LBC14.Size = New System.Drawing.Size(40, 24)
        Me.LBC14.TabIndex = 29
        Me.LBC14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'LB16
        '
        Me.LB16.AutoSize = True
        Me.LB16.Location = New System.Drawing.Point(205, 165)
        Me.LB16.Name = "LB16"
        Me.LB16.TabIndex = 30
        Me.LB16.Text = "アタリ文字"
        '
        'LBC15
        '
        Me.LBC15.Location = New System.Drawing.Point(335, 162)
        Me.LBC15.Name = "LBC15"
        Me.LBC15.Size = New System.Drawing.Size(40, 24)
        Me.LBC15.TabIndex = 31
        Me.LBC15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'LB17
        '
        Me.LB17.AutoSize = True
        Me.LB17.Location = New System.Drawing.Point(205, 195)
        Me.LB17.Name = "LB17"
        Me.LB17.TabIndex = 32
        Me.LB17.Text = "アタリ背景"
        '
        'LBC16
        '
        Me.LBC16.Location = New System.Drawing.Point(335, 192)
        Me.LBC16.Name = "LBC16"
        Me.LBC16.Size = New System.Drawing.Size(40, 24)
        Me.LBC16.TabIndex = 33
        Me.LBC16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'LB18
        '
        Me.LB18.AutoSize = True
        Me.LB18.Location = New System.Drawing.Point(205, 225)
        Me.LB18.Name = "LB18"
        Me.LB18.TabIndex = 34
        Me.LB18.Text = "ハズレ文字"
        '
        'LBC17
        '
        Me.LBC17.Location = New System.Drawing.Point(335, 222)
        Me.LBC17.Name = "LBC17"
        Me.LBC17.Size = New System.Drawing.Size(40, 24)
        Me.LBC17.TabIndex = 35
        Me.LBC17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'LB19
        '
        Me.LB19.AutoSize = True
        Me.LB19.Location = New System.Drawing.Point(205, 255)
        Me.LB19.Name = "LB19"
        Me.LB19.TabIndex = 36
        Me.LB19.Text = "ハズレ背景"
        '
        'LBC18
        '
        Me.LBC18.Location = New System.Drawing.Point(335, 252)
        Me.LBC18.Name = "LBC18"
        Me.LBC18.Size = New System.Drawing.Size(40, 24)
        Me.LBC18.TabIndex = 37
        Me.LBC18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(400, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 38
        Me.Label1.Text = "文字のフォント"
        '
        'CMB1
        '
        Me.CMB1.Location = New System.Drawing.Point(540, 12)
        Me.CMB1.Name = "CMB1"
        Me.CMB1.Size = New System.Drawing.Size(200, 26)
        Me.CMB1.TabIndex = 39
        Me.CMB1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'CHK1
        '
        Me.CHK1.AutoSize = True
        Me.CHK1.Location = New System.Drawing.Point(540, 42)
        Me.CHK1.Name = "CHK1"
        Me.CHK1.TabIndex = 40
        Me.CHK1.Text = "太字"
        '
        'CHK2
        '
        Me.CHK2.AutoSize = True
        Me.CHK2.Location = New System.Drawing.Point(620, 42)
        Me.CHK2.Name = "CHK2"
        Me.CHK2.TabIndex = 41
        Me.CHK2.Text = "斜体"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(400, 77)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 42
        Me.Label2.Text = "アタリのフォント"
        '
        'CMB2
        '
        Me.CMB2.Location = New System.Drawing.Point(540, 74)
        Me.CMB2.Name = "CMB2"
        Me.CMB2.Size = New System.Drawing.Size(200, 26)
        Me.CMB2.TabIndex = 43
        Me.CMB2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'CHK5
        '
        Me.CHK5.AutoSize = True
        Me.CHK5.Location = New System.Drawing.Point(540, 104)
        Me.CHK5.Name = "CHK5"
        Me.CHK5.TabIndex = 44
        Me.CHK5.Text = "太字"
        '
        'CHK6
        '
        Me.CHK6.AutoSize = True
        Me.CHK6.Location = New System.Drawing.Point(620, 104)
        Me.CHK6.Name = "CHK6"
        Me.CHK6.TabIndex = 45
        Me.CHK6.Text = "斜体"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(400, 139)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 46
        Me.Label3.Text = "ハズレのフォント"
        '
        'CMB3
        '
        Me.CMB3.Location = New System.Drawing.Point(540, 136)
        Me.CMB3.Name = "CMB3"
        Me.CMB3.Size = New System.Drawing.Size(200, 26)
        Me.CMB3.TabIndex = 47
        Me.CMB3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'CHK7
        '
        Me.CHK7.AutoSize = True
        Me.CHK7.Location = New System.Drawing.Point(540, 166)
        Me.CHK7.Name = "CHK7"
        Me.CHK7.TabIndex = 48
        Me.CHK7.Text = "太字"
        '
        'CHK8
        '
        Me.CHK8.AutoSize = True
        Me.CHK8.Location = New System.Drawing.Point(620, 166)
        Me.CHK8.Name = "CHK8"
        Me.CHK8.TabIndex = 49
        Me.CHK8.Text = "斜体"
        '
        'CHK3
        '
        Me.CHK3.AutoSize = True
        Me.CHK3.Location = New System.Drawing.Point(400, 200)
        Me.CHK3.Name = "CHK3"
        Me.CHK3.TabIndex = 50
        Me.CHK3.Text = "見出し太字"
        '
        'CHK4
        '
        Me.CHK4.AutoSize = True
        Me.CHK4.Location = New System.Drawing.Point(540, 200)
        Me.CHK4.Name = "CHK4"
        Me.CHK4.TabIndex = 51
        Me.CHK4.Text = "見出し斜体"
        '
        'CHK9
        '
        Me.CHK9.AutoSize = True
        Me.CHK9.Location = New System.Drawing.Point(400, 236)
        Me.CHK9.Name = "CHK9"
        Me.CHK9.TabIndex = 52
        Me.CHK9.Text = "キー説明"
        '
        'CHK10
        '
        Me.CHK10.AutoSize = True
        Me.CHK10.Location = New System.Drawing.Point(540, 236)
        Me.CHK10.Name = "CHK10"
        Me.CHK10.TabIndex = 53
        Me.CHK10.Text = "アタリ表示"
        '
        'CHK11
        '
        Me.CHK11.AutoSize = True
        Me.CHK11.Location = New System.Drawing.Point(400, 266)
        Me.CHK11.Name = "CHK11"
        Me.CHK11.TabIndex = 54
        Me.CHK11.Text = "ハズレ表示"
        '
        'CHK12
        '
        Me.CHK12.AutoSize = True
        Me.CHK12.Location = New System.Drawing.Point(540, 266)
        Me.CHK12.Name = "CHK12"
        Me.CHK12.TabIndex = 55
        Me.CHK12.Text = "終了表示"
        '
        'CmdUpd
        '
        Me.CmdUpd.Location = New System.Drawing.Point(640, 300)
        Me.CmdUpd.Name = "CmdUpd"
        Me.CmdUpd.Size = New System.Drawing.Size(100, 32)
        Me.CmdUpd.TabIndex = 56
        Me.CmdUpd.Text = "登録(&U)"
        '
        'S_rnd5
        '
        Me.ClientSize = New System.Drawing.Size(760, 345)
        Me.Controls.Add(Me.LB1)
        Me.Controls.Add(Me.LBC0)
        Me.Controls.Add(Me.LB2)
        Me.Controls.Add(Me.LBC1)
        Me.Controls.Add(Me.LB3)
        Me.Controls.Add(Me.LBC2)
        Me.Controls.Add(Me.LB4)
        Me.Controls.Add(Me.LBC3)
        Me.Controls.Add(Me.LB5)
        Me.Controls.Add(Me.LBC4)
        Me.Controls.Add(Me.LB6)
        Me.Controls.Add(Me.LBC5)
        Me.Controls.Add(Me.LB7)
        Me.Controls.Add(Me.LBC6)
        Me.Controls.Add(Me.LB8)
        Me.Controls.Add(Me.LBC7)
        Me.Controls.Add(Me.LB9)
        Me.Controls.Add(Me.LBC8)
        Me.Controls.Add(Me.LB10)
        Me.Controls.Add(Me.LBC9)
        Me.Controls.Add(Me.LB11)
        Me.Controls.Add(Me.LBC10)
        Me.Controls.Add(Me.LB12)
        Me.Controls.Add(Me.LBC11)
        Me.Controls.Add(Me.LB13)
        Me.Controls.Add(Me.LBC12)
        Me.Controls.Add(Me.LB14)
        Me.Controls.Add(Me.LBC13)
        Me.Controls.Add(Me.LB15)
        Me.Controls.Add(Me.LBC14)
        Me.Controls.Add(Me.LB16)
        Me.Controls.Add(Me.LBC15)
        Me.Controls.Add(Me.LB17)
        Me.Controls.Add(Me.LBC16)
        Me.Controls.Add(Me.LB18)
        Me.Controls.Add(Me.LBC17)
        Me.Controls.Add(Me.LB19)
        Me.Controls.Add(Me.LBC18)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CMB1)
        Me.Controls.Add(Me.CHK1)
        Me.Controls.Add(Me.CHK2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CMB2)
        Me.Controls.Add(Me.CHK5)
        Me.Controls.Add(Me.CHK6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.CMB3)
        Me.Controls.Add(Me.CHK7)
        Me.Controls.Add(Me.CHK8)
        Me.Controls.Add(Me.CHK3)
        Me.Controls.Add(Me.CHK4)
        Me.Controls.Add(Me.CHK9)
        Me.Controls.Add(Me.CHK10)
        Me.Controls.Add(Me.CHK11)
        Me.Controls.Add(Me.CHK12)
        Me.Controls.Add(Me.CmdUpd)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "S_rnd5"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "設定1－画面"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents LB1 As System.Windows.Forms.Label
    Friend WithEvents LBC0 As System.Windows.Forms.Label
    Friend WithEvents LB2 As System.Windows.Forms.Label
    Friend WithEvents LBC1 As System.Windows.Forms.Label
    Friend WithEvents LB3 As System.Windows.Forms.Label
    Friend WithEvents LBC2 As System.Windows.Forms.Label
    Friend WithEvents LB4 As System.Windows.Forms.Label
    Friend WithEvents LBC3 As System.Windows.Forms.Label
    Friend WithEvents LB5 As System.Windows.Forms.Label
    Friend WithEvents LBC4 As System.Windows.Forms.Label
    Friend WithEvents LB6 As System.Windows.Forms.Label
    Friend WithEvents LBC5 As System.Windows.Forms.Label
    Friend WithEvents LB7 As System.Windows.Forms.Label
    Friend WithEvents LBC6 As System.Windows.Forms.Label
    Friend WithEvents LB8 As System.Windows.Forms.Label
    Friend WithEvents LBC7 As System.Windows.Forms.Label
    Friend WithEvents LB9 As System.Windows.Forms.Label
    Friend WithEvents LBC8 As System.Windows.Forms.Label
    Friend WithEvents LB10 As System.Windows.Forms.Label
    Friend WithEvents LBC9 As System.Windows.Forms.Label
    Friend WithEvents LB11 As System.Windows.Forms.Label
    Friend WithEvents LBC10 As System.Windows.Forms.Label
    Friend WithEvents LB12 As System.Windows.Forms.Label
    Friend WithEvents LBC11 As System.Windows.Forms.Label
    Friend WithEvents LB13 As System.Windows.Forms.Label
    Friend WithEvents LBC12 As System.Windows.Forms.Label
    Friend WithEvents LB14 As System.Windows.Forms.Label
    Friend WithEvents LBC13 As System.Windows.Forms.Label
    Friend WithEvents LB15 As System.Windows.Forms.Label
    Friend WithEvents LBC14 As System.Windows.Forms.Label
    Friend WithEvents LB16 As System.Windows.Forms.Label
    Friend WithEvents LBC15 As System.Windows.Forms.Label
    Friend WithEvents LB17 As System.Windows.Forms.Label
    Friend WithEvents LBC16 As System.Windows.Forms.Label
    Friend WithEvents LB18 As System.Windows.Forms.Label
    Friend WithEvents LBC17 As System.Windows.Forms.Label
    Friend WithEvents LB19 As System.Windows.Forms.Label
    Friend WithEvents LBC18 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CMB1 As System.Windows.Forms.ComboBox
    Friend WithEvents CHK1 As System.Windows.Forms.CheckBox
    Friend WithEvents CHK2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CMB2 As System.Windows.Forms.ComboBox
    Friend WithEvents CHK5 As System.Windows.Forms.CheckBox
    Friend WithEvents CHK6 As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CMB3 As System.Windows.Forms.ComboBox
    Friend WithEvents CHK7 As System.Windows.Forms.CheckBox
    Friend WithEvents CHK8 As System.Windows.Forms.CheckBox
    Friend WithEvents CHK3 As System.Windows.Forms.CheckBox
    Friend WithEvents CHK4 As System.Windows.Forms.CheckBox
    Friend WithEvents CHK9 As System.Windows.Forms.CheckBox
    Friend WithEvents CHK10 As System.Windows.Forms.CheckBox
    Friend WithEvents CHK11 As System.Windows.Forms.CheckBox
    Friend WithEvents CHK12 As System.Windows.Forms.CheckBox
    Friend WithEvents CmdUpd As System.Windows.Forms.Button
    Friend WithEvents CDL1 As System.Windows.Forms.ColorDialog
End Class

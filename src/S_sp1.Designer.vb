<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S_sp1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TXT1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TXT2 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TXT3 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TXT4 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TXT5 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TXT6 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LST1 = New System.Windows.Forms.ListBox()
        Me.TXT7 = New System.Windows.Forms.TextBox()
        Me.CmdUpd = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "見出し"
        '
        'TXT1
        '
        Me.TXT1.Location = New System.Drawing.Point(110, 12)
        Me.TXT1.Name = "TXT1"
        Me.TXT1.Size = New System.Drawing.Size(250, 26)
        Me.TXT1.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "スタート"
        '
        'TXT2
        '
        Me.TXT2.Location = New System.Drawing.Point(110, 48)
        Me.TXT2.Name = "TXT2"
        Me.TXT2.Size = New System.Drawing.Size(250, 26)
        Me.TXT2.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 87)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "ストップ"
        '
        'TXT3
        '
        Me.TXT3.Location = New System.Drawing.Point(110, 84)
        Me.TXT3.Name = "TXT3"
        Me.TXT3.Size = New System.Drawing.Size(250, 26)
        Me.TXT3.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 123)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "加速"
        '
        'TXT4
        '
        Me.TXT4.Location = New System.Drawing.Point(110, 120)
        Me.TXT4.Name = "TXT4"
        Me.TXT4.Size = New System.Drawing.Size(250, 26)
        Me.TXT4.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 159)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "減速"
        '
        'TXT5
        '
        Me.TXT5.Location = New System.Drawing.Point(110, 156)
        Me.TXT5.Name = "TXT5"
        Me.TXT5.Size = New System.Drawing.Size(250, 26)
        Me.TXT5.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(15, 195)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "停止"
        '
        'TXT6
        '
        Me.TXT6.Location = New System.Drawing.Point(110, 192)
        Me.TXT6.Name = "TXT6"
        Me.TXT6.Size = New System.Drawing.Size(250, 26)
        Me.TXT6.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(380, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "当選の表示"
        '
        'LST1
        '
        Me.LST1.Location = New System.Drawing.Point(380, 40)
        Me.LST1.Name = "LST1"
        Me.LST1.Size = New System.Drawing.Size(260, 230)
        Me.LST1.TabIndex = 13
        '
        'TXT7
        '
        Me.TXT7.Location = New System.Drawing.Point(380, 280)
        Me.TXT7.Name = "TXT7"
        Me.TXT7.Size = New System.Drawing.Size(260, 26)
        Me.TXT7.TabIndex = 14
        '
        'CmdUpd
        '
        Me.CmdUpd.Location = New System.Drawing.Point(540, 318)
        Me.CmdUpd.Name = "CmdUpd"
        Me.CmdUpd.Size = New System.Drawing.Size(100, 32)
        Me.CmdUpd.TabIndex = 15
        Me.CmdUpd.Text = "登録(&U)"
        '
        'S_sp1
        '
        Me.ClientSize = New System.Drawing.Size(655, 365)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TXT1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TXT2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TXT3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TXT4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TXT5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TXT6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.LST1)
        Me.Controls.Add(Me.TXT7)
        Me.Controls.Add(Me.CmdUpd)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "S_sp1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "設定2－表示テキスト"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TXT1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TXT2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TXT3 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TXT4 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TXT5 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TXT6 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LST1 As System.Windows.Forms.ListBox
    Friend WithEvents TXT7 As System.Windows.Forms.TextBox
    Friend WithEvents CmdUpd As System.Windows.Forms.Button
End Class

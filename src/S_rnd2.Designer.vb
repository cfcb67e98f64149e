<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S_rnd2
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LST1 = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NUM1 = New System.Windows.Forms.NumericUpDown()
        Me.CHK1 = New System.Windows.Forms.CheckBox()
        Me.LB4 = New System.Windows.Forms.Label()
        Me.CmdUpd = New System.Windows.Forms.Button()
        CType(Me.NUM1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "図柄ごとの確率（現在 / ユーザー）"
        '
        'LST1
        '
        Me.LST1.Location = New System.Drawing.Point(15, 38)
        Me.LST1.Name = "LST1"
        Me.LST1.Size = New System.Drawing.Size(300, 290)
        Me.LST1.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(335, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "ユーザー確率"
        '
        'NUM1
        '
        Me.NUM1.Location = New System.Drawing.Point(335, 66)
        Me.NUM1.Name = "NUM1"
        Me.NUM1.Size = New System.Drawing.Size(120, 26)
        Me.NUM1.TabIndex = 3
        Me.NUM1.DecimalPlaces = 4
        Me.NUM1.Increment = 0.01D
        Me.NUM1.Maximum = 1
        '
        'CHK1
        '
        Me.CHK1.AutoSize = True
        Me.CHK1.Location = New System.Drawing.Point(335, 110)
        Me.CHK1.Name = "CHK1"
        Me.CHK1.TabIndex = 4
        Me.CHK1.Text = "ユーザー確率を使う"
        '
        'LB4
        '
        Me.LB4.AutoSize = True
        Me.LB4.Location = New System.Drawing.Point(335, 150)
        Me.LB4.Name = "LB4"
        Me.LB4.TabIndex = 5
        Me.LB4.Text = "合計"
        '
        'CmdUpd
        '
        Me.CmdUpd.Location = New System.Drawing.Point(400, 296)
        Me.CmdUpd.Name = "CmdUpd"
        Me.CmdUpd.Size = New System.Drawing.Size(100, 32)
        Me.CmdUpd.TabIndex = 6
        Me.CmdUpd.Text = "登録(&U)"
        '
        'S_rnd2
        '
        Me.ClientSize = New System.Drawing.Size(520, 345)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LST1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.NUM1)
        Me.Controls.Add(Me.CHK1)
        Me.Controls.Add(Me.LB4)
        Me.Controls.Add(Me.CmdUpd)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "S_rnd2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "設定1－確率調整"
        CType(Me.NUM1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LST1 As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NUM1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CHK1 As System.Windows.Forms.CheckBox
    Friend WithEvents LB4 As System.Windows.Forms.Label
    Friend WithEvents CmdUpd As System.Windows.Forms.Button
End Class

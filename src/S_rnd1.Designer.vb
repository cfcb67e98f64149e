<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S_rnd1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LST1 = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NUM1 = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.NUM2 = New System.Windows.Forms.NumericUpDown()
        Me.LB4 = New System.Windows.Forms.Label()
        Me.CmdUpd = New System.Windows.Forms.Button()
        CType(Me.NUM1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUM2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "図柄ごとの本数"
        '
        'LST1
        '
        Me.LST1.Location = New System.Drawing.Point(15, 38)
        Me.LST1.Name = "LST1"
        Me.LST1.Size = New System.Drawing.Size(230, 290)
        Me.LST1.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(265, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "本数"
        '
        'NUM1
        '
        Me.NUM1.Location = New System.Drawing.Point(340, 38)
        Me.NUM1.Name = "NUM1"
        Me.NUM1.Size = New System.Drawing.Size(100, 26)
        Me.NUM1.TabIndex = 3
        Me.NUM1.Maximum = 99999
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(265, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "総本数"
        '
        'NUM2
        '
        Me.NUM2.Location = New System.Drawing.Point(340, 78)
        Me.NUM2.Name = "NUM2"
        Me.NUM2.Size = New System.Drawing.Size(100, 26)
        Me.NUM2.TabIndex = 5
        Me.NUM2.Minimum = 1
        Me.NUM2.Maximum = 99999
        Me.NUM2.Value = 1
        '
        'LB4
        '
        Me.LB4.AutoSize = True
        Me.LB4.Location = New System.Drawing.Point(265, 120)
        Me.LB4.Name = "LB4"
        Me.LB4.TabIndex = 6
        Me.LB4.Text = "ハズレ"
        '
        'CmdUpd
        '
        Me.CmdUpd.Location = New System.Drawing.Point(340, 296)
        Me.CmdUpd.Name = "CmdUpd"
        Me.CmdUpd.Size = New System.Drawing.Size(100, 32)
        Me.CmdUpd.TabIndex = 7
        Me.CmdUpd.Text = "登録(&U)"
        '
        'S_rnd1
        '
        Me.ClientSize = New System.Drawing.Size(460, 345)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LST1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.NUM1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.NUM2)
        Me.Controls.Add(Me.LB4)
        Me.Controls.Add(Me.CmdUpd)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "S_rnd1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "設定1－本数設定"
        CType(Me.NUM1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUM2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LST1 As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NUM1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents NUM2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LB4 As System.Windows.Forms.Label
    Friend WithEvents CmdUpd As System.Windows.Forms.Button
End Class

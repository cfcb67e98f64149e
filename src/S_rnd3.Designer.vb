<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S_rnd3
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.NUM1 = New System.Windows.Forms.NumericUpDown()
        Me.LB2 = New System.Windows.Forms.Label()
        Me.LST1 = New System.Windows.Forms.ListBox()
        Me.CmdSel = New System.Windows.Forms.Button()
        Me.CmdUpd = New System.Windows.Forms.Button()
        Me.OFD1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.NUM1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "図柄の数"
        '
        'NUM1
        '
        Me.NUM1.Location = New System.Drawing.Point(110, 12)
        Me.NUM1.Name = "NUM1"
        Me.NUM1.Size = New System.Drawing.Size(60, 22)
        Me.NUM1.TabIndex = 1
        Me.NUM1.Minimum = 4
        Me.NUM1.Maximum = 16
        Me.NUM1.Value = 8
        '
        'LB2
        '
        Me.LB2.AutoSize = True
        Me.LB2.Location = New System.Drawing.Point(190, 15)
        Me.LB2.Name = "LB2"
        Me.LB2.TabIndex = 2
        Me.LB2.Text = "ドラムサイズ"
        '
        'LST1
        '
        Me.LST1.Location = New System.Drawing.Point(15, 45)
        Me.LST1.Name = "LST1"
        Me.LST1.Size = New System.Drawing.Size(420, 260)
        Me.LST1.TabIndex = 3
        '
        'CmdSel
        '
        Me.CmdSel.Location = New System.Drawing.Point(15, 312)
        Me.CmdSel.Name = "CmdSel"
        Me.CmdSel.Size = New System.Drawing.Size(120, 32)
        Me.CmdSel.TabIndex = 4
        Me.CmdSel.Text = "画像選択(&S)"
        '
        'CmdUpd
        '
        Me.CmdUpd.Location = New System.Drawing.Point(335, 312)
        Me.CmdUpd.Name = "CmdUpd"
        Me.CmdUpd.Size = New System.Drawing.Size(100, 32)
        Me.CmdUpd.TabIndex = 5
        Me.CmdUpd.Text = "作成(&U)"
        Me.OFD1.Filter = "画像ファイル|*.bmp;*.png;*.jpg;*.jpeg;*.gif|すべてのファイル|*.*"
        '
        'S_rnd3
        '
        Me.AcceptButton = Me.CmdUpd
        Me.ClientSize = New System.Drawing.Size(450, 355)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.NUM1)
        Me.Controls.Add(Me.LB2)
        Me.Controls.Add(Me.LST1)
        Me.Controls.Add(Me.CmdSel)
        Me.Controls.Add(Me.CmdUpd)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "S_rnd3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "設定1－ドラム画像"
        CType(Me.NUM1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents NUM1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LB2 As System.Windows.Forms.Label
    Friend WithEvents LST1 As System.Windows.Forms.ListBox
    Friend WithEvents CmdSel As System.Windows.Forms.Button
    Friend WithEvents CmdUpd As System.Windows.Forms.Button
    Friend WithEvents OFD1 As System.Windows.Forms.OpenFileDialog
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S_sp2
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LST1 = New System.Windows.Forms.ListBox()
        Me.CHK1 = New System.Windows.Forms.CheckBox()
        Me.CmdSel = New System.Windows.Forms.Button()
        Me.CmdDel = New System.Windows.Forms.Button()
        Me.CmdUpd = New System.Windows.Forms.Button()
        Me.OFD1 = New System.Windows.Forms.OpenFileDialog()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "当選ごとの画像"
        '
        'LST1
        '
        Me.LST1.Location = New System.Drawing.Point(15, 38)
        Me.LST1.Name = "LST1"
        Me.LST1.Size = New System.Drawing.Size(560, 290)
        Me.LST1.TabIndex = 1
        Me.LST1.HorizontalScrollbar = True
        '
        'CHK1
        '
        Me.CHK1.AutoSize = True
        Me.CHK1.Location = New System.Drawing.Point(15, 340)
        Me.CHK1.Name = "CHK1"
        Me.CHK1.TabIndex = 2
        Me.CHK1.Text = "この画像を表示する"
        '
        'CmdSel
        '
        Me.CmdSel.Location = New System.Drawing.Point(245, 336)
        Me.CmdSel.Name = "CmdSel"
        Me.CmdSel.Size = New System.Drawing.Size(120, 32)
        Me.CmdSel.TabIndex = 3
        Me.CmdSel.Text = "画像選択(&S)"
        '
        'CmdDel
        '
        Me.CmdDel.Location = New System.Drawing.Point(375, 336)
        Me.CmdDel.Name = "CmdDel"
        Me.CmdDel.Size = New System.Drawing.Size(90, 32)
        Me.CmdDel.TabIndex = 4
        Me.CmdDel.Text = "解除(&D)"
        '
        'CmdUpd
        '
        Me.CmdUpd.Location = New System.Drawing.Point(475, 336)
        Me.CmdUpd.Name = "CmdUpd"
        Me.CmdUpd.Size = New System.Drawing.Size(100, 32)
        Me.CmdUpd.TabIndex = 5
        Me.CmdUpd.Text = "登録(&U)"
        Me.OFD1.Filter = "画像ファイル|*.bmp;*.png;*.jpg;*.jpeg;*.gif|すべてのファイル|*.*"
        '
        'S_sp2
        '
        Me.ClientSize = New System.Drawing.Size(590, 385)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LST1)
        Me.Controls.Add(Me.CHK1)
        Me.Controls.Add(Me.CmdSel)
        Me.Controls.Add(Me.CmdDel)
        Me.Controls.Add(Me.CmdUpd)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "S_sp2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "設定2－表示画像"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LST1 As System.Windows.Forms.ListBox
    Friend WithEvents CHK1 As System.Windows.Forms.CheckBox
    Friend WithEvents CmdSel As System.Windows.Forms.Button
    Friend WithEvents CmdDel As System.Windows.Forms.Button
    Friend WithEvents CmdUpd As System.Windows.Forms.Button
    Friend WithEvents OFD1 As System.Windows.Forms.OpenFileDialog
End Class

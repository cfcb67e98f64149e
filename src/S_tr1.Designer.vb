<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S_tr1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LB1 = New System.Windows.Forms.Label()
        Me.LST1 = New System.Windows.Forms.ListBox()
        Me.CHK1 = New System.Windows.Forms.CheckBox()
        Me.CmdUpd = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LB1
        '
        Me.LB1.AutoSize = True
        Me.LB1.Location = New System.Drawing.Point(15, 12)
        Me.LB1.Name = "LB1"
        Me.LB1.TabIndex = 0
        Me.LB1.Text = "抽選ログ"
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
        Me.CHK1.Location = New System.Drawing.Point(15, 342)
        Me.CHK1.Name = "CHK1"
        Me.CHK1.TabIndex = 2
        Me.CHK1.Text = "抽選ログを記録する"
        '
        'CmdUpd
        '
        Me.CmdUpd.Location = New System.Drawing.Point(475, 336)
        Me.CmdUpd.Name = "CmdUpd"
        Me.CmdUpd.Size = New System.Drawing.Size(100, 32)
        Me.CmdUpd.TabIndex = 3
        Me.CmdUpd.Text = "登録(&U)"
        '
        'S_tr1
        '
        Me.ClientSize = New System.Drawing.Size(590, 380)
        Me.Controls.Add(Me.LB1)
        Me.Controls.Add(Me.LST1)
        Me.Controls.Add(Me.CHK1)
        Me.Controls.Add(Me.CmdUpd)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "S_tr1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ツール－抽選ログ"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents LB1 As System.Windows.Forms.Label
    Friend WithEvents LST1 As System.Windows.Forms.ListBox
    Friend WithEvents CHK1 As System.Windows.Forms.CheckBox
    Friend WithEvents CmdUpd As System.Windows.Forms.Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S_ver
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LB3 = New System.Windows.Forms.Label()
        Me.LB2 = New System.Windows.Forms.Label()
        Me.LB7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TXT1 = New System.Windows.Forms.TextBox()
        Me.CmdOK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LB3
        '
        Me.LB3.AutoSize = True
        Me.LB3.Location = New System.Drawing.Point(20, 15)
        Me.LB3.Name = "LB3"
        Me.LB3.TabIndex = 0
        Me.LB3.Text = "すろろっとライト"
        Me.LB3.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        '
        'LB2
        '
        Me.LB2.AutoSize = True
        Me.LB2.Location = New System.Drawing.Point(20, 60)
        Me.LB2.Name = "LB2"
        Me.LB2.TabIndex = 1
        Me.LB2.Text = "LB2"
        '
        'LB7
        '
        Me.LB7.AutoSize = True
        Me.LB7.Location = New System.Drawing.Point(20, 90)
        Me.LB7.Name = "LB7"
        Me.LB7.TabIndex = 2
        Me.LB7.Text = "LB7"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 130)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "識別コード"
        '
        'TXT1
        '
        Me.TXT1.Location = New System.Drawing.Point(120, 127)
        Me.TXT1.Name = "TXT1"
        Me.TXT1.Size = New System.Drawing.Size(230, 26)
        Me.TXT1.TabIndex = 4
        Me.TXT1.ReadOnly = True
        '
        'CmdOK
        '
        Me.CmdOK.Location = New System.Drawing.Point(250, 170)
        Me.CmdOK.Name = "CmdOK"
        Me.CmdOK.Size = New System.Drawing.Size(100, 32)
        Me.CmdOK.TabIndex = 5
        Me.CmdOK.Text = "OK"
        Me.CmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
        '
        'S_ver
        '
        Me.AcceptButton = Me.CmdOK
        Me.CancelButton = Me.CmdOK
        Me.ClientSize = New System.Drawing.Size(370, 215)
        Me.Controls.Add(Me.LB3)
        Me.Controls.Add(Me.LB2)
        Me.Controls.Add(Me.LB7)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TXT1)
        Me.Controls.Add(Me.CmdOK)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "S_ver"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "バージョン情報"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents LB3 As System.Windows.Forms.Label
    Friend WithEvents LB2 As System.Windows.Forms.Label
    Friend WithEvents LB7 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TXT1 As System.Windows.Forms.TextBox
    Friend WithEvents CmdOK As System.Windows.Forms.Button
End Class

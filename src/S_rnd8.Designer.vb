<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S_rnd8
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LB1 = New System.Windows.Forms.Label()
        Me.CmdOK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LB1
        '
        Me.LB1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB1.Location = New System.Drawing.Point(15, 15)
        Me.LB1.Name = "LB1"
        Me.LB1.Size = New System.Drawing.Size(300, 60)
        Me.LB1.Text = "ユーザー登録ありがとうございます。" & vbCrLf & "すろろっとライトをお楽しみください。"
        '
        'CmdOK
        '
        Me.CmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.CmdOK.Location = New System.Drawing.Point(227, 85)
        Me.CmdOK.Name = "CmdOK"
        Me.CmdOK.Size = New System.Drawing.Size(88, 25)
        Me.CmdOK.Text = "OK"
        '
        'S_rnd8
        '
        Me.AcceptButton = Me.CmdOK
        Me.ClientSize = New System.Drawing.Size(330, 125)
        Me.Controls.Add(Me.CmdOK)
        Me.Controls.Add(Me.LB1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "S_rnd8"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ユーザー登録"
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents LB1 As System.Windows.Forms.Label
    Friend WithEvents CmdOK As System.Windows.Forms.Button
End Class

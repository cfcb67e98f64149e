<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S_tr5
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LB1 = New System.Windows.Forms.Label()
        Me.CmdUpd = New System.Windows.Forms.Button()
        Me.CmdCan = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LB1
        '
        Me.LB1.Location = New System.Drawing.Point(15, 15)
        Me.LB1.Name = "LB1"
        Me.LB1.Size = New System.Drawing.Size(430, 70)
        Me.LB1.TabIndex = 0
        Me.LB1.Text = "すべての設定と抽選データを出荷時の状態に戻します。" & vbCrLf & "抽選ログも消えます。ID登録はそのままです。" & vbCrLf & "初期化のあと、プログラムを終了します。"
        '
        'CmdUpd
        '
        Me.CmdUpd.Location = New System.Drawing.Point(225, 95)
        Me.CmdUpd.Name = "CmdUpd"
        Me.CmdUpd.Size = New System.Drawing.Size(100, 32)
        Me.CmdUpd.TabIndex = 1
        Me.CmdUpd.Text = "初期化(&U)"
        '
        'CmdCan
        '
        Me.CmdCan.Location = New System.Drawing.Point(335, 95)
        Me.CmdCan.Name = "CmdCan"
        Me.CmdCan.Size = New System.Drawing.Size(110, 32)
        Me.CmdCan.TabIndex = 2
        Me.CmdCan.Text = "キャンセル"
        Me.CmdCan.DialogResult = System.Windows.Forms.DialogResult.Cancel
        '
        'S_tr5
        '
        Me.CancelButton = Me.CmdCan
        Me.ClientSize = New System.Drawing.Size(460, 140)
        Me.Controls.Add(Me.LB1)
        Me.Controls.Add(Me.CmdUpd)
        Me.Controls.Add(Me.CmdCan)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "S_tr5"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ツール－設定初期化"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents LB1 As System.Windows.Forms.Label
    Friend WithEvents CmdUpd As System.Windows.Forms.Button
    Friend WithEvents CmdCan As System.Windows.Forms.Button
End Class

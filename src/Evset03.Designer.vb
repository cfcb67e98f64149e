<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Evset03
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
        Me.LB1.Size = New System.Drawing.Size(380, 70)
        Me.LB1.TabIndex = 0
        Me.LB1.Text = "新しいゲームを始めます。" & vbCrLf & "当選の記録と抽選ログを消して、本数を設定のとおりに戻します。"
        '
        'CmdUpd
        '
        Me.CmdUpd.Location = New System.Drawing.Point(175, 95)
        Me.CmdUpd.Name = "CmdUpd"
        Me.CmdUpd.Size = New System.Drawing.Size(100, 32)
        Me.CmdUpd.TabIndex = 1
        Me.CmdUpd.Text = "開始(&U)"
        '
        'CmdCan
        '
        Me.CmdCan.Location = New System.Drawing.Point(285, 95)
        Me.CmdCan.Name = "CmdCan"
        Me.CmdCan.Size = New System.Drawing.Size(110, 32)
        Me.CmdCan.TabIndex = 2
        Me.CmdCan.Text = "キャンセル"
        Me.CmdCan.DialogResult = System.Windows.Forms.DialogResult.Cancel
        '
        'Evset03
        '
        Me.AcceptButton = Me.CmdUpd
        Me.CancelButton = Me.CmdCan
        Me.ClientSize = New System.Drawing.Size(410, 140)
        Me.Controls.Add(Me.LB1)
        Me.Controls.Add(Me.CmdUpd)
        Me.Controls.Add(Me.CmdCan)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Evset03"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "新規ゲーム"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents LB1 As System.Windows.Forms.Label
    Friend WithEvents CmdUpd As System.Windows.Forms.Button
    Friend WithEvents CmdCan As System.Windows.Forms.Button
End Class

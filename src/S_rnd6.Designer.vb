<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S_rnd6
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CHK1 = New System.Windows.Forms.CheckBox()
        Me.LST1 = New System.Windows.Forms.ListBox()
        Me.CmdPlay = New System.Windows.Forms.Button()
        Me.CmdVol1 = New System.Windows.Forms.Button()
        Me.CmdVol2 = New System.Windows.Forms.Button()
        Me.CmdUpd = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'CHK1
        '
        Me.CHK1.AutoSize = True
        Me.CHK1.Location = New System.Drawing.Point(15, 12)
        Me.CHK1.Name = "CHK1"
        Me.CHK1.TabIndex = 0
        Me.CHK1.Text = "音を使う"
        '
        'LST1
        '
        Me.LST1.Location = New System.Drawing.Point(15, 44)
        Me.LST1.Name = "LST1"
        Me.LST1.Size = New System.Drawing.Size(480, 130)
        Me.LST1.TabIndex = 1
        Me.LST1.HorizontalScrollbar = True
        '
        'CmdPlay
        '
        Me.CmdPlay.Location = New System.Drawing.Point(15, 186)
        Me.CmdPlay.Name = "CmdPlay"
        Me.CmdPlay.Size = New System.Drawing.Size(90, 32)
        Me.CmdPlay.TabIndex = 2
        Me.CmdPlay.Text = "試聴(&P)"
        '
        'CmdVol1
        '
        Me.CmdVol1.Location = New System.Drawing.Point(115, 186)
        Me.CmdVol1.Name = "CmdVol1"
        Me.CmdVol1.Size = New System.Drawing.Size(120, 32)
        Me.CmdVol1.TabIndex = 3
        Me.CmdVol1.Text = "スピーカー(&S)"
        '
        'CmdVol2
        '
        Me.CmdVol2.Location = New System.Drawing.Point(245, 186)
        Me.CmdVol2.Name = "CmdVol2"
        Me.CmdVol2.Size = New System.Drawing.Size(120, 32)
        Me.CmdVol2.TabIndex = 4
        Me.CmdVol2.Text = "音量調整(&V)"
        '
        'CmdUpd
        '
        Me.CmdUpd.Location = New System.Drawing.Point(395, 186)
        Me.CmdUpd.Name = "CmdUpd"
        Me.CmdUpd.Size = New System.Drawing.Size(100, 32)
        Me.CmdUpd.TabIndex = 5
        Me.CmdUpd.Text = "登録(&U)"
        '
        'S_rnd6
        '
        Me.ClientSize = New System.Drawing.Size(510, 230)
        Me.Controls.Add(Me.CHK1)
        Me.Controls.Add(Me.LST1)
        Me.Controls.Add(Me.CmdPlay)
        Me.Controls.Add(Me.CmdVol1)
        Me.Controls.Add(Me.CmdVol2)
        Me.Controls.Add(Me.CmdUpd)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "S_rnd6"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "設定1－サウンド"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents CHK1 As System.Windows.Forms.CheckBox
    Friend WithEvents LST1 As System.Windows.Forms.ListBox
    Friend WithEvents CmdPlay As System.Windows.Forms.Button
    Friend WithEvents CmdVol1 As System.Windows.Forms.Button
    Friend WithEvents CmdVol2 As System.Windows.Forms.Button
    Friend WithEvents CmdUpd As System.Windows.Forms.Button
End Class

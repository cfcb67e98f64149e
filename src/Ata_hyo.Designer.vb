<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ata_hyo
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LSV1 = New System.Windows.Forms.ListView()
        Me.LB1 = New System.Windows.Forms.Label()
        Me.CmdOK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LSV1
        '
        Me.LSV1.Location = New System.Drawing.Point(15, 15)
        Me.LSV1.Name = "LSV1"
        Me.LSV1.Size = New System.Drawing.Size(470, 330)
        Me.LSV1.TabIndex = 0
        Me.LSV1.View = System.Windows.Forms.View.Details
        Me.LSV1.FullRowSelect = True
        Me.LSV1.GridLines = True
        '
        'LB1
        '
        Me.LB1.AutoSize = True
        Me.LB1.Location = New System.Drawing.Point(15, 355)
        Me.LB1.Name = "LB1"
        Me.LB1.TabIndex = 1
        Me.LB1.Text = "ハズレ"
        '
        'CmdOK
        '
        Me.CmdOK.Location = New System.Drawing.Point(385, 385)
        Me.CmdOK.Name = "CmdOK"
        Me.CmdOK.Size = New System.Drawing.Size(100, 32)
        Me.CmdOK.TabIndex = 2
        Me.CmdOK.Text = "閉じる(&C)"
        Me.CmdOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        '
        'Ata_hyo
        '
        Me.AcceptButton = Me.CmdOK
        Me.CancelButton = Me.CmdOK
        Me.ClientSize = New System.Drawing.Size(500, 430)
        Me.Controls.Add(Me.LSV1)
        Me.Controls.Add(Me.LB1)
        Me.Controls.Add(Me.CmdOK)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Ata_hyo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "当選状況"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents LSV1 As System.Windows.Forms.ListView
    Friend WithEvents LB1 As System.Windows.Forms.Label
    Friend WithEvents CmdOK As System.Windows.Forms.Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S_tr5
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Me.ClientSize = New System.Drawing.Size(400, 300)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "S_tr5"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ツール－設定初期化"
        Me.ResumeLayout(False)
    End Sub
End Class

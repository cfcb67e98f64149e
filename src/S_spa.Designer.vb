<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S_spa
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.NUN1 = New System.Windows.Forms.NumericUpDown()
        Me.NUN2 = New System.Windows.Forms.NumericUpDown()
        Me.NUN3 = New System.Windows.Forms.NumericUpDown()
        Me.NUN4 = New System.Windows.Forms.NumericUpDown()
        Me.NUN5 = New System.Windows.Forms.NumericUpDown()
        Me.NUN6 = New System.Windows.Forms.NumericUpDown()
        Me.SuspendLayout()
        Me.ClientSize = New System.Drawing.Size(400, 300)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "S_spa"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "設定2－ドラムスピード"
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents NUN1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUN2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUN3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUN4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUN5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUN6 As System.Windows.Forms.NumericUpDown
End Class

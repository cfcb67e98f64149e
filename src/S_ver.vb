''' <summary>バージョン情報: the product and version as the menu shows them, and this machine's 識別コード.</summary>
Public Class S_ver

    Private Sub S_ver_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub

    Private Sub S_ver_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LB3.Text = Sltmenu.LB3.Text
        LB2.Text = Sltmenu.LB2.Text
        LB7.Text = Sltmenu.LB7.Text
        TXT1.Text = A_main.DemSet
    End Sub

End Class

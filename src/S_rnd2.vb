''' <summary>
''' 確率調整: each symbol's chance now (KAK_P1), and the user's own table (KAK_P2) that the draw
''' takes instead while KaKuse1 is on.
''' </summary>
Public Class S_rnd2

    Private Sub S_rnd2_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub

    Private Sub S_rnd2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            A_kankyou.KanReadA()
            A_main.RndSetRead()
            A_main.UsrRndRead()
            CHK1.Checked = A_main.KaKuse1
            LST1.Items.Clear()
            For i As Integer = 0 To A_main.Drm_suu - 1
                LST1.Items.Add("")
                LST_Set(i)
            Next
            LST1.SelectedIndex = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "LOAD ERR")
        End Try
    End Sub

    ''' <summary>
    ''' Only the symbols in use are summed; slots past Drm_suu are not counted.
    ''' </summary>
    Private Function KakSum() As Single
        Return A_main.KAK_P2.Take(A_main.Drm_suu).Sum()
    End Function

    Private Sub LST_Set(ByVal idx As Integer)
        ' Each row shows the current chance, then the user's chance.
        LST1.Items(idx) = "図柄" & (idx + 1) & " : " & Format(A_main.KAK_P1(idx), "0.0000") & " / " & Format(A_main.KAK_P2(idx), "0.0000")
        ' The chance of a miss is whatever the table leaves, e.g. 1 − 0.35 = 0.65.
        LB4.Text = "合計 " & Format(KakSum(), "0.0000") & vbCrLf & "ハズレ " & Format(1 - KakSum(), "0.0000")
    End Sub

    Private Sub LST1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LST1.SelectedIndexChanged
        ' This form edits A_main.KAK_P2 in place, not a copy, so changes that are never stored
        ' stay in memory until USRRND1.REC is read again.
        If LST1.SelectedIndex >= 0 Then NUM1.Value = A_main.KAK_P2(LST1.SelectedIndex)
    End Sub

    Private Sub NUM1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUM1.ValueChanged
        If LST1.SelectedIndex < 0 Then Exit Sub
        ' The Decimal from the spin box is stored as Single.
        A_main.KAK_P2(LST1.SelectedIndex) = NUM1.Value
        LST_Set(LST1.SelectedIndex)
    End Sub

    ''' <summary>Why the table cannot be stored: chances that add up to more than 1.</summary>
    Public Function KakCheck() As String
        ' The small margin over 1 lets Single rounding through, e.g. ten chances of 0.1 can add up
        ' to a little over 1.
        If KakSum() > 1.00001 Then Return "確率の合計(" & Format(KakSum(), "0.0000") & ")が 1 を超えています。"
        Return ""
    End Function

    ''' <summary>Stores the table; KakDft1 is the chance of a miss that it leaves.</summary>
    Public Sub KakSet()
        ' The check box is read only here, when the table is stored.
        A_main.KaKuse1 = CHK1.Checked
        ' The chance of a miss is stored from the sum over the symbols in use.
        A_main.KakDft1 = 1 - KakSum()
        A_main.UsrRndWrite()
    End Sub

    Private Sub CmdUpd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdUpd.Click
        Dim msg As String = KakCheck()
        If msg <> "" Then
            MsgBox(msg, MsgBoxStyle.Exclamation, "確率調整")
            Exit Sub
        End If
        If MsgBox("確率を登録しますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "確認") <> vbYes Then Exit Sub
        KakSet()
        MsgBox("登録しました。")
        Me.Close()
    End Sub

End Class

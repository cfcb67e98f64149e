''' <summary>
''' シミュレーション: the draws left in the current game, run on the stored data by the draw
''' screen's own rule (Sltmain's 確率調整 and 確率変更計算), and nothing written.
''' </summary>
Public Class S_tr2

    Private Sub S_tr2_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub

    Private Sub CmdUpd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdUpd.Click
        Try
            SimRun()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "シミュレーション")
        End Try
    End Sub

    ''' <summary>Runs the draws that remain and lists, per symbol, the prizes and the draws they fell on.</summary>
    Public Sub SimRun()
        Dim draw As New Sltmain()
        Dim hits(16) As List(Of Long)
        Dim first As Long
        A_kankyou.KanReadA()
        A_main.UsrRndRead()
        ' The stored data as the draw takes it: a prize drawn out gets chance 0.
        draw.RndRelRead_MAIN()
        first = A_main.ZENSUU - A_main.残本数
        For i As Integer = 0 To 16
            hits(i) = New List(Of Long)
        Next
        Try
            For n As Long = first + 1 To A_main.ZENSUU
                Dim before() As Long = A_main.ATASUU.Clone()
                draw.確率調整()
                draw.確率変更計算()
                Dim won As Integer = 16
                For i As Integer = 0 To 15
                    If A_main.ATASUU(i) <> before(i) Then won = i
                Next
                hits(won).Add(n)
            Next
        Finally
            draw.Dispose()
            ' The stored data, as it was.
            A_main.RndSetRead()
            A_main.UsrRndRead()
        End Try
        LST1.Items.Clear()
        For i As Integer = 0 To A_main.Drm_suu - 1
            LST1.Items.Add("図柄" & (i + 1) & " : " & hits(i).Count & " 本  " & String.Join(", ", hits(i)))
        Next
        LST1.Items.Add("ハズレ : " & hits(16).Count & " 本")
        LB1.Text = "第" & (first + 1) & "回から第" & A_main.ZENSUU & "回まで、" & (A_main.ZENSUU - first) & " 回を抽選しました。"
    End Sub

End Class

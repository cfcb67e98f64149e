''' <summary>当選状況: for each symbol the prizes set, drawn and left; then the misses and the draws left.</summary>
Public Class Ata_hyo

    Private Sub Ata_hyo_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Each visit builds a new form, so closing it frees this one.
        Me.Dispose()
    End Sub

    Private Sub Ata_hyo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Drm_suu from group A limits the rows to the symbols in use, TONMX from group 4 gives
            ' the captions, and KAKURND1.REC gives the counts.
            A_kankyou.KanReadA()
            A_kankyou.KanRead4()
            A_main.RndSetRead()
            LSV1.Columns.Clear()
            LSV1.Columns.Add("当選", 170)
            LSV1.Columns.Add("本数", 90, HorizontalAlignment.Right)
            LSV1.Columns.Add("当選数", 90, HorizontalAlignment.Right)
            LSV1.Columns.Add("残り", 90, HorizontalAlignment.Right)
            LSV1.Items.Clear()
            For i As Integer = 0 To A_main.Drm_suu - 1
                Dim cap As String = A_main.TONMX(i)
                ' Where no caption is set, the rank is used instead, e.g. i = 2 gives ３等.
                If cap = "" Then cap = Wide(i + 1) & "等"
                ' The last column is the prizes set minus the prizes drawn.
                LSV1.Items.Add(New ListViewItem({cap, CStr(A_main.HONSUU(i)), CStr(A_main.ATASUU(i)), CStr(A_main.HONSUU(i) - A_main.ATASUU(i))}))
            Next
            LB1.Text = "ハズレ " & A_main.KAK_OUT2 & " 本　　残り " & A_main.残本数 & " 本 / 総本数 " & A_main.ZENSUU & " 本"
        Catch ex As Exception
            ' A failure, such as a missing KAKURND1.REC, leaves the list part-filled.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "LOAD ERR")
        End Try
    End Sub

    ''' <summary>The number in full-width digits, as SltHyo writes a rank (１２等).</summary>
    Private Function Wide(ByVal n As Integer) As String
        ' Each digit moves into the full-width block, e.g. "1" (&H31) gives &H31 − &H30 + &HFF10 =
        ' &HFF11.
        Return String.Concat(CStr(n).Select(Function(c) ChrW(AscW(c) - AscW("0"c) + &HFF10)))
    End Function

    Private Sub CmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdOK.Click
        Me.Close()
    End Sub

End Class

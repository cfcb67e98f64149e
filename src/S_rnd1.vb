''' <summary>
''' 本数設定: the prizes of each symbol and the total number of draws; the rest are misses.
''' Storing them starts the draw data afresh (RndDataInit).
''' </summary>
Public Class S_rnd1

    ''' <summary>
    ''' A working copy of the prize counts; A_main is changed only in HonSet, so closing the form
    ''' without storing leaves the stored data as it was.
    ''' </summary>
    Private Hon(15) As Long

    Private Sub S_rnd1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub

    Private Sub S_rnd1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            A_kankyou.KanReadA()
            A_main.RndSetRead()
            For i As Integer = 0 To 15
                ' Slots past Drm_suu become 0, so Hon.Sum counts only the symbols shown, and
                ' HonSet stores 0 for those slots.
                Hon(i) = If(i < A_main.Drm_suu, A_main.HONSUU(i), 0)
            Next
            ' A stored total of 0 is shown as 1.
            NUM2.Value = Math.Max(A_main.ZENSUU, 1)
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

    Private Sub LST_Set(ByVal idx As Integer)
        LST1.Items(idx) = "図柄" & (idx + 1) & " : " & Hon(idx) & " 本"
        ' The number of misses is the total less the prizes, e.g. 500 − 121 = 379. It goes
        ' negative when the total is too small, and HonCheck then stops the store.
        LB4.Text = "当たり " & Hon.Sum() & " 本" & vbCrLf & "ハズレ " & (NUM2.Value - Hon.Sum()) & " 本"
    End Sub

    Private Sub LST1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LST1.SelectedIndexChanged
        If LST1.SelectedIndex >= 0 Then NUM1.Value = Hon(LST1.SelectedIndex)
    End Sub

    ''' <summary>
    ''' NUM2 is handled here too, so that changing the total updates LB4. Because NUM1 is written
    ''' back again, a change of selection writes the same value back into the slot.
    ''' </summary>
    Private Sub NUM1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUM1.ValueChanged, NUM2.ValueChanged
        If LST1.SelectedIndex < 0 Then Exit Sub
        Hon(LST1.SelectedIndex) = NUM1.Value
        LST_Set(LST1.SelectedIndex)
    End Sub

    ''' <summary>Why the counts cannot be stored: a total below the sum of the prizes.</summary>
    Public Function HonCheck() As String
        ' E.g. a total of 100 against prizes adding up to 121 is refused.
        If NUM2.Value < Hon.Sum() Then
            Return "総本数(" & NUM2.Value & ")が当たりの本数の合計(" & Hon.Sum() & ")より少なくなっています。"
        End If
        Return ""
    End Function

    ''' <summary>Stores the counts and starts the draw data afresh.</summary>
    Public Sub HonSet()
        For i As Integer = 0 To 15
            A_main.HONSUU(i) = Hon(i)
        Next
        A_main.ZENSUU = NUM2.Value
        ' The misses are what is left of the total; RndDataInit then sets each chance to its count
        ' over the total.
        A_main.KAK_OUT1 = A_main.ZENSUU - Hon.Sum()
        ' This clears the drawn counts, the user table and the log, and writes KAKURND1.REC and
        ' USRRND1.REC.
        A_main.RndDataInit()
    End Sub

    Private Sub CmdUpd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdUpd.Click
        Dim msg As String = HonCheck()
        If msg <> "" Then
            MsgBox(msg, MsgBoxStyle.Exclamation, "本数設定")
            Exit Sub
        End If
        If MsgBox("本数を登録しますか？" & vbCrLf & "当選の記録と抽選ログは消えます。", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "確認") <> vbYes Then Exit Sub
        HonSet()
        MsgBox("登録しました。")
        Me.Close()
    End Sub

End Class

''' <summary>
''' 表示テキスト: the title and state texts of the draw screen, and the caption of each result
''' (empty: SltHyo shows n等, 残念 or ハズレ).
''' </summary>
Public Class S_sp1

    ''' <summary>
    ''' A working copy of the 18 result captions. Edits stay here until TxtSet copies them into
    ''' A_main.TONMX, so closing without 登録 leaves A_main.TONMX as it was.
    ''' </summary>
    Private Tonmx(17) As String

    Private Sub S_sp1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub

    Private Sub S_sp1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        A_kankyou.KanRead4()
        TXT1.Text = A_main.見出文字
        TXT2.Text = A_main.スタート文字
        TXT3.Text = A_main.ストップ文字
        TXT4.Text = A_main.加速文字
        TXT5.Text = A_main.減速文字
        TXT6.Text = A_main.停止文字
        LST1.Items.Clear()
        For i As Integer = 0 To 17
            ' Each caption is copied one by one, so the working copy and A_main.TONMX stay
            ' separate arrays.
            Tonmx(i) = A_main.TONMX(i)
            LST1.Items.Add(A_main.WinName(i) & " : " & Tonmx(i))
        Next
        LST1.SelectedIndex = 0
    End Sub

    Private Sub LST1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LST1.SelectedIndexChanged
        ' Setting TXT7 raises TextChanged, which finds the same text and exits.
        If LST1.SelectedIndex >= 0 Then TXT7.Text = Tonmx(LST1.SelectedIndex)
    End Sub

    Private Sub TXT7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT7.TextChanged
        Dim idx As Integer = LST1.SelectedIndex
        ' The equality check stops a list update when the text only came from a new selection.
        If idx < 0 OrElse Tonmx(idx) = TXT7.Text Then Exit Sub
        Tonmx(idx) = TXT7.Text
        ' The item text is replaced so the list shows the edit at once.
        LST1.Items(idx) = A_main.WinName(idx) & " : " & Tonmx(idx)
    End Sub

    ''' <summary>The draw screen tells the stop state by its text, so that text must differ from the others.</summary>
    Public Function TxtCheck() As String
        ' The title in TXT1 is not compared. For example, if both the stop and the stopped text
        ' are "STOP", a message is returned. Two empty texts also count as the same.
        If {TXT2.Text, TXT4.Text, TXT5.Text, TXT6.Text}.Contains(TXT3.Text) Then
            Return "ストップの表示(" & TXT3.Text & ")が他の状態の表示と同じです。"
        End If
        ' An empty result means no clash; CmdUpd_Click checks for it before saving.
        Return ""
    End Function

    Public Sub TxtSet()
        A_main.見出文字 = TXT1.Text
        A_main.スタート文字 = TXT2.Text
        A_main.ストップ文字 = TXT3.Text
        A_main.加速文字 = TXT4.Text
        A_main.減速文字 = TXT5.Text
        A_main.停止文字 = TXT6.Text
        ' CopyTo writes into the existing A_main.TONMX from index 0.
        Tonmx.CopyTo(A_main.TONMX, 0)
        A_kankyou.KanSet4()
    End Sub

    Private Sub CmdUpd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdUpd.Click
        Dim msg As String = TxtCheck()
        If msg <> "" Then
            MsgBox(msg, MsgBoxStyle.Exclamation, "表示テキスト")
            Exit Sub
        End If
        If MsgBox("設定を登録しますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "確認") <> vbYes Then Exit Sub
        TxtSet()
        MsgBox("登録しました。")
        Me.Close()
    End Sub

End Class

''' <summary>当落音: the sound file of each event that SndGO plays, each with 試聴.</summary>
Public Class S_sp3

    ''' <summary>
    ''' A working copy of the six event sound files, written to A_main.SndFile only by SndSet.
    ''' </summary>
    Private Snd(5) As String

    Private Sub S_sp3_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Stops any 試聴 sound still playing.
        A_uty.SndSTP()
        Me.Dispose()
    End Sub

    Private Sub S_sp3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        A_kankyou.KanRead6()
        LST1.Items.Clear()
        For i As Integer = 0 To 5
            Snd(i) = A_main.SndFile(i)
            LST1.Items.Add("")
            LST_Set(i)
        Next
        LST1.SelectedIndex = 0
    End Sub

    Private Sub LST_Set(ByVal idx As Integer)
        ' For example, event 2 shows "2 name : path", with nothing after the colon when no sound
        ' is set.
        LST1.Items(idx) = idx & " " & A_uty.SndName(idx) & " : " & Snd(idx)
    End Sub

    ''' <summary>Sets (or with "" clears) the sound of the selected event.</summary>
    Public Sub SndSel(ByVal name As String)
        ' The name is not checked here; a bad file only shows up when 試聴 plays it.
        Snd(LST1.SelectedIndex) = name
        LST_Set(LST1.SelectedIndex)
    End Sub

    Private Sub CmdSel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSel.Click
        If OFD1.ShowDialog() = DialogResult.OK Then SndSel(OFD1.FileName)
    End Sub

    Private Sub CmdDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDel.Click
        SndSel("")
    End Sub

    Private Sub CmdPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdPlay.Click
        Try
            ' This plays the unsaved working path, so a choice can be heard before 登録. A failure
            ' is shown as a message.
            A_uty.SndPlay(Snd(LST1.SelectedIndex))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "試聴")
        End Try
    End Sub

    Public Sub SndSet()
        ' Copies into A_main before KanSet6 writes the group.
        Snd.CopyTo(A_main.SndFile, 0)
        A_kankyou.KanSet6()
    End Sub

    Private Sub CmdUpd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdUpd.Click
        If MsgBox("設定を登録しますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "確認") <> vbYes Then Exit Sub
        SndSet()
        MsgBox("登録しました。")
        Me.Close()
    End Sub

End Class

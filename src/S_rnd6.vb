''' <summary>サウンド: whether the draw plays its sounds, a 試聴 of each event, and the system's volume tools.</summary>
Public Class S_rnd6

    Private Sub S_rnd6_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Stops any sound started by 試聴 before the form goes.
        A_uty.SndSTP()
        Me.Dispose()
    End Sub

    Private Sub S_rnd6_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        A_kankyou.KanRead3()
        ' KanRead3 supplies the 音使用 switch and KanRead6 supplies the SndFile names listed below.
        A_kankyou.KanRead6()
        CHK1.Checked = A_main.音使用
        For i As Integer = 0 To 5
            ' There are six events, 0 to 5. Each line shows the index, the SndName and the stored
            ' file.
            LST1.Items.Add(i & " " & A_uty.SndName(i) & " : " & A_main.SndFile(i))
        Next
        ' Selecting the first event gives CmdPlay a valid index from the start.
        LST1.SelectedIndex = 0
    End Sub

    Private Sub CHK1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CHK1.CheckedChanged
        ' The switch reaches A_main as soon as it changes, so KanSet3 on 登録 writes it with no
        ' separate copy step.
        A_main.音使用 = CHK1.Checked
    End Sub

    Private Sub CmdPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdPlay.Click
        Try
            ' SndGO plays the event by its index. An exception becomes a message instead of ending
            ' the handler.
            A_uty.SndGO(LST1.SelectedIndex)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "試聴")
        End Try
    End Sub

    Private Sub VolTool(ByVal name As String)
        Try
            ' Shell runs the name as a command line. If it cannot start, the message shows which
            ' command was tried.
            Shell(name, AppWinStyle.NormalFocus)
        Catch ex As Exception
            MsgBox("音量の設定ツールを起動できません。" & vbCrLf & name, MsgBoxStyle.Information, "サウンド")
        End Try
    End Sub

    Private Sub CmdVol1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdVol1.Click
        VolTool(A_main.VolSndNam)
    End Sub

    Private Sub CmdVol2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdVol2.Click
        VolTool(A_main.VolCtlNam)
    End Sub

    Private Sub CmdUpd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdUpd.Click
        If MsgBox("設定を登録しますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "確認") <> vbYes Then Exit Sub
        A_kankyou.KanSet3()
        MsgBox("登録しました。")
        Me.Close()
    End Sub

End Class

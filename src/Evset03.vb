''' <summary>新規ゲーム: asks, then starts the draw data afresh with the stored counts.</summary>
Public Class Evset03

    Private Sub Evset03_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub

    Private Sub CmdUpd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdUpd.Click
        If MsgBox("新しいゲームを始めますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "新規ゲーム") <> vbYes Then Exit Sub
        Try
            ' The stored counts are read first, so RndDataInit works out the chances from the file
            ' and not from what memory holds. It also writes both files and clears the user table
            ' and the log.
            A_main.RndSetRead()
            A_main.RndDataInit()
            MsgBox("新しいゲームを始めました。(残り " & A_main.残本数 & " 本)", MsgBoxStyle.Information, "新規ゲーム")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "新規ゲーム")
        End Try
        Me.Close()
    End Sub

End Class

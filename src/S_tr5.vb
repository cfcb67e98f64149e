''' <summary>設定初期化: every setting, the draw data and the user table back to the factory; the log cleared. KANRI.REC stays.</summary>
Public Class S_tr5

    Private Sub S_tr5_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub

    Public Sub FactoryReset()
        A_kankyou.KanAllInit()
        A_main.RndSetInit()
        A_main.RndSetWrite()
        A_main.UsrRndInit()
        A_main.UsrRndWrite()
        A_main.LogClr()
        A_main.InitEndFLg = True
    End Sub

    Private Sub CmdUpd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdUpd.Click
        If MsgBox("設定を初期化しますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation, "設定初期化") <> vbYes Then Exit Sub
        FactoryReset()
        MsgBox("設定を初期化しました。" & vbCrLf & "プログラムを終了します。", MsgBoxStyle.Information, "設定初期化")
        Me.Close()
    End Sub

End Class

''' <summary>
''' ドラムスピード: the spin intervals (回転間隔1-3) and top speeds (最高速度1-3) of the drums.
''' 自動設定 lets SltDrmSp measure and store them; the two tests run it with the values on the
''' screen and store nothing.
''' </summary>
Public Class S_spa

    Private Sub S_spa_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub

    Private Sub S_spa_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        A_kankyou.KanReadH()
        NUN1.Value = A_main.回転間隔1
        NUN2.Value = A_main.回転間隔2
        NUN3.Value = A_main.回転間隔3
        NUN4.Value = A_main.最高速度1
        NUN5.Value = A_main.最高速度2
        NUN6.Value = A_main.最高速度3
    End Sub

    Private Sub SpaPut()
        A_main.回転間隔1 = NUN1.Value
        A_main.回転間隔2 = NUN2.Value
        A_main.回転間隔3 = NUN3.Value
        A_main.最高速度1 = NUN4.Value
        A_main.最高速度2 = NUN5.Value
        A_main.最高速度3 = NUN6.Value
    End Sub

    Private Sub CmdAuto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAuto.Click
        A_main.DrmTstMode = 1
        SltDrmSp.ShowDialog()
    End Sub

    ''' <summary>SltDrmSp reads the speeds from the stored group, so they are stored for the run and put back after it.</summary>
    Private Sub SpaTest(ByVal mode As Integer)
        A_kankyou.KanReadH()
        Dim stored() As Single = {A_main.回転間隔1, A_main.回転間隔2, A_main.回転間隔3, A_main.最高速度1, A_main.最高速度2, A_main.最高速度3}
        SpaPut()
        A_kankyou.KanSetH()
        A_main.DrmTstMode = mode
        Try
            SltDrmSp.ShowDialog()
        Finally
            A_main.回転間隔1 = stored(0) : A_main.回転間隔2 = stored(1) : A_main.回転間隔3 = stored(2)
            A_main.最高速度1 = stored(3) : A_main.最高速度2 = stored(4) : A_main.最高速度3 = stored(5)
            A_kankyou.KanSetH()
        End Try
    End Sub

    Private Sub CmdTst1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdTst1.Click
        SpaTest(2)
    End Sub

    Private Sub CmdTst2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdTst2.Click
        SpaTest(3)
    End Sub

    Public Sub SpaSet()
        SpaPut()
        A_kankyou.KanSetH()
    End Sub

    Private Sub CmdUpd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdUpd.Click
        If MsgBox("設定を登録しますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "確認") <> vbYes Then Exit Sub
        SpaSet()
        MsgBox("登録しました。")
        Me.Close()
    End Sub

End Class

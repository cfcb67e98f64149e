''' <summary>動作: the timing of the draw, the reach, the stop input, the start lock and the mouse.</summary>
Public Class S_rnd4

    Private Sub S_rnd4_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub

    Private Sub S_rnd4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' KanRead1 runs before any control is filled, so the form shows the stored group's values
        ' rather than whatever A_main held before it opened.
        A_kankyou.KanRead1()
        CMB1.Items.AddRange({"なし", "右ボタンで解除", "中ボタンで解除"})
        CMB2.Items.AddRange({"左ボタン", "右ボタン", "Enter / Space"})
        NUM1.Value = A_main.停止時間
        NUM2.Value = A_main.リーチ時間
        NUM3.Value = A_main.リーチ確率
        NUM4.Value = A_main.動作間隔
        NUM5.Value = A_main.アタリ静止時間
        NUM6.Value = A_main.ハズレ静止時間
        NUM7.Value = A_main.ReachCut
        CHK1.Checked = A_main.ストップ使用
        CHK2.Checked = A_main.マウス使用
        CHK3.Checked = A_main.MsAreLmt
        CHK4.Checked = A_main.本数表示
        ' The items were added just above, so a stored StartLock of 0 to 2 selects an item. The
        ' index itself is the stored value, so reordering either item list would change what the
        ' stored numbers mean.
        CMB1.SelectedIndex = A_main.StartLock
        CMB2.SelectedIndex = A_main.StBack
    End Sub

    Public Sub DosaSet()
        A_main.停止時間 = NUM1.Value
        A_main.リーチ時間 = NUM2.Value
        A_main.リーチ確率 = NUM3.Value
        A_main.動作間隔 = NUM4.Value
        A_main.アタリ静止時間 = NUM5.Value
        A_main.ハズレ静止時間 = NUM6.Value
        A_main.ReachCut = NUM7.Value
        A_main.ストップ使用 = CHK1.Checked
        A_main.マウス使用 = CHK2.Checked
        A_main.MsAreLmt = CHK3.Checked
        A_main.本数表示 = CHK4.Checked
        A_main.StartLock = CMB1.SelectedIndex
        A_main.StBack = CMB2.SelectedIndex
        ' Every field goes into A_main first and KanSet1 writes the group afterwards, so it must
        ' stay the last step.
        A_kankyou.KanSet1()
    End Sub

    Private Sub CmdUpd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdUpd.Click
        If MsgBox("設定を登録しますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "確認") <> vbYes Then Exit Sub
        DosaSet()
        MsgBox("登録しました。")
        Me.Close()
    End Sub

End Class

''' <summary>
''' 効果: the flashing frame (width, interval and three colours for spin, reach and win), the share
''' of special reaches, and the shares of the win patterns 11-15 (the rest 16) and of the miss
''' patterns 21-23 (the rest 24) as Sltmain's Data_cr reads them.
''' </summary>
Public Class S_sp6

    ''' <summary>
    ''' Nine Win32 colour numbers, indexed in swatch order, copied to A_main.WakuCol on saving.
    ''' </summary>
    Private Col(8) As Integer

    Private Sub S_sp6_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub

    Private Function Swatches() As Label()
        ' The position in this array is the index into Col and WakuCol.
        Return {LBC0, LBC1, LBC2, LBC3, LBC4, LBC5, LBC6, LBC7, LBC8}
    End Function

    Private Function WinShares() As NumericUpDown()
        ' NUM6 to NUM10 map in order to SpKakuRL 0 to 4, the win patterns 11 to 15.
        Return {NUM6, NUM7, NUM8, NUM9, NUM10}
    End Function

    Private Function MissShares() As NumericUpDown()
        ' NUM11 to NUM13 map to SpKakuRL 6 to 8, the miss patterns 21 to 23. SpKakuRL(5) is
        ' neither read nor written by this form.
        Return {NUM11, NUM12, NUM13}
    End Function

    Private Sub S_sp6_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        A_kankyou.KanRead9()
        CHK1.Checked = A_main.WakuUse
        NUM1.Value = A_main.WakuW
        NUM2.Value = A_main.WakuInt1
        NUM3.Value = A_main.WakuInt2
        NUM4.Value = A_main.WakuInt3
        NUM5.Value = A_main.特殊リーチ
        For i As Integer = 0 To 8
            Col(i) = A_main.WakuCol(i)
            Swatches()(i).BackColor = ColorTranslator.FromWin32(Col(i))
            ' Each swatch gets its click handler once, at load.
            AddHandler Swatches()(i).Click, AddressOf LBC_Click
        Next
        For i As Integer = 0 To 4
            WinShares()(i).Value = A_main.SpKakuRL(i)
        Next
        For i As Integer = 0 To 2
            ' The 6 offset skips SpKakuRL(5), as EffSet does.
            MissShares()(i).Value = A_main.SpKakuRL(6 + i)
        Next
    End Sub

    Private Sub LBC_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim idx As Integer = Array.IndexOf(Swatches(), sender)
        CDL1.Color = ColorTranslator.FromWin32(Col(idx))
        ' On cancel, Col and the swatch are left as they were.
        If CDL1.ShowDialog() <> DialogResult.OK Then Exit Sub
        Col(idx) = ColorTranslator.ToWin32(CDL1.Color)
        Swatches()(idx).BackColor = CDL1.Color
    End Sub

    Private Sub NUM_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUM6.ValueChanged, NUM7.ValueChanged, NUM8.ValueChanged, NUM9.ValueChanged, NUM10.ValueChanged, NUM11.ValueChanged, NUM12.ValueChanged, NUM13.ValueChanged
        ' The rest goes to 16. For example, 20, 20, 20, 10 and 10 add up to 80, so 16 shows 20%. A
        ' sum over 100 shows a negative share, which EffCheck refuses.
        LB16.Text = "16 : " & (100 - WinShares().Sum(Function(n) n.Value)) & "%"
        LB24.Text = "24 : " & (100 - MissShares().Sum(Function(n) n.Value)) & "%"
    End Sub

    ''' <summary>Shares of one kind may not add up to more than 100.</summary>
    Public Function EffCheck() As String
        ' A sum of exactly 100 is allowed and leaves 0% for pattern 16, and likewise for 24.
        If WinShares().Sum(Function(n) n.Value) > 100 Then Return "当たりの演出の合計が 100% を超えています。"
        If MissShares().Sum(Function(n) n.Value) > 100 Then Return "ハズレの演出の合計が 100% を超えています。"
        Return ""
    End Function

    Public Sub EffSet()
        A_main.WakuUse = CHK1.Checked
        A_main.WakuW = NUM1.Value
        A_main.WakuInt1 = NUM2.Value
        A_main.WakuInt2 = NUM3.Value
        A_main.WakuInt3 = NUM4.Value
        A_main.特殊リーチ = NUM5.Value
        ' The nine edited colours replace WakuCol from index 0.
        Col.CopyTo(A_main.WakuCol, 0)
        For i As Integer = 0 To 4
            A_main.SpKakuRL(i) = WinShares()(i).Value
        Next
        For i As Integer = 0 To 2
            A_main.SpKakuRL(6 + i) = MissShares()(i).Value
        Next
        ' KanSet9 writes the group only after every field is in A_main.
        A_kankyou.KanSet9()
    End Sub

    Private Sub CmdUpd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdUpd.Click
        Dim msg As String = EffCheck()
        If msg <> "" Then
            MsgBox(msg, MsgBoxStyle.Exclamation, "効果")
            Exit Sub
        End If
        If MsgBox("設定を登録しますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "確認") <> vbYes Then Exit Sub
        EffSet()
        MsgBox("登録しました。")
        Me.Close()
    End Sub

End Class

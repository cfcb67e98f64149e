''' <summary>
''' 画面: the colours of the draw and result screens (Win32 colour numbers, as ColorTranslator.FromWin32
''' reads them), the fonts with their bold and italic switches, and what the screens show.
''' </summary>
Public Class S_rnd5

    ''' <summary>
    ''' Holds the Win32 colour number being edited for each swatch, 0 to 18. GamenAll(False) copies
    ''' these back into the settings, not the swatch colours.
    ''' </summary>
    Private Col(18) As Integer

    Private Sub S_rnd5_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub

    Private Function Swatches() As Label()
        ' The position in this array is the colour index used by Col, ColX and LBC_Click, so LBCn
        ' is colour n. Each call builds a new array holding the same labels.
        Return {LBC0, LBC1, LBC2, LBC3, LBC4, LBC5, LBC6, LBC7, LBC8, LBC9, LBC10, LBC11, LBC12, LBC13, LBC14, LBC15, LBC16, LBC17, LBC18}
    End Function

    ''' <summary>Moves every value between the settings and the screen, one way or the other.</summary>
    Private Sub GamenAll(ByVal load As Boolean)
        ' One list of field/index pairs serves both directions. With load True, ColX shows each
        ' stored number; with False, it writes Col back through the ByRef field, so loading and
        ' saving cannot pair fields differently.
        ColX(A_main.抽選背景色, 0, load) : ColX(A_main.ドラム枠色, 1, load) : ColX(A_main.停止枠色, 2, load)
        ColX(A_main.見出文字色, 3, load) : ColX(A_main.見出背景色, 4, load)
        ColX(A_main.スタート文字色, 5, load) : ColX(A_main.スタート背景色, 6, load)
        ColX(A_main.ストップ文字色, 7, load) : ColX(A_main.ストップ背景色, 8, load)
        ColX(A_main.加速文字色, 9, load) : ColX(A_main.加速背景色, 10, load)
        ColX(A_main.減速文字色, 11, load) : ColX(A_main.減速背景色, 12, load)
        ColX(A_main.停止文字色, 13, load) : ColX(A_main.停止背景色, 14, load)
        ColX(A_main.アタリ文字色, 15, load) : ColX(A_main.アタリ背景色, 16, load)
        ColX(A_main.ハズレ文字色, 17, load) : ColX(A_main.ハズレ背景色, 18, load)
        FontX(A_main.SBFONT, CMB1, load) : FontX(A_main.アタリFONT, CMB2, load) : FontX(A_main.ハズレFONT, CMB3, load)
        ChkX(A_main.SBBOLD, CHK1, load) : ChkX(A_main.SBITALIC, CHK2, load)
        ChkX(A_main.見出BOLD, CHK3, load) : ChkX(A_main.見出ITALIC, CHK4, load)
        ChkX(A_main.アタリBOLD, CHK5, load) : ChkX(A_main.アタリITALIC, CHK6, load)
        ChkX(A_main.ハズレBOLD, CHK7, load) : ChkX(A_main.ハズレITALIC, CHK8, load)
        ChkX(A_main.KEY説明, CHK9, load) : ChkX(A_main.アタリ表示, CHK10, load)
        ChkX(A_main.ハズレ表示, CHK11, load) : ChkX(A_main.終了表示, CHK12, load)
    End Sub

    Private Sub ColX(ByRef v As Integer, ByVal idx As Integer, ByVal load As Boolean)
        ' Loading goes through ColSet so Col and the swatch are set together. Saving reads Col
        ' only.
        If load Then ColSet(idx, ColorTranslator.FromWin32(v)) Else v = Col(idx)
    End Sub

    Private Sub ChkX(ByRef v As Boolean, ByVal chk As CheckBox, ByVal load As Boolean)
        If load Then chk.Checked = v Else v = chk.Checked
    End Sub

    Private Sub FontX(ByRef v As String, ByVal cmb As ComboBox, ByVal load As Boolean)
        If Not load Then
            v = CStr(cmb.SelectedItem)
            Exit Sub
        End If
        cmb.Items.AddRange(FontFamily.Families.Select(Function(f) f.Name).ToArray())
        ' A stored name that is not an installed family is put at the top, so it stays selected
        ' and saving writes it back unchanged.
        If Not cmb.Items.Contains(v) Then cmb.Items.Insert(0, v)
        cmb.SelectedItem = v
    End Sub

    Private Sub S_rnd5_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        A_kankyou.KanRead2()
        ' KanRead2 must come first so GamenAll(True) reads the stored group. Each swatch gets its
        ' click handler once, here.
        GamenAll(True)
        For Each sw As Label In Swatches()
            AddHandler sw.Click, AddressOf LBC_Click
        Next
    End Sub

    ''' <summary>Sets colour idx, shown on its swatch.</summary>
    Public Sub ColSet(ByVal idx As Integer, ByVal c As Color)
        ' ToWin32 keeps red in the low byte, so pure red is stored as 255.
        Col(idx) = ColorTranslator.ToWin32(c)
        Swatches()(idx).BackColor = c
    End Sub

    Private Sub LBC_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' IndexOf finds the clicked label's position in a fresh array of the same order, giving
        ' its colour index.
        Dim idx As Integer = Array.IndexOf(Swatches(), sender)
        CDL1.Color = ColorTranslator.FromWin32(Col(idx))
        ' On cancel, Col and the swatch keep their colour.
        If CDL1.ShowDialog() = DialogResult.OK Then ColSet(idx, CDL1.Color)
    End Sub

    Public Sub GamenSet()
        ' GamenAll(False) fills A_main before KanSet2 writes it.
        GamenAll(False)
        A_kankyou.KanSet2()
    End Sub

    Private Sub CmdUpd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdUpd.Click
        If MsgBox("設定を登録しますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "確認") <> vbYes Then Exit Sub
        GamenSet()
        MsgBox("登録しました。")
        Me.Close()
    End Sub

End Class

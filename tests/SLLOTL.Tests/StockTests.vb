''' <summary>本数設定, 新規ゲーム's restart and 当選状況.</summary>
Public Class StockTests

    ''' <summary>
    ''' Opens S_rnd1 on a fresh default stock and types the counts into the first eight symbols, one
    ''' selection at a time, with 0 for the rest.
    ''' </summary>
    Private Function CountsForm(ParamArray prizes As Integer()) As S_rnd1
        File.Delete(AppPath("KANKYOUA.REC"))
        RndSetInit() : RndSetWrite()
        Dim form As New S_rnd1()
        form.Show()
        For i As Integer = 0 To 7
            form.LST1.SelectedIndex = i
            form.NUM1.Value = If(i < prizes.Length, prizes(i), 0)
        Next
        Return form
    End Function

    <Fact>
    Public Sub StoringTheCountsStartsTheDrawDataAfresh()
        File.WriteAllText(LogFlName, "old log")
        KAK_P2(0) = 0.5 : KaKuse1 = True : UsrRndWrite()
        Dim form As S_rnd1 = CountsForm(1, 2, 3)
        form.NUM2.Value = 10
        Assert.Equal("", form.HonCheck())
        form.HonSet()
        form.Close()
        RndSetRead() : UsrRndRead()
        Assert.Equal({1L, 2L, 3L, 0L}, HONSUU.Take(4).ToArray())
        Assert.Equal(0L, ATASUU.Sum())
        ' Symbol 2 holds 2 of 10 draws, so its chance is 2 / 10 = 0.2.
        Assert.Equal(0.2F, KAK_P1(1))
        Assert.Equal(10L, ZENSUU)
        ' 10 − (1 + 2 + 3) = 4 draws are misses.
        Assert.Equal(4L, KAK_OUT1)
        Assert.Equal(0L, KAK_OUT2)
        Assert.Equal(10L, 残本数)
        Assert.Equal(0.0F, KAK_P2(0))
        Assert.False(KaKuse1)
        ' HonSet also empties the log and clears the user table, so nothing from the old stock
        ' stays.
        Assert.Equal(0L, New FileInfo(LogFlName).Length)
    End Sub

    <Fact>
    Public Sub ATotalBelowThePrizesIsRefused()
        Dim form As S_rnd1 = CountsForm(1, 2, 3)
        form.NUM2.Value = 5
        ' The refusal names the prize total 1 + 2 + 3 = 6 that the total may not go below; 6
        ' itself passes.
        Assert.Contains("(6)", form.HonCheck())
        form.NUM2.Value = 6
        Assert.Equal("", form.HonCheck())
        form.Close()
    End Sub

    <Fact>
    Public Sub TheStockScreenShowsTheStoredFigures()
        KanRead4()
        TONMX(1) = "特賞" : KanSet4()
        RndSetInit()
        ATASUU(0) = 1 : ATASUU(1) = 2 : KAK_OUT2 = 4 : 残本数 = 493
        RndSetWrite()
        RndSetInit()
        Dim form As New Ata_hyo()
        form.Show()
        Dim row = Function(i As Integer) String.Join(",", form.LSV1.Items(i).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))
        ' Rows read name, stock, drawn and left: symbol 1 holds 1 and drew 1, and symbol 3 holds 3
        ' and drew none.
        Assert.Equal("１等,1,1,0", row(0))
        Assert.Equal("特賞,2,2,0", row(1))
        Assert.Equal("３等,3,0,3", row(2))
        Assert.Contains("ハズレ 4 本", form.LB1.Text)
        ' 500 − 1 − 2 − 4 = 493 are left.
        Assert.Contains("残り 493 本 / 総本数 500 本", form.LB1.Text)
        form.Close()
        ' The name is put back so later tests see the factory names.
        TONMX(1) = "" : KanSet4()
    End Sub

End Class

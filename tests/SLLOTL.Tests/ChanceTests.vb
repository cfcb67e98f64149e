''' <summary>The user's chance table and the dry run of the remaining draws.</summary>
Public Class ChanceTests

    ''' <summary>
    ''' Builds a stock of ten draws: the given counts go to symbols 1 onward, the other symbols get
    ''' 0, and KAK_OUT1 takes the rest, so StockOf(1, 2, 3) leaves 10 − 6 = 4 misses.
    ''' </summary>
    Private Sub StockOf(ParamArray prizes As Long())
        File.Delete(AppPath("KANKYOUA.REC"))
        RndSetInit()
        For i As Integer = 0 To 15
            HONSUU(i) = If(i < prizes.Length, prizes(i), 0)
        Next
        ZENSUU = 10 : KAK_OUT1 = ZENSUU - prizes.Sum()
        RndDataInit()
    End Sub

    ''' <summary>
    ''' Runs the dry run on a fresh S_tr2 and returns its list lines: the per-symbol lines come
    ''' first and the miss line is index 8.
    ''' </summary>
    Private Function SimLines() As String()
        Dim form As New S_tr2()
        form.SimRun()
        SimLines = form.LST1.Items.Cast(Of String)().ToArray()
        form.Dispose()
    End Function

    <Fact>
    Public Sub TheDryRunDrawsTheWholeStockAndWritesNoFile()
        StockOf(1, 2, 3)
        Dim before As String = File.ReadAllText(AppPath("KAKURND1.REC")) & File.ReadAllText(AppPath("USRRND1.REC"))
        Dim lines As String() = SimLines()
        Assert.StartsWith("図柄1 : 1 本", lines(0))
        Assert.StartsWith("図柄2 : 2 本", lines(1))
        Assert.StartsWith("図柄3 : 3 本", lines(2))
        Assert.Equal("ハズレ : 4 本", lines(8))
        ' Each draw number 1 to 10 falls once, on a prize or (the rest) on a miss.
        Dim numbers = lines.Take(8).SelectMany(Function(l) l.Split({"本"}, StringSplitOptions.None)(1).Split({","c, " "c}, StringSplitOptions.RemoveEmptyEntries)).Select(Function(s) CInt(s)).ToList()
        ' The three prize symbols hold 1 + 2 + 3 = 6 draws, so six different numbers, while the
        ' miss line carries no numbers at all.
        Assert.Equal(6, numbers.Distinct().Count())
        Assert.True(numbers.All(Function(n) n >= 1 AndAlso n <= 10))
        ' The two files read before the run must read the same after it, and no prize may be
        ' counted in memory either.
        Assert.Equal(before, File.ReadAllText(AppPath("KAKURND1.REC")) & File.ReadAllText(AppPath("USRRND1.REC")))
        Assert.Equal(0L, ATASUU.Sum())
    End Sub

    <Fact>
    Public Sub TheDryRunGivesNoPrizeToASymbolAlreadyDrawnOutWhateverTheUserTableSays()
        StockOf(1, 2, 3)
        ' Symbol 1's single prize is marked drawn, leaving 9 of 10, while the stored user table
        ' gives it a chance of 1 and is switched on.
        ATASUU(0) = 1 : KAK_P1(0) = 0 : 残本数 = 9
        RndSetWrite()
        KAK_P2(0) = 1 : KaKuse1 = True
        UsrRndWrite()
        Dim lines As String() = SimLines()
        Assert.Equal("図柄1 : 0 本  ", lines(0))
        Assert.StartsWith("図柄2 : 2 本", lines(1))
        Assert.StartsWith("図柄3 : 3 本", lines(2))
        Assert.Equal("ハズレ : 4 本", lines(8))
    End Sub

    <Fact>
    Public Sub TheUserTableIsStoredAndRefusedOverOne()
        StockOf(1, 2, 3)
        Dim form As New S_rnd2()
        form.Show()
        form.LST1.SelectedIndex = 0 : form.NUM1.Value = 0.5D
        form.LST1.SelectedIndex = 1 : form.NUM1.Value = 0.7D
        Assert.Contains("1 を超えています", form.KakCheck())
        form.NUM1.Value = 0.2D
        form.CHK1.Checked = True
        Assert.Equal("", form.KakCheck())
        form.KakSet()
        form.Close()
        UsrRndInit()
        UsrRndRead()
        Assert.Equal(0.5F, KAK_P2(0))
        Assert.Equal(0.2F, KAK_P2(1))
        Assert.True(KaKuse1)
        ' The share the user table leaves is 1 − 0.5 − 0.2 = 0.3, compared to four decimal places.
        Assert.Equal(0.3F, KakDft1, 4)
        form = New S_rnd2()
        form.Show()
        Assert.True(form.CHK1.Checked)
        ' 0.1000 is symbol 1's stock chance, 1 of 10 draws, and 0.5000 is the user chance stored
        ' above.
        Assert.EndsWith("0.1000 / 0.5000", CStr(form.LST1.Items(0)))
        form.Close()
    End Sub

End Class

''' <summary>The draw log's list and the factory reset.</summary>
Public Class ToolTests

    <Fact>
    Public Sub TheLogListsTheRecordsTheDrawWroteAndSkipsEmptySlots()
        RndSetInit()
        ' Two draws already counted make the next one No.3, so the log's earlier slots stay empty
        ' and LogList must skip them.
        KAK_OUT2 = 2 : 残本数 = 498
        RndSetWrite()
        LogClr()
        Dim form As New S_tr1()
        Assert.Empty(form.LogList())
        KanRead1() : KanRead9()
        Drm_suu = 8 : アタリ表示 = False : ハズレ表示 = False : アタリ静止時間 = 0 : ハズレ静止時間 = 0
        音使用 = False : WakuUse = False : LogUse = True
        Dim draw As New Sltmain()
        CallPrivate(draw, "Data_cr")
        CallPrivate(draw, "DRM_Stop")
        ' Reads private fields of the draw screen; SD1 to SD3 are joined into the expected line as
        ' they are logged.
        Dim sd = Function(name As String) draw.GetType().GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(draw)
        ' Any WIN_NO over 16 is listed as 99.
        Dim expected As String = "No.3  結果 " & If(WIN_NO <= 16, CStr(WIN_NO), "99") & "  図柄 " & sd("SD1") & "-" & sd("SD2") & "-" & sd("SD3") & "  "
        draw.Dispose()
        Dim lines As List(Of String) = form.LogList()
        form.Dispose()
        Assert.Single(lines)
        Assert.StartsWith(expected, lines(0))
        ' The line ends in a two-digit date and time.
        Assert.Matches("\d\d/\d\d/\d\d \d\d:\d\d:\d\d$", lines(0))
    End Sub

    <Fact>
    Public Sub TheFactoryResetPutsBackEverySettingAndKeepsTheRegistration()
        KanriDataInit() : DemSet = "371647008100-6400000" : KanriWrite()
        ' The bytes are kept so the reset can be shown to leave KANRI.REC untouched.
        Dim kanri As Byte() = File.ReadAllBytes(AppPath("KANRI.REC"))
        KanRead4() : 見出文字 = "変えた見出し" : KanSet4()
        RndSetInit() : ZENSUU = 10 : RndSetWrite()
        KAK_P2(0) = 0.5 : KaKuse1 = True : UsrRndWrite()
        File.WriteAllText(LogFlName, "old log")
        ' Cleared first, so the true afterwards shows that FactoryReset set it.
        InitEndFLg = False
        Dim form As New S_tr5()
        form.FactoryReset()
        form.Dispose()
        Assert.True(InitEndFLg)
        KanRead4() : RndSetRead() : UsrRndRead()
        Assert.Equal("スロット抽選", 見出文字)
        Assert.Equal(500L, ZENSUU)
        Assert.False(KaKuse1)
        Assert.Equal(0L, New FileInfo(LogFlName).Length)
        Assert.Equal(kanri, File.ReadAllBytes(AppPath("KANRI.REC")))
        ' Left in place, this code (equal to DemSet) would send a later screen's KanriRead into
        ' wakuwaku2, which stops on uxux5 being Nothing.
        File.Delete(AppPath("KANRI.REC"))
    End Sub

End Class

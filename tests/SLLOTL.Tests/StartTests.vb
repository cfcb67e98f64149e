''' <summary>The start, the machine code, the management files and the settings.</summary>
Public Class StartTests

    <Fact>
    Public Sub FirstRunWritesItsFilesAndTheMenuReadsThemBack()
        ' With no .REC files left, KanriRead and EveRead must find a first run.
        ClearFiles()
        GamenHWChek()
        KanriRead()
        Assert.True(初回登録)
        EveRead()
        Assert.True(InitPlay)
        RndSetInit() : RndSetWrite() : UsrRndInit() : UsrRndWrite()
        KanriDataInit() : KanriWrite()
        KanriInit()
        For Each name As String In {"KANRI.REC", "KAKURND1.REC", "USRRND1.REC", "KANKYOU1.REC", "KANKYOUG.REC", "KANKYOUH.REC"}
            Assert.True(File.Exists(AppPath(name)), name)
        Next

        ' The next start, as the program makes it: the menu loads with no first-run step, in the
        ' trial mode.
        見出文字 = "" : 停止時間 = 0 : ZENSUU = 0 : uxux5 = ""
        ' Built as the program's start builds it; OnCreateMainForm is protected, so reflection
        ' calls it, and Run is never called, so no message loop starts.
        Dim app As New SLLOTL.My.MyApplication()
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        GetType(SLLOTL.My.MyApplication).GetMethod("OnCreateMainForm", flags).Invoke(app, Nothing)
        ' MainForm is protected as well.
        Dim menu As Sltmenu = CType(app.GetType().GetProperty("MainForm", flags).GetValue(app), Sltmenu)
        menu.Show()
        ' Lets queued work from showing the menu run before the checks.
        Application.DoEvents()
        Assert.False(初回登録)
        Assert.False(InitPlay)
        Assert.Equal("試用モード", menu.LB5.Text)
        Assert.Equal("すろろっとライト", menu.Text)
        ' These factory values come from the files written above, because the globals were cleared
        ' before the menu loaded.
        Assert.Equal(5.0F, 停止時間)
        Assert.Equal(500L, ZENSUU)
        menu.Close()
    End Sub

    <Fact>
    Public Sub SikiSetMakesTheTwentyCharacterCodeFromThisMachine()
        ' Cleared before Get_WMI runs, so the reading SikiSet uses is this test's own.
        WmiReadST = ""
        Get_WMI()
        Assert.True(SikiSet())
        Assert.Equal(20, Len(DemSet))
        Assert.Equal("-", Mid(DemSet, 13, 1))
        Assert.StartsWith("37", DemSet)
    End Sub

    <Fact>
    Public Sub KanriReadTurnsTheIdOnlyOnForThisMachinesCodeAndAGoodId()
        uxux5 = "32152187"
        DemSet = "371647008100-6400000"
        ' A wrong ID stored with this machine's code.
        IDST2 = "CBA" : IDST3 = "ABC" : IDST4 = "" : IDST1 = ""
        KanriWrite()
        ' Set true first, so the false after KanriRead shows that KanriRead cleared it.
        IDnum = True
        KanriRead()
        Assert.False(IDnum)
        Assert.False(初回登録)
        ' The stored wrong ID is kept as read, not swapped for the unregistered values.
        Assert.Equal("ABC", IDST3)
        ' The unregistered values under another machine's code.
        KanriDataInit()
        KanriWrite()
        ' Only the second character differs from the code just written, and that is enough for it
        ' to count as another machine.
        DemSet = "351647008100-6400000"
        IDnum = True
        KanriRead()
        Assert.False(IDnum)
        Assert.Equal("SLLOTLIGHT", IDST2)
        Assert.Equal("LS503688-1542122-152", IDST3)
    End Sub

    <Fact>
    Public Sub SettingsGroupsRoundTripAndFallBackToFactoryValues()
        File.Delete(AppPath("KANKYOU4.REC"))
        File.Delete(AppPath("KANKYOU2.REC"))
        KanRead4()
        ' With KANKYOU4.REC deleted, KanRead4 falls back to the factory start text.
        Assert.Equal("スタート", スタート文字)
        見出文字 = "新しい見出し" : TONMX(1) = "二等賞" : TONMX(17) = ""
        KanSet4()
        見出文字 = "" : TONMX(1) = ""
        KanRead4()
        Assert.Equal("新しい見出し", 見出文字)
        Assert.Equal("二等賞", TONMX(1))
        Assert.Equal("", TONMX(17))
        ' KanRead2 first fills the rest of group 2, so KanSet2 writes those values along with the
        ' three changed ones.
        KanRead2()
        抽選背景色 = ColorTranslator.ToWin32(Color.Red) : SBBOLD = False : SBFONT = "Noto Sans CJK JP"
        KanSet2()
        抽選背景色 = 0 : SBBOLD = True : SBFONT = ""
        KanRead2()
        Assert.Equal(Color.Red.ToArgb(), ColorTranslator.FromWin32(抽選背景色).ToArgb())
        Assert.False(SBBOLD)
        Assert.Equal("Noto Sans CJK JP", SBFONT)
    End Sub

    <Fact>
    Public Sub RndSetWriteAndTheDrawScreenAgreeOnKakurnd1()
        RndSetInit()
        ATASUU(2) = 1 : KAK_OUT2 = 4 : 残本数 = 495 : KAK_P1(0) = 0.25
        RndSetWrite()
        RndSetInit()
        Drm_suu = 8
        Dim draw As New Sltmain()
        CallPrivate(draw, "RndRelRead_MAIN")
        draw.Dispose()
        Assert.Equal(1L, ATASUU(2))
        Assert.Equal(4L, KAK_OUT2)
        ' 495 is RndSetInit's 500 less one prize and four misses.
        Assert.Equal(495L, 残本数)
        Assert.Equal(0.25F, KAK_P1(0))
        ' HONSUU(2) is never set here; its 3 is RndSetInit's value, carried through the file.
        Assert.Equal(3L, HONSUU(2))
        ' And the draw screen's write is what RndSetRead reads.
        KAK_OUT2 = 7
        draw = New Sltmain()
        CallPrivate(draw, "RndRelWrite_MAIN")
        draw.Dispose()
        KAK_OUT2 = 0
        RndSetRead()
        Assert.Equal(7L, KAK_OUT2)
    End Sub

    <Fact>
    Public Sub ASoundWithNoFileToPlayPlaysNothingAndTheProgramGoesOn()
        音使用 = True
        SndFile(3) = AppPath("none.wav")
        SndGO(3)
        SndFile(3) = ""
        SndGO(3)
        ' Passes if neither a missing file nor an empty name raises an error.
        SndSTP()
    End Sub

End Class

''' <summary>The reel from pictures, one draw's bookkeeping, the end of the stock.</summary>
Public Class DrawTests

    Private ReadOnly Colors() As Color = {Color.Red, Color.Lime, Color.Blue, Color.Yellow}

    ''' <summary>
    ''' Four single-colour 30×30 PNGs serve as symbols 1 to 4, so each reel cell can be told apart
    ''' by one pixel's colour.
    ''' </summary>
    Private Sub FourPictures()
        Drm_suu = 4
        For i As Integer = 0 To 3
            Using b As New Bitmap(30, 30)
                Using g As Graphics = Graphics.FromImage(b)
                    g.Clear(Colors(i))
                End Using
                DrmFile(i) = AppPath("sym" & i & ".png")
                b.Save(DrmFile(i), Imaging.ImageFormat.Png)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub TheReelHoldsTheSymbolsInOrderThenSymbolsOneAndTwoAgain()
        Dim form As New S_rnd3()
        FourPictures()
        DRM_W = 20 : DRM_H = 10
        ' ReelCheck returns "" when every slot holds a readable picture; ReelMake then writes
        ' drmwork.bmp, which is read back below.
        Assert.Equal("", form.ReelCheck())
        form.ReelMake()
        form.Dispose()
        Using reel As New Bitmap(New MemoryStream(File.ReadAllBytes(AppPath("drmwork.bmp"))))
            Assert.Equal(20, reel.Width)
            ' Each cell is DRM_H = 10 high; four symbols plus symbols 1 and 2 again make six
            ' cells, 6 × 10 = 60.
            Assert.Equal(60, reel.Height)
            For cell As Integer = 0 To 5
                ' Sampled at the middle of each cell; cells 4 and 5 give 4 Mod 4 = 0 and 5 Mod 4 =
                ' 1, red and lime again.
                Assert.Equal(Colors(cell Mod 4).ToArgb(), reel.GetPixel(10, cell * 10 + 5).ToArgb())
            Next
        End Using
    End Sub

    <Fact>
    Public Sub AnEmptySlotOrAFileThatIsNoPictureIsRefused()
        Dim form As New S_rnd3()
        FourPictures()
        DrmFile(2) = ""
        Assert.Contains("図柄3", form.ReelCheck())
        File.WriteAllText(AppPath("note.png"), "no picture")
        DrmFile(2) = AppPath("note.png")
        Assert.Contains("図柄3の画像が読めません", form.ReelCheck())
        form.Dispose()
    End Sub

    ''' <summary>The draw screen's own settings for a draw that shows no dialog.</summary>
    Private Function QuietDraw() As Sltmain
        ' Loads groups 1 and 9, then turns off the result dialogs, pauses, sound and frame so one
        ' draw runs straight through, with the log on.
        KanRead1() : KanRead9()
        Drm_suu = 8 : KEY説明 = True : アタリ表示 = False : ハズレ表示 = False : 終了表示 = True
        アタリ静止時間 = 0 : ハズレ静止時間 = 0 : 音使用 = False : WakuUse = False : LogUse = True
        Return New Sltmain()
    End Function

    <Fact>
    Public Sub OneDrawIsCountedInKakurnd1AndLogged()
        RndSetInit() : RndSetWrite()
        UsrRndInit()
        File.Delete(LogFlName)
        Dim draw As Sltmain = QuietDraw()
        CallPrivate(draw, "Data_cr")
        CallPrivate(draw, "DRM_Stop")
        draw.Dispose()
        RndSetRead()
        ' Exactly one draw was counted, either as a prize in ATASUU or as a miss in KAK_OUT2, and
        ' RndSetInit's 500 drop to 499.
        Assert.Equal(1L, ATASUU.Sum() + KAK_OUT2)
        Assert.Equal(499L, 残本数)
        Dim rec As New RTDATA
        FileOpen(1, LogFlName, OpenMode.Random, , , Len(rec))
        FileGet(1, rec, 1)
        FileClose(1)
        Assert.Equal("1", rec.DRX1)
        ' A miss is logged with result "99" while WIN_NO holds 18; a prize logs its own WIN_NO,
        ' and then DR3 equals DR5.
        If KAK_OUT2 = 1 Then
            Assert.Equal("99", rec.DR2.Trim())
            Assert.Equal(18, WIN_NO)
        Else
            Assert.Equal(CStr(WIN_NO), rec.DR2.Trim())
            Assert.Equal(rec.DR3, rec.DR5)
        End If
    End Sub

    <Fact>
    Public Sub AStartAfterTheLastDrawEndsOnTheEndScreenAndDrawsNothing()
        RndSetInit()
        ' Ten draws, all of them misses already drawn and nothing left, so the start must end the
        ' stock without drawing.
        ZENSUU = 10 : KAK_OUT1 = 0 : KAK_OUT2 = 10 : 残本数 = 0
        For i As Integer = 0 To 15
            HONSUU(i) = 0 : KAK_P1(i) = 0
        Next
        RndSetWrite()
        Dim draw As Sltmain = QuietDraw()
        ' Data_cr only returns once the forms it shows are closed, so this timer ticks on the UI
        ' thread while Data_cr waits, closes every form but the draw screen and keeps the end
        ' screen's text.
        Dim closer As New Timer With {.Interval = 200}
        Dim hint As String = ""
        Dim others As Integer = 0
        AddHandler closer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                        ' A message box in place of, or over, the end screen is closed too.
                                        If TypeOf f Is SltHyo Then
                                            hint = DirectCast(f, SltHyo).LB2.Text
                                        ElseIf f IsNot draw Then
                                            others += 1
                                        End If
                                        If f IsNot draw Then f.Close()
                                    Next
                                End Sub
        closer.Start()
        CallPrivate(draw, "Data_cr")
        closer.Stop()
        Assert.EndsWith("戻る！", hint)
        ' No message box besides the end screen may have appeared.
        Assert.Equal(0, others)
        Assert.Equal(99, WIN_NO)
        Assert.True(CBool(draw.GetType().GetField("HonEnd", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(draw)))
        RndSetRead()
        ' KAK_OUT2 is still 10 in the stored file, so no draw was added.
        Assert.Equal(10L, KAK_OUT2)
        draw.Dispose()
    End Sub

End Class

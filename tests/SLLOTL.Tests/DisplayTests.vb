''' <summary>The settings screens of 設定２ store their groups, and their two refusals.</summary>
Public Class DisplayTests

    <Fact>
    Public Sub TextsAreStoredAndAStopTextLikeAnotherStateIsRefused()
        File.Delete(AppPath("KANKYOU4.REC"))
        Dim form As New S_sp1()
        form.Show()
        form.TXT1.Text = "大抽選会"
        form.LST1.SelectedIndex = 1
        form.TXT7.Text = "二等賞"
        ' Copying TXT2 into TXT3 makes the stop text equal another state's text, which TxtCheck
        ' refuses.
        form.TXT3.Text = form.TXT2.Text
        Assert.Contains("ストップの表示", form.TxtCheck())
        form.TXT3.Text = "止めて"
        Assert.Equal("", form.TxtCheck())
        form.TxtSet()
        form.Close()
        見出文字 = "" : TONMX(1) = "" : ストップ文字 = ""
        KanRead4()
        Assert.Equal("大抽選会", 見出文字)
        Assert.Equal("止めて", ストップ文字)
        Assert.Equal("二等賞", TONMX(1))
        ' Slot 0 was never edited, so its name stays empty; only the selected slot 1 took TXT7.
        Assert.Equal("", TONMX(0))
        File.Delete(AppPath("KANKYOU4.REC"))
    End Sub

    <Fact>
    Public Sub APictureIsStoredAndAFileThatIsNoPictureIsRefused()
        File.Delete(AppPath("KANKYOU5.REC"))
        Dim pic As String = AppPath("miss.png")
        ' A real 8×8 PNG beside a text file with the same extension, so only reading the picture
        ' can tell them apart.
        Using b As New Bitmap(8, 8)
            b.Save(pic, Imaging.ImageFormat.Png)
        End Using
        File.WriteAllText(AppPath("note.png"), "no picture")
        Dim form As New S_sp2()
        form.Show()
        form.LST1.SelectedIndex = 17
        Assert.Contains("画像として読めない", form.GamSel(AppPath("note.png")))
        Assert.Equal("", form.GamSel(pic))
        form.GamSet()
        form.Close()
        AtaGam(17) = "" : AtaGamUse(17) = False
        KanRead5()
        Assert.Equal(pic, AtaGam(17))
        Assert.True(AtaGamUse(17))
        ' Only the slot that was selected when the picture was chosen, 17, is switched on.
        Assert.False(AtaGamUse(16))
        File.Delete(AppPath("KANKYOU5.REC"))
    End Sub

    <Fact>
    Public Sub TheSoundOfAnEventIsStored()
        File.Delete(AppPath("KANKYOU6.REC"))
        Dim form As New S_sp3()
        form.Show()
        form.LST1.SelectedIndex = 3
        ' This test never creates miss.wav, so the path is stored without the file existing.
        form.SndSel(AppPath("miss.wav"))
        form.SndSet()
        form.Close()
        SndFile(3) = ""
        KanRead6()
        Assert.Equal(AppPath("miss.wav"), SndFile(3))
        Assert.Equal("", SndFile(4))
        File.Delete(AppPath("KANKYOU6.REC"))
    End Sub

    <Fact>
    Public Sub EffectsAreStoredAndSharesOverAHundredAreRefused()
        File.Delete(AppPath("KANKYOU9.REC"))
        Dim form As New S_sp6()
        form.Show()
        form.NUM1.Value = 12
        form.NUM5.Value = 100
        form.NUM6.Value = 90
        Assert.Contains("当たりの演出", form.EffCheck())
        form.NUM6.Value = 30
        ' The miss shares 80 + 30 = 110 pass a hundred, so EffCheck refuses them.
        form.NUM11.Value = 80 : form.NUM12.Value = 30
        Assert.Contains("ハズレの演出", form.EffCheck())
        ' With NUM13 at 0 the miss shares set here sum to 80 + 20 = 100, which is accepted.
        form.NUM12.Value = 20 : form.NUM13.Value = 0
        Assert.Equal("", form.EffCheck())
        form.EffSet()
        form.Close()
        WakuW = 0 : 特殊リーチ = 0 : SpKakuRL(0) = 0 : SpKakuRL(6) = 0
        KanRead9()
        Assert.Equal(12, WakuW)
        Assert.Equal(100, 特殊リーチ)
        Assert.Equal(30, SpKakuRL(0))
        ' NUM6 lands in SpKakuRL(0), and NUM11 and NUM12 land in SpKakuRL(6) and SpKakuRL(7).
        Assert.Equal(80, SpKakuRL(6))
        Assert.Equal(20, SpKakuRL(7))
        File.Delete(AppPath("KANKYOU9.REC"))
    End Sub

End Class

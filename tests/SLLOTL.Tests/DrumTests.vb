''' <summary>The drum size and speed screens, read back by the draw screen.</summary>
Public Class DrumTests

    ''' <summary>
    ''' Reads a private instance field by name; a wrong name leaves GetField with Nothing, and the
    ''' call then fails with a NullReferenceException.
    ''' </summary>
    Private Function Field(form As Object, name As String) As Object
        Return form.GetType().GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(form)
    End Function

    <Fact>
    Public Sub SizeAndSpeedStoredByTheirScreensAreWhatTheDrawScreenLoads()
        GamenHWChek()
        RndSetInit() : RndSetWrite()
        File.Delete(AppPath("KANKYOUG.REC")) : File.Delete(AppPath("KANKYOUH.REC"))
        KanRead1() : マウス使用 = True : MsAreLmt = False : KanSet1()
        Dim size As New S_sp9()
        size.Show()
        size.OPA2.Checked = True
        size.NUM1.Value = 200
        CallPrivate(size, "up_data")
        ' up_data copies the screen into the shared values and only then does KanSetG write them,
        ' so the order matters.
        KanSetG()
        ' A size stored on a larger screen opens at this screen's maximum.
        DrmSizeValue = 5000
        CallPrivate(size, "DL_DATA")
        Assert.Equal(size.NUM1.Maximum, size.NUM1.Value)
        size.Close()
        Dim speed As New S_spa()
        speed.Show()
        speed.NUN4.Value = 40D
        speed.SpaSet()
        speed.Close()
        ' The draw screen takes its drum height from this picture, 2000, as Drmg0's height shows
        ' below.
        Using reel As New Bitmap(200, 2000)
            reel.Save(AppPath("drmwork.bmp"), Imaging.ImageFormat.Bmp)
        End Using
        ' Cleared so the draw screen's sizes and speed can only come from the stored groups.
        DRM_W = 0 : DRM_H = 0 : 最高速度1 = 0
        Dim draw As New Sltmain()
        draw.Show()
        Assert.Equal(601, draw.PicBack.Width)
        Assert.Equal(300, draw.PicBack.Height)
        Assert.Equal(2000, draw.Drmg0.Height)
        Assert.Equal(50, CInt(Field(draw, "TopSpeed1")))
        draw.Close()
    End Sub

    <Fact>
    Public Sub TheSpeedScreenStoresTheLevelItMeasuredInGroupH()
        File.Delete(AppPath("KANKYOUH.REC"))
        DrmTstMode = 1 : アタリ静止時間 = 0 : WakuUse = False
        Dim measure As New SltDrmSp()
        ' Level 3 is set as the level being measured, with wait 9 and top speed 28, and RollOk is
        ' set as after a good run, so DRM_Stop stores it in group H.
        measure.GetType().GetField("RollLV", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(measure, CShort(3))
        CType(Field(measure, "RollWait"), Short())(3) = 9
        CType(Field(measure, "TopSp"), Short())(3) = 28
        measure.GetType().GetField("RollOk", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(measure, True)
        CallPrivate(measure, "DRM_Stop")
        回転間隔1 = 0 : 最高速度3 = 0
        KanReadH()
        ' The stored values are the measured ones and two steps up: 28 × 1.15 = 32.2 and 28 × 1.3
        ' = 36.4, while 9 gives 10.35 and 11.7, rounded to 10 and 12.
        Assert.Equal({9, 10, 12}, {回転間隔1, 回転間隔2, 回転間隔3})
        Assert.Equal(28.0F, 最高速度1)
        Assert.Equal(32.2F, 最高速度2, 3)
        Assert.Equal(36.4F, 最高速度3, 3)
        File.Delete(AppPath("KANKYOUH.REC"))
    End Sub

    <Fact>
    Public Sub AutoSettingMeasuresAgainOnTheOpenScreenAfterALevelChange()
        RndSetInit() : RndSetWrite()
        File.Delete(AppPath("KANKYOUH.REC"))
        Using reel As New Bitmap(100, 1000)
            reel.Save(AppPath("drmwork.bmp"), Imaging.ImageFormat.Bmp)
        End Using
        DrmTstMode = 1
        Dim measure As New SltDrmSp()
        ' Set by the timer to whether the screen was still open when its second run began.
        Dim openAtRun2 As Boolean
        Dim watch As New Timer() With {.Interval = 20}
        ' The second run is stopped as Escape stops it, so no message is left waiting.
        AddHandler watch.Tick, Sub()
                                   ' Does nothing until RollChkCnt reaches 2.
                                   If CShort(Field(measure, "RollChkCnt")) < 2 Then Exit Sub
                                   watch.Stop()
                                   openAtRun2 = Not measure.IsDisposed
                                   measure.GetType().GetField("FcEnd", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(measure, True)
                               End Sub
        watch.Start()
        measure.Show()
        ' A first run this slow is out of band, so the level changes and another run follows.
        CType(Field(measure, "RollWait"), Short())(5) = 60
        ' DoEvents keeps the form and the 20 ms timer running on this thread; the 60-second
        ' deadline keeps a run that never ends from hanging the test.
        Dim deadline As Date = Now.AddSeconds(60)
        Do While Not measure.IsDisposed AndAlso Now < deadline
            Application.DoEvents() : Threading.Thread.Sleep(10)
        Loop
        watch.Dispose()
        Assert.True(openAtRun2)
        Assert.True(measure.IsDisposed)
        ' Stopped before the changed level was measured, so no level is stored.
        Assert.False(File.Exists(AppPath("KANKYOUH.REC")))
        File.Delete(AppPath("KANKYOUH.REC"))
    End Sub

End Class

''' <summary>The settings screens of 設定１ store their groups.</summary>
Public Class SettingsTests

    <Fact>
    Public Sub MotionSettingsAreStored()
        File.Delete(AppPath("KANKYOU1.REC"))
        Dim form As New S_rnd4()
        form.Show()
        form.NUM1.Value = 3D
        form.CHK1.Checked = False
        form.CMB1.SelectedIndex = 1
        form.CMB2.SelectedIndex = 2
        form.DosaSet()
        form.Close()
        停止時間 = 0 : ストップ使用 = True : StartLock = 0 : StBack = 0
        KanRead1()
        Assert.Equal(3.0F, 停止時間)
        Assert.False(ストップ使用)
        Assert.Equal(1, StartLock)
        Assert.Equal(2, StBack)
        ' リーチ時間 is never set here, yet it reads back 3, the value given to NUM1 for the stop time.
        Assert.Equal(3.0F, リーチ時間)
        File.Delete(AppPath("KANKYOU1.REC"))
    End Sub

    <Fact>
    Public Sub ScreenColoursFontsAndSwitchesAreStored()
        File.Delete(AppPath("KANKYOU2.REC"))
        Dim form As New S_rnd5()
        form.Show()
        form.ColSet(0, Color.Red)
        form.CMB1.SelectedItem = form.CMB1.Items(form.CMB1.Items.Count - 1)
        Dim family As String = CStr(form.CMB1.SelectedItem)
        form.CHK3.Checked = True
        form.CHK9.Checked = False
        form.GamenSet()
        form.Close()
        抽選背景色 = 0 : SBFONT = "" : 見出BOLD = False : KEY説明 = True
        KanRead2()
        ' 抽選背景色 holds a Win32 colour value, so it goes through FromWin32 before its ARGB is
        ' compared with red.
        Assert.Equal(Color.Red.ToArgb(), ColorTranslator.FromWin32(抽選背景色).ToArgb())
        Assert.Equal(family, SBFONT)
        Assert.True(見出BOLD)
        Assert.False(KEY説明)
        ' The frame colour was not changed on the screen, so its white &HFFFFFF is what is stored.
        Assert.Equal(&HFFFFFF, ドラム枠色)
        File.Delete(AppPath("KANKYOU2.REC"))
    End Sub

    <Fact>
    Public Sub TheSoundSwitchIsStored()
        File.Delete(AppPath("KANKYOU3.REC"))
        Dim form As New S_rnd6()
        form.Show()
        form.CHK1.Checked = True
        ' Storing goes through KanSet3 itself, not the screen, so the check box must already have
        ' put its value into 音使用.
        KanSet3()
        form.Close()
        音使用 = False
        KanRead3()
        Assert.True(音使用)
        File.Delete(AppPath("KANKYOU3.REC"))
    End Sub

End Class

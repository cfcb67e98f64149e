Imports System.IO

''' <summary>
''' The settings, one group per settings screen, each in its file KANKYOU?.REC beside KANRI.REC.
''' KanReadN puts the factory values first and then reads the file where there is one; KanSetN
''' writes the group. 1 動作, 2 画面, 3 サウンド, 4 表示テキスト, 5 表示画像, 6 当落音, 9 効果,
''' A ドラム画像, B 抽選ログ, G ドラムサイズ, H ドラムスピード.
''' </summary>
Module A_kankyou

    ''' <summary>
    ''' File number of the group file that KanFile has open, shared with KanVal so that the field
    ''' lists need no parameter; it means something only while KanFile is running.
    ''' </summary>
    Private KanFno As Integer
    ''' <summary>
    ''' Tells KanVal which way the open call goes. Because of this, one field list (KanValN) serves
    ''' both the read and the write, so the order of values in a file always matches the order it is
    ''' read back in.
    ''' </summary>
    Private KanWriting As Boolean

    ''' <summary>
    ''' Writes or reads one value at the shared file number. The variable is passed ByRef as Object,
    ''' so the value Input reads is converted back into the caller's own variable or array element
    ''' on return.
    ''' </summary>
    Private Sub KanVal(ByRef value As Object)
        If KanWriting Then
            WriteLine(KanFno, value)
        Else
            Input(KanFno, value)
        End If
    End Sub

    Private Sub KanFile(grp As String, writing As Boolean, fields As Action)
        ' The file lies in the program's folder and is named from the group letter, e.g. group "A"
        ' gives KANKYOUA.REC.
        Dim name As String = Path.Combine(My.Application.Info.DirectoryPath, "KANKYOU" & grp & ".REC")
        ' When reading and the file is missing, the values KanDefN set stay as they are; when
        ' writing, the file is created.
        If Not writing AndAlso Not File.Exists(name) Then Exit Sub
        KanFno = FreeFile()
        KanWriting = writing
        ' Output mode empties an existing file, so each KanSetN writes the whole group again.
        FileOpen(KanFno, name, If(writing, OpenMode.Output, OpenMode.Input))
        ' If Input fails partway, for example on a file with fewer values than the list, the
        ' values read so far stay, the rest keep their factory values, and the error goes on to
        ' the caller; Finally still closes the file.
        Try
            fields()
        Finally
            FileClose(KanFno)
        End Try
    End Sub

    ''' <summary>Every group back to its factory values, and written.</summary>
    Public Sub KanAllInit()
        ' Each group has its own file, so the order of these pairs does not matter. KanDefG
        ' measures the screen itself if GAM_W is still 0.
        KanDef1() : KanSet1()
        KanDef2() : KanSet2()
        KanDef3() : KanSet3()
        KanDef4() : KanSet4()
        KanDef5() : KanSet5()
        KanDef6() : KanSet6()
        KanDef9() : KanSet9()
        KanDefA() : KanSetA()
        KanDefB() : KanSetB()
        KanDefG() : KanSetG()
        KanDefH() : KanSetH()
    End Sub

    '----- 1 動作
    Private Sub KanDef1()
        停止時間 = 5 : リーチ時間 = 3 : リーチ確率 = 30 : 動作間隔 = 10
        アタリ静止時間 = 2 : ハズレ静止時間 = 1 : ReachCut = 17 : RollSyu = 1
        ストップ使用 = True : StartLock = 0 : マウス使用 = True : StBack = 0
        MsAreLmt = False : 本数表示 = True
    End Sub
    ''' <summary>
    ''' The order of the values in this list is the layout of KANKYOU1.REC; every KanValN works the
    ''' same way for its own file.
    ''' </summary>
    Private Sub KanVal1()
        KanVal(停止時間) : KanVal(リーチ時間) : KanVal(リーチ確率) : KanVal(動作間隔)
        KanVal(アタリ静止時間) : KanVal(ハズレ静止時間) : KanVal(ReachCut) : KanVal(RollSyu)
        KanVal(ストップ使用) : KanVal(StartLock) : KanVal(マウス使用) : KanVal(StBack)
        KanVal(MsAreLmt) : KanVal(本数表示)
    End Sub
    Public Sub KanRead1()
        ' The factory values come first, so that a missing file or a short one leaves defaults in
        ' every field it does not hold.
        KanDef1() : KanFile("1", False, AddressOf KanVal1)
    End Sub
    Public Sub KanSet1()
        ' Writes the current shared values as they are; no factory values are set first.
        KanFile("1", True, AddressOf KanVal1)
    End Sub

    '----- 2 画面 (Win32 colour numbers: red + 256 * green + 65536 * blue)
    Private Sub KanDef2()
        抽選背景色 = &H400000 : ドラム枠色 = &HFFFFFF : 停止枠色 = &HFFFF
        見出文字色 = &HFFFF : 見出背景色 = &H800000
        スタート文字色 = &HFFFFFF : スタート背景色 = &H8000
        ストップ文字色 = &HFFFFFF : ストップ背景色 = &HC0
        加速文字色 = &HFFFFFF : 加速背景色 = &H80FF
        減速文字色 = &HFFFFFF : 減速背景色 = &H800080
        停止文字色 = &HFFFFFF : 停止背景色 = &H404040
        アタリ文字色 = &HFF : アタリ背景色 = &HC0FFFF
        ハズレ文字色 = &HFFFFFF : ハズレ背景色 = &H606060
        SBFONT = "MS UI Gothic" : アタリFONT = "MS UI Gothic" : ハズレFONT = "MS UI Gothic"
        SBBOLD = True : SBITALIC = False : 見出BOLD = True : 見出ITALIC = False
        アタリBOLD = True : アタリITALIC = False : ハズレBOLD = False : ハズレITALIC = False
        KEY説明 = True : アタリ表示 = True : ハズレ表示 = True : 終了表示 = True
    End Sub
    Private Sub KanVal2()
        KanVal(抽選背景色) : KanVal(ドラム枠色) : KanVal(停止枠色) : KanVal(見出文字色) : KanVal(見出背景色)
        KanVal(スタート文字色) : KanVal(スタート背景色) : KanVal(ストップ文字色) : KanVal(ストップ背景色)
        KanVal(加速文字色) : KanVal(加速背景色) : KanVal(減速文字色) : KanVal(減速背景色)
        KanVal(停止文字色) : KanVal(停止背景色) : KanVal(アタリ文字色) : KanVal(アタリ背景色)
        KanVal(ハズレ文字色) : KanVal(ハズレ背景色)
        KanVal(SBFONT) : KanVal(アタリFONT) : KanVal(ハズレFONT)
        KanVal(SBBOLD) : KanVal(SBITALIC) : KanVal(見出BOLD) : KanVal(見出ITALIC)
        KanVal(アタリBOLD) : KanVal(アタリITALIC) : KanVal(ハズレBOLD) : KanVal(ハズレITALIC)
        KanVal(KEY説明) : KanVal(アタリ表示) : KanVal(ハズレ表示) : KanVal(終了表示)
    End Sub
    Public Sub KanRead2()
        KanDef2() : KanFile("2", False, AddressOf KanVal2)
    End Sub
    Public Sub KanSet2()
        KanFile("2", True, AddressOf KanVal2)
    End Sub

    '----- 3 サウンド
    Private Sub KanDef3()
        音使用 = False
    End Sub
    Private Sub KanVal3()
        KanVal(音使用)
    End Sub
    Public Sub KanRead3()
        KanDef3() : KanFile("3", False, AddressOf KanVal3)
    End Sub
    Public Sub KanSet3()
        KanFile("3", True, AddressOf KanVal3)
    End Sub

    '----- 4 表示テキスト
    Private Sub KanDef4()
        見出文字 = "スロット抽選" : スタート文字 = "スタート" : ストップ文字 = "ストップ"
        加速文字 = "加速" : 減速文字 = "減速" : 停止文字 = "停止"
        ' There are 18 captions: the 16 symbols and then the two misses, counted as WinName counts
        ' them.
        For i As Integer = 0 To 17
            TONMX(i) = ""
        Next
    End Sub
    Private Sub KanVal4()
        KanVal(見出文字) : KanVal(スタート文字) : KanVal(ストップ文字)
        KanVal(加速文字) : KanVal(減速文字) : KanVal(停止文字)
        For i As Integer = 0 To 17
            KanVal(TONMX(i))
        Next
    End Sub
    Public Sub KanRead4()
        KanDef4() : KanFile("4", False, AddressOf KanVal4)
    End Sub
    Public Sub KanSet4()
        KanFile("4", True, AddressOf KanVal4)
    End Sub

    '----- 5 表示画像
    Private Sub KanDef5()
        ' One picture and one on/off flag for each of the same 18 results as TONMX.
        For i As Integer = 0 To 17
            AtaGam(i) = "" : AtaGamUse(i) = False
        Next
    End Sub
    Private Sub KanVal5()
        For i As Integer = 0 To 17
            KanVal(AtaGam(i)) : KanVal(AtaGamUse(i))
        Next
    End Sub
    Public Sub KanRead5()
        KanDef5() : KanFile("5", False, AddressOf KanVal5)
    End Sub
    Public Sub KanSet5()
        KanFile("5", True, AddressOf KanVal5)
    End Sub

    '----- 6 当落音
    Private Sub KanDef6()
        ' One file for each of the six events that SndGO plays.
        For i As Integer = 0 To 5
            SndFile(i) = ""
        Next
    End Sub
    Private Sub KanVal6()
        For i As Integer = 0 To 5
            KanVal(SndFile(i))
        Next
    End Sub
    Public Sub KanRead6()
        KanDef6() : KanFile("6", False, AddressOf KanVal6)
    End Sub
    Public Sub KanSet6()
        KanFile("6", True, AddressOf KanVal6)
    End Sub

    '----- 9 効果
    Private Sub KanDef9()
        ' Nine colours, one for each WakuCol slot from 0 to 8.
        Dim cols() As Integer = {&HFFFFFF, &HFFFF00, &HFF0000, &HFF, &HFFFF, &HFF, &HFFFF, &HFF00FF, &HFFFF00}
        WakuUse = True : WakuW = 8 : WakuInt1 = 10 : WakuInt2 = 5 : WakuInt3 = 5 : 特殊リーチ = 20
        For i As Integer = 0 To 8
            WakuCol(i) = cols(i)
            ' Slots 0 to 4 get 15, slot 5 gets 0 and slots 6 to 8 get 25.
            SpKakuRL(i) = If(i <= 4, 15, If(i >= 6, 25, 0))
        Next
    End Sub
    Private Sub KanVal9()
        KanVal(WakuUse) : KanVal(WakuW) : KanVal(WakuInt1) : KanVal(WakuInt2) : KanVal(WakuInt3)
        KanVal(特殊リーチ)
        For i As Integer = 0 To 8
            KanVal(WakuCol(i)) : KanVal(SpKakuRL(i))
        Next
    End Sub
    Public Sub KanRead9()
        KanDef9() : KanFile("9", False, AddressOf KanVal9)
    End Sub
    Public Sub KanSet9()
        KanFile("9", True, AddressOf KanVal9)
    End Sub

    '----- A ドラム画像
    Private Sub KanDefA()
        ' Eight symbols by default; DrmFile has room for 16.
        Drm_suu = 8
        For i As Integer = 0 To 15
            DrmFile(i) = ""
        Next
    End Sub
    Private Sub KanValA()
        KanVal(Drm_suu)
        For i As Integer = 0 To 15
            KanVal(DrmFile(i))
        Next
    End Sub
    Public Sub KanReadA()
        KanDefA() : KanFile("A", False, AddressOf KanValA)
    End Sub
    Public Sub KanSetA()
        KanFile("A", True, AddressOf KanValA)
    End Sub

    '----- B 抽選ログ
    Private Sub KanDefB()
        LogUse = True
    End Sub
    Private Sub KanValB()
        KanVal(LogUse)
    End Sub
    Public Sub KanReadB()
        KanDefB() : KanFile("B", False, AddressOf KanValB)
    End Sub
    Public Sub KanSetB()
        KanFile("B", True, AddressOf KanValB)
    End Sub

    '----- G ドラムサイズ: fitted to this screen as S_sp9's automatic choice fits it
    Private Sub KanDefG()
        ' GAM_W is still 0 when the screen has not been measured yet.
        If GAM_W = 0 Then GamenHWChek()
        ' The cell is the smaller of a quarter of the width and 0.4 of the height, e.g. on
        ' 1920×1080, 480 and 432 give 432.
        DRM_W = Math.Min(Int(GAM_W / 4), Int(0.4 * GAM_H))
        DRM_H = DRM_W
        DrmSizeA = True : DrmSizeValue = DRM_W : DrmPlaceA = True
        ' Centres three cells across the screen, e.g. (1920 − 3 × 432) / 2 = 312.
        DrmPlaceX = Convert.ToInt32((GAM_W - 3 * DRM_W) / 2)
        ' Centres a block one and a half cells high, e.g. (1080 − 648) / 2 = 216.
        DrmPlaceY = Convert.ToInt32((GAM_H - (3 * DRM_W) / 2) / 2)
        表題表示 = True : 状態表示 = True
    End Sub
    Private Sub KanValG()
        ' DRM_W and DRM_H are stored too, so KanReadG brings back the stored size in place of the
        ' one just fitted to this screen.
        KanVal(DrmSizeA) : KanVal(DrmSizeValue) : KanVal(DrmPlaceA) : KanVal(DrmPlaceX) : KanVal(DrmPlaceY)
        KanVal(表題表示) : KanVal(状態表示) : KanVal(DRM_W) : KanVal(DRM_H)
    End Sub
    Public Sub KanReadG()
        KanDefG() : KanFile("G", False, AddressOf KanValG)
    End Sub
    Public Sub KanSetG()
        KanFile("G", True, AddressOf KanValG)
    End Sub

    '----- H ドラムスピード
    Private Sub KanDefH()
        回転間隔1 = 13 : 回転間隔2 = 14 : 回転間隔3 = 16
        最高速度1 = 36 : 最高速度2 = 41.4 : 最高速度3 = 46.8
        加速度 = 1 : 減速度 = 1
    End Sub
    Private Sub KanValH()
        ' Three spin intervals and three top speeds, one pair for each reel.
        KanVal(回転間隔1) : KanVal(回転間隔2) : KanVal(回転間隔3)
        KanVal(最高速度1) : KanVal(最高速度2) : KanVal(最高速度3) : KanVal(加速度) : KanVal(減速度)
    End Sub
    Public Sub KanReadH()
        KanDefH() : KanFile("H", False, AddressOf KanValH)
    End Sub
    Public Sub KanSetH()
        KanFile("H", True, AddressOf KanValH)
    End Sub

End Module

Imports System.IO

''' <summary>
''' The state every screen shares, and the management of the files the program keeps in its
''' folder: KANRI.REC (the ID registration), KAKURND1.REC (the draw data) and USRRND1.REC (the
''' user's chance table).
''' </summary>
Module A_main

    '画面とドラム
    Public GAM_W As Integer                 '画面幅
    Public GAM_H As Integer                 '画面高さ
    Public DRM_W As Integer                 'ドラム１コマの幅
    Public DRM_H As Integer                 'ドラム１コマの高さ
    Public Drm_suu As Integer               'ドラムの図柄数
    Public DrmSizeA As Boolean              'ドラムサイズ自動
    Public DrmSizeValue As Integer          'ドラムサイズ
    Public DrmPlaceA As Boolean             'ドラム位置自動
    Public DrmPlaceX As Integer
    Public DrmPlaceY As Integer
    Public DrmSizeCHG As Boolean            'ドラムサイズ変更（リール再作成）
    Public DrmTstMode As Integer            'ドラムスピード 0,1=自動設定 2,3=テスト
    Public DrmFile(15) As String            'ドラム図柄の画像ファイル
    Public WIN_NO As Integer                '結果 1-16 当たり 17 リーチはずれ 18 はずれ 99 終了

    'ID登録
    Public IDnum As Boolean                 'ID登録済み
    Public IDST1, IDST2, IDST3, IDST4 As String
    Public DemSet As String                 '識別コード
    Public WmiReadST As String              '読めなかったWMI
    Public VolSndNam As String
    Public VolCtlNam As String
    Public InitPlay As Boolean              '抽選データなし
    Public InitEndFLg As Boolean            '初期化後の終了
    Public 初回登録 As Boolean
    Public LogUse As Boolean
    Public LogFlName As String = Path.Combine(My.Application.Info.DirectoryPath, "SLLOTLOG.REC")

    '抽選データ
    Public ZENSUU As Long                   '総本数
    Public HONSUU(15) As Long               '図柄ごとの本数
    Public ATASUU(15) As Long               '図柄ごとの当たり数
    Public KAK_P1(15) As Single             '図柄ごとの確率
    Public KAK_P2(15) As Single             'ユーザー確率
    Public KAK_OUT1 As Long                 'はずれ本数
    Public KAK_OUT2 As Long                 'はずれ数
    Public KAK_OUT3 As Single               'はずれ確率
    Public KaKuse1 As Boolean               'ユーザー確率を使う
    Public KakDft1 As Single                'ユーザー確率のはずれ確率
    Public 残本数 As Long

    '動作
    Public 停止時間, リーチ時間, アタリ静止時間, ハズレ静止時間 As Single
    Public リーチ確率, 動作間隔, ReachCut, RollSyu, StartLock, StBack As Integer
    Public ストップ使用, マウス使用, MsAreLmt, 本数表示 As Boolean
    Public 回転間隔1, 回転間隔2, 回転間隔3 As Integer
    Public 最高速度1, 最高速度2, 最高速度3, 加速度, 減速度 As Single

    '画面
    Public 抽選背景色, ドラム枠色, 停止枠色, 見出文字色, 見出背景色 As Integer
    Public スタート文字色, スタート背景色, ストップ文字色, ストップ背景色 As Integer
    Public 加速文字色, 加速背景色, 減速文字色, 減速背景色, 停止文字色, 停止背景色 As Integer
    Public アタリ文字色, アタリ背景色, ハズレ文字色, ハズレ背景色 As Integer
    Public SBFONT, アタリFONT, ハズレFONT As String
    Public SBBOLD, SBITALIC, 見出BOLD, 見出ITALIC, アタリBOLD, アタリITALIC, ハズレBOLD, ハズレITALIC As Boolean
    Public KEY説明, 表題表示, 状態表示, アタリ表示, ハズレ表示, 終了表示 As Boolean

    '表示テキスト・画像・音・効果
    Public 見出文字, スタート文字, ストップ文字, 加速文字, 減速文字, 停止文字 As String
    Public TONMX(17) As String
    Public AtaGam(17) As String
    Public AtaGamUse(17) As Boolean
    Public 音使用 As Boolean
    Public SndFile(5) As String             'SndGO 0 回転 1 停止 2 リーチ 3 はずれ 4 当たり 5 図柄1の当たり
    Public WakuUse As Boolean
    Public WakuW, WakuInt1, WakuInt2, WakuInt3, 特殊リーチ As Integer
    Public WakuCol(8) As Integer
    Public SpKakuRL(8) As Integer

    ''' <summary>The name of result n (0-based as TONMX and AtaGam count): symbols 1-16, then the two misses.</summary>
    Public Function WinName(n As Integer) As String
        If n = 16 Then Return "リーチはずれ"
        If n = 17 Then Return "ハズレ"
        Return "図柄" & (n + 1)
    End Function

    Private Function AppFile(name As String) As String
        Return Path.Combine(My.Application.Info.DirectoryPath, name)
    End Function

    ''' <summary>
    ''' Reads KANRI.REC. IDnum is set only when the stored code is this machine's and the stored
    ''' ID passes the check; with no file, 初回登録 asks for the first-run setup.
    ''' </summary>
    Public Sub KanriRead()
        Dim fno As Integer = FreeFile()
        Dim code As String = ""
        IDnum = False
        初回登録 = Not File.Exists(AppFile("KANRI.REC"))
        If 初回登録 Then Exit Sub
        FileOpen(fno, AppFile("KANRI.REC"), OpenMode.Input)
        Try
            Input(fno, code)
            Input(fno, IDST2)
            Input(fno, IDST3)
            Input(fno, IDST4)
            Input(fno, IDST1)
        Finally
            FileClose(fno)
        End Try
        If code = DemSet AndAlso (wakuwaku1(DemSet, IDST3, IDST2) OrElse wakuwaku2(DemSet, IDST3, IDST2)) Then
            IDnum = True
        End If
    End Sub

    ''' <summary>The unregistered values, as S_rnd7 writes them for a rejected ID.</summary>
    Public Sub KanriDataInit()
        IDST2 = "SLLOTLIGHT"
        IDST3 = "LS503688-1542122-152"
        IDST4 = "製品版"
        IDST1 = "リリース５"
        IDnum = False
    End Sub

    ''' <summary>Writes KANRI.REC in S_rnd7's order: Demset, IDST2, IDST3, IDST4, IDST1.</summary>
    Public Sub KanriWrite()
        Dim fno As Integer = FreeFile()
        FileOpen(fno, AppFile("KANRI.REC"), OpenMode.Output)
        WriteLine(fno, DemSet)
        WriteLine(fno, IDST2)
        WriteLine(fno, IDST3)
        WriteLine(fno, IDST4)
        WriteLine(fno, IDST1)
        FileClose(fno)
    End Sub

    ''' <summary>First-run setup: every setting group fitted to this screen and written.</summary>
    Public Sub KanriInit()
        GamenHWChek()
        KanAllInit()
        KanriWrite()
        初回登録 = False
    End Sub

    Public Sub GamenHWChek()
        GAM_W = Screen.PrimaryScreen.Bounds.Width
        GAM_H = Screen.PrimaryScreen.Bounds.Height
    End Sub

    ''' <summary>
    ''' True when another copy of this program runs. Under Mono every program's process is named
    ''' mono-sgen, so there its command line (/proc/N/cmdline) tells which program it runs.
    ''' </summary>
    Public Function PrevInstance() As Boolean
        Dim self As Process = Process.GetCurrentProcess()
        Dim exe As String = Path.GetFileName(Environment.GetCommandLineArgs()(0))
        For Each p As Process In Process.GetProcesses()
            Dim cmd As String = "/proc/" & p.Id & "/cmdline"
            Try
                If p.Id <> self.Id AndAlso (p.ProcessName = self.ProcessName OrElse
                    (File.Exists(cmd) AndAlso File.ReadAllText(cmd).Split(ChrW(0)).Any(Function(a) Path.GetFileName(a) = exe))) Then
                    Return True
                End If
            Catch ex As Exception
                ' The process ended while the list was read.
            End Try
        Next
        Return False
    End Function

    ''' <summary>Reads the draw data and the user table; InitPlay where there is none.</summary>
    Public Sub EveRead()
        InitPlay = Not File.Exists(AppFile("KAKURND1.REC"))
        If InitPlay Then Exit Sub
        RndSetRead()
        UsrRndRead()
    End Sub

    ''' <summary>Factory draw data: the counts for the factory drum, nothing drawn yet.</summary>
    Public Sub RndSetInit()
        Dim factory() As Long = {1, 2, 3, 5, 10, 20, 30, 50}
        Dim lpcnt As Integer
        ZENSUU = 500
        KAK_OUT1 = ZENSUU
        For lpcnt = 0 To 15
            HONSUU(lpcnt) = If(lpcnt < factory.Length, factory(lpcnt), 0)
            KAK_OUT1 = KAK_OUT1 - HONSUU(lpcnt)
            ATASUU(lpcnt) = 0
            KAK_P1(lpcnt) = HONSUU(lpcnt) / ZENSUU
        Next
        KAK_OUT2 = 0
        KAK_OUT3 = KAK_OUT1 / ZENSUU
        残本数 = ZENSUU
    End Sub

    ''' <summary>KAKURND1.REC in the order of Sltmain's RndRelRead_MAIN.</summary>
    Public Sub RndSetRead()
        Dim fno As Integer = FreeFile()
        Dim lpcnt As Integer
        FileOpen(fno, AppFile("KAKURND1.REC"), OpenMode.Input)
        Try
            For lpcnt = 0 To 15
                Input(fno, HONSUU(lpcnt))
                Input(fno, ATASUU(lpcnt))
                Input(fno, KAK_P1(lpcnt))
            Next
            Input(fno, ZENSUU)
            Input(fno, KAK_OUT1)
            Input(fno, KAK_OUT2)
            Input(fno, KAK_OUT3)
            Input(fno, 残本数)
        Finally
            FileClose(fno)
        End Try
    End Sub

    ''' <summary>KAKURND1.REC in the order of Sltmain's RndRelWrite_MAIN.</summary>
    Public Sub RndSetWrite()
        Dim fno As Integer = FreeFile()
        Dim lpcnt As Integer
        FileOpen(fno, AppFile("KAKURND1.REC"), OpenMode.Output)
        For lpcnt = 0 To 15
            WriteLine(fno, HONSUU(lpcnt))
            WriteLine(fno, ATASUU(lpcnt))
            WriteLine(fno, KAK_P1(lpcnt))
        Next
        WriteLine(fno, ZENSUU)
        WriteLine(fno, KAK_OUT1)
        WriteLine(fno, KAK_OUT2)
        WriteLine(fno, KAK_OUT3)
        WriteLine(fno, 残本数)
        FileClose(fno)
    End Sub

    Public Sub UsrRndInit()
        For lpcnt As Integer = 0 To 15
            KAK_P2(lpcnt) = 0
        Next
        KaKuse1 = False
        KakDft1 = 0
    End Sub

    ''' <summary>The user table: 16 × KAK_P2, then KaKuse1 and KakDft1; factory values when missing.</summary>
    Public Sub UsrRndRead()
        Dim fno As Integer = FreeFile()
        UsrRndInit()
        If Not File.Exists(AppFile("USRRND1.REC")) Then Exit Sub
        FileOpen(fno, AppFile("USRRND1.REC"), OpenMode.Input)
        Try
            For lpcnt As Integer = 0 To 15
                Input(fno, KAK_P2(lpcnt))
            Next
            Input(fno, KaKuse1)
            Input(fno, KakDft1)
        Finally
            FileClose(fno)
        End Try
    End Sub

    Public Sub UsrRndWrite()
        Dim fno As Integer = FreeFile()
        FileOpen(fno, AppFile("USRRND1.REC"), OpenMode.Output)
        For lpcnt As Integer = 0 To 15
            WriteLine(fno, KAK_P2(lpcnt))
        Next
        WriteLine(fno, KaKuse1)
        WriteLine(fno, KakDft1)
        FileClose(fno)
    End Sub

    ''' <summary>
    ''' Resets the draw state: no prizes drawn, and each chance set to stock over total, e.g. HONSUU
    ''' 5 of ZENSUU 200 gives 0.025. The user table and the log are cleared too. With ZENSUU 0 the
    ''' old chances stay.
    ''' </summary>
    Public Sub RndDataInit()    '乱数確率記録
        Dim lpcnt As Integer        'ループカウンタ
        For lpcnt = 0 To 15
            ATASUU(lpcnt) = 0
            If ZENSUU >= 1 Then
                KAK_P1(lpcnt) = HONSUU(lpcnt) / ZENSUU
            End If

        Next
        KAK_OUT2 = 0
        If ZENSUU >= 1 Then
            KAK_OUT3 = KAK_OUT1 / ZENSUU
        End If
        残本数 = ZENSUU

        RndSetWrite()
        For lpcnt = 0 To 15
            KAK_P2(lpcnt) = 0
        Next
        KakDft1 = 0
        KaKuse1 = 0
        UsrRndWrite()
        LogClr()
    End Sub
    Public Sub LogClr()
        Dim fleno As Integer        'ナンバーテキスト
        On Error GoTo LogErr
        Dim LogErr1 As Long
        fleno = FreeFile()
        FileClose(fleno)
        ' Opening the log for Output empties it.
        FileOpen(fleno, LogFlName, OpenMode.Output)
        FileClose(fleno)

        File.Delete(CStr(fleno))
        Exit Sub
LogErr:

        FileClose(fleno)
        LogErr1 = MsgBox("ﾛｸﾞのｸﾘｱができません！", vbExclamation, "log clear")
    End Sub

End Module

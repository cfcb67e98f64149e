' Runs a three-drum prize draw on a full-screen form: each start picks the result from probability
' tables kept in KAKURND1.REC, scrolls three image strips inside PicBack until they show it, then
' saves the tallies, logs and shows the outcome. DRM_Start drives a draw in order: Data_cr picks
' SD1-SD3 and StopPT, DrmMovAct spins and stops the drums, a DRM_RCHSTP routine plays a reach when
' the first two match, and DRM_Stop saves and resets. The loops pump DoEvents inside the handler
' that started them, so key and mouse handlers run nested and talk to them only through shared
' flags.
Imports System.IO

Public Class Sltmain
    Dim frgCtrl As Boolean
    Dim WaveFLnam As String = My.Application.Info.DirectoryPath & "\MK1.WAV"
    Dim DRMACT As Boolean           'ドラム動作中フラグ
    Dim DRMSTR As Long              'ドラムスタート時間
    Dim DRMSTP As Boolean            'ドラムストップフラグ
    Dim DRMSTP2 As Boolean          '第2ストップフラグ
    Dim DRMSTP3 As Boolean          '第3ストップフラグ
    Dim TyuNum As Long              '現在の抽選数
    Dim REACH_STP As Boolean        'リーチフラグ
    Dim SD1 As Integer              'ドラム１停止データ
    Dim SD2 As Integer              'ドラム２停止データ
    Dim SD3 As Integer              'ドラム３停止データ
    ''' <summary>
    ''' Copies of the symbol picked by a roulette win from the KAK_P1 table in 確率調整; Drm_S_CK
    ''' compares them with SD1-SD3.
    ''' </summary>
    Dim SX1 As Integer
    Dim SX2 As Integer
    Dim SX3 As Integer
    Dim SDnum As Integer            '停止データ番号
    Dim SDD1 As Integer             'ドラム１停止データポインタ
    Dim SDD2 As Integer             'ドラム２停止データポインタ
    Dim SDD3 As Integer             'ドラム３停止データポインタ
    Dim 回転時間 As Long            '回転速度
    Dim TEST_cnt As Integer         'テスト時のカウンタ
    Dim BotNow As String            'BOT1に表示中の文字（停止、加速、減速、スタート）を記憶する。
    Dim WaitCnt As Long             '停止直後のウエイト用
    ''' <summary>
    ''' Receives the timeGetTime reading taken when DRM_Start begins the spin; DrmMovAct level 4
    ''' subtracts it from a fresh reading and divides by 1000 before comparing with 停止時間.
    ''' </summary>
    Dim 開始 As Object   ' ストップすると START しなおすので.
    Dim 停止 As Object
    Dim 経過 As Object
    ''' <summary>
    ''' Set at the moment DrmMovAct hands over to a reach routine; every DRM_RCHSTP routine measures
    ''' the reach from it, and the looping ones switch to their final target once the elapsed value
    ''' reaches リーチ時間 + 3.
    ''' </summary>
    Dim 開始2 As Object
    Dim 停止2 As Object
    Dim 経過2 As Object
    Dim 開始BT2 As Object           '第２ストップタイマー
    Dim 開始BT3 As Object           '第3ストップタイマー
    Dim 経過BT2 As Object           '第２ストップタイマー経過時間
    Dim 経過BT3 As Object           '第3ストップタイマー経過時間
    Dim WaitDM As Double            '再スタート用
    Dim NTop1 As Long               'トップ位置ＤＯＭ１
    Dim NTop2 As Long               'トップ位置ＤＯＭ２
    Dim NTop3 As Long               'トップ位置ＤＯＭ３
    ''' <summary>
    ''' Pixels moved per tick. The step is subtracted from or added to NTop according to DrmForw, so
    ''' zero holds the drum still and a negative value (used only in DRM_RCHSTP2) runs it backwards.
    ''' </summary>
    Dim NTopAdd1 As Single           '増加値ＤＯＭ１
    Dim NTopAdd2 As Single           '増加値ＤＯＭ２
    Dim NTopAdd3 As Single           '増加値ＤＯＭ３
    ''' <summary>
    ''' Set to DRM_H * Drm_suu, one full cycle of the strip; every movement step wraps NTop by this
    ''' amount so positions stay between -HeGK and 0.
    ''' </summary>
    Dim HeGK As Long                'ドラムたて位置上限値
    ''' <summary>
    ''' Set to DRM_H, the height of one symbol cell; the deceleration thresholds in every spin loop
    ''' are multiples or fractions of it.
    ''' </summary>
    Dim HeSig As Single             'インクリメントスタート位置
    ''' <summary>
    ''' Full-speed step per tick for drum 1, derived from 最高速度1 in GamenSet_BOX; the deceleration
    ''' stages use halves, quarters and smaller fractions of it.
    ''' </summary>
    Dim TopSpeed1 As Integer        '１回転の伸び値
    Dim TopSpeed2 As Integer        '１回転の伸び値
    Dim TopSpeed3 As Integer        '１回転の伸び値
    Dim NextDrmMovCnt As Integer    '動作回数現状数
    Dim TopSH As Integer        '１回転の伸び値
    ''' <summary>
    ''' Added to a drum's step on every tick while it accelerates; GamenSet_BOX clamps it to at
    ''' least 1 so acceleration can never stall at zero.
    ''' </summary>
    Dim TopINC As Single        '１回転の回転スピード
    Dim TopDEC As Single        '１回転の回転スピード
    ''' <summary>
    ''' Both tables are indexed 1..Drm_suu by symbol number, index 0 unused, so Drm_suu cannot
    ''' exceed 16. Vdat holds the Top that centres a symbol in PicBack, Hdat the Top that puts the
    ''' symbol's cell at the window's top edge.
    ''' </summary>
    Dim Vdat(16) As Long            '縦位置基本データ
    Dim Hdat(16) As Long            '横位置基本データ
    ''' <summary>
    ''' Current step of whichever spin loop is running. Each loop sets its own starting value (1,
    ''' 19, 20 or 50) and leaves at its own final value, so the same number means different things
    ''' in different routines.
    ''' </summary>
    Dim DrmActLevel As Integer      'ステータス変数
    Dim DRMG(2) As PictureBox       'ドラムＩメージテーブル変数
    ''' <summary>
    ''' Chosen by Data_cr: 1 for a plain win, 2 for a plain miss, 11-16 for special sequences on a
    ''' win and 21-24 on a miss. DRM_Start may rewrite 15 to 1 and then dispatches the reach routine
    ''' on it.
    ''' </summary>
    Dim StopPT As Integer           '停止シーケンス処理番号
    Dim RealSD As Integer           '停止シーケンスの時のストップデータ
    Dim DummySD As Integer          '停止シーケンスの時のストップ前データ
    ''' <summary>
    ''' Raised by the Escape confirmation or when 確率調整 finds no prize left; every spin loop tests it
    ''' on each tick and DRM_Stop returns at once when it is set.
    ''' </summary>
    Dim FcEnd As Boolean            '強制終了
    Private Declare Function mciSendString Lib "winmm.dll" Alias "mciSendStringA" (ByVal lpstrCommand As String, ByVal lpstrReturnString As String, ByVal uReturnLength As UInteger, ByVal hwndCallback As Integer) As Integer
    ''' <summary>
    ''' Real result saved before StopPT 15 and 16 overwrite SD1-SD3 with a staged display;
    ''' DRM_RCHSTP7 and DRM_RCHSTP8 copy these back once the staging is over.
    ''' </summary>
    Dim PreSD1 As Integer           '前回の停止データ１
    Dim PreSD2 As Integer           '前回の停止データ２
    Dim PreSD3 As Integer           '前回の停止データ３
    ''' <summary>
    ''' Becomes true when CHECK_END reports that the session total has been reached; DRM_Start then
    ''' abandons the draw before any spinning starts.
    ''' </summary>
    Dim HonEnd As Boolean
    Dim WakuCnt As Integer          '枠塗り変更カウンタ
    ''' <summary>
    ''' Frame pattern 0, 1 or 2 chosen by Waku_GO; WakuTmr_Tick reads colours WakuCol(3 * WakuFLG)
    ''' to WakuCol(3 * WakuFLG + 2) for it.
    ''' </summary>
    Dim WakuFLG As Integer          '枠の種類
    Dim SndWait As Integer          'サウンド再生間隔速度[mSec]
    Dim DrmForw As Integer          '回転方向　0=下降　1=上昇
    Dim AtariNO As Short            '内部テスト用　当たりを発生させる
    Dim AtariTyuNum As Integer      '内部テスト用   １〜この値の抽選をしらべる
    Dim NiniAtari As Short         '任意抽選で当たりを発生させる
    Dim NiniDrm1 As Short          '任意抽選の停止場所指定１
    Dim NiniDrm2 As Short          '任意抽選の停止場所指定２
    Dim NiniDrm3 As Short          '任意抽選の停止場所指定３
    Dim XOD2 As String
    Dim XOD3 As String
    Dim XOD4 As String
    Dim shot1 As Short
    Dim shot2 As Short
    Dim shot3 As Short
    Dim OutDat As Boolean           'データを外部へ出力している
    Dim OutMatch As Boolean         '外部との同一化
    Dim OutReady As Boolean         '準備中
    ''' <summary>
    ''' Arming flag for the start lock, toggled by the right or middle button or the Down and Up
    ''' keys depending on StartLock. DRM_Stop clears it, so a configured lock has to be armed again
    ''' before every draw.
    ''' </summary>
    Dim StartLockReady As Boolean   'スタートロック解除フラグ 
    ''' <summary>
    ''' Arguments for DrawRectangle when painting the frame around PicBack, computed in
    ''' GAMEN_SET_MAIN; wkx2 and wky2 are the rectangle's width and height rather than a second
    ''' corner.
    ''' </summary>
    Dim wkx1 As Single '枠の左上座標
    Dim wkx2 As Single
    Dim wky1 As Single '枠の左上座標
    Dim wky2 As Single
    Dim PtFlg As Short
    Const PI3 As Double = 3.141592

    ''' <summary>
    ''' When MsAreLmt is set, confines the pointer to a strip along the bottom of the screen: left
    ''' at GAM_W/20, top at nine tenths of GAM_H, nine tenths of the width wide and one twentieth of
    ''' the height tall. For 1920x1080 this gives the rectangle (96, 972, 1728, 54). It is applied
    ''' on every activation of the form.
    ''' </summary>
    Private Sub Sltmain_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        If MsAreLmt = False Then
            Exit Sub
        End If
        Dim GL As Long
        Dim GT As Long
        Dim GW As Long
        Dim GH As Long

        GL = GAM_W / 20
        GT = 9 * GAM_H / 10
        GW = 9 * GAM_W / 10
        GH = 0.5 * GAM_H / 10
        Dim ps As Rectangle = New Rectangle(GL, GT, GW, GH)
        System.Windows.Forms.Cursor.Clip = ps
    End Sub

    ''' <summary>
    ''' Stops sound when 音使用 is on, calls ShowCursor(-1) when マウス使用 is off, and lifts the pointer
    ''' clip set by Sltmain_Activated by assigning an empty rectangle before disposing the form.
    ''' </summary>
    Private Sub Sltmain_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim tmp As Long
        If 音使用 = True Then
            SndSTP()
        End If
        If マウス使用 = False Then
            tmp = ShowCursor(-1)
        End If
        Dim ps As Rectangle = New Rectangle(0, 0, 0, 0)
        System.Windows.Forms.Cursor.Clip = ps
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Detaches the bitmaps from the three drum picture boxes and refreshes them while the form is
    ''' still alive, so nothing still points at the images when the form is disposed.
    ''' </summary>
    Private Sub Sltmain_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        DRMG(0).Image = Nothing
        DRMG(1).Image = Nothing
        DRMG(2).Image = Nothing
        DRMG(0).Refresh()
        DRMG(1).Refresh()
        DRMG(2).Refresh()
    End Sub

    ''' <summary>
    ''' While idle, Down and Up arm or disarm the start lock, Enter starts a draw when no lock is
    ''' set or the lock is armed, Escape closes and Space opens Ata_hyo when 本数表示 is on. During a
    ''' draw, which DRM_Start runs while pumping DoEvents, this handler runs nested inside the spin
    ''' loop with DRMACT true: Enter advances the stop chain and Escape asks whether to abort.
    ''' </summary>
    Private Sub Sltmain_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If DRMACT = False Then

            ' Arming and disarming return at once, so the same keypress can never also start a
            ' draw.
            If e.KeyCode = Keys.Down And StartLock >= 1 Then
                StartLockReady = True
                Cursor = New Cursor(My.Application.Info.DirectoryPath & "\go2.ico")
                Return
            End If

            If e.KeyCode = Keys.Up And StartLock >= 1 Then
                StartLockReady = False
                Cursor = New Cursor(My.Application.Info.DirectoryPath & "\wait2.ico")
                Return
            End If
            ' The empty Then branch swallows Enter while a lock is configured but not armed; in
            ' every other case Enter starts the draw.
            If StartLockReady = False And StartLock >= 1 Then
            Else
                If e.KeyCode = Keys.Enter And DRMACT = False Then
                    DRM_Start()
                    Return
                End If
            End If

            If e.KeyCode = Keys.Escape Then
                Me.Close()
                Return
            End If
            If e.KeyCode = Keys.Space And 本数表示 = True Then
                Ata_hyo.ShowDialog()
            End If
        Else
            ' The three checks run from the last flag to the first so that one press advances the
            ' chain by exactly one step: the first press sets DRMSTP, the next DRMSTP2, the next
            ' DRMSTP3. Testing DRMSTP first would let a single press set all three. A press only
            ' counts while BotNow holds ストップ文字.
            If ストップ使用 = True Then
                If e.KeyCode = Keys.Enter And DRMSTP = True And DRMSTP2 = True And BotNow = ストップ文字 Then
                    DRMSTP3 = True
                End If
                If e.KeyCode = Keys.Enter And DRMSTP = True And BotNow = ストップ文字 Then
                    DRMSTP2 = True
                End If
                If e.KeyCode = Keys.Enter And BotNow = ストップ文字 Then
                    DRMSTP = True
                End If
            End If
            If e.KeyCode = Keys.Escape Then
                Dim tyuiHyo As Long
                ' The MsgBox is modal and is shown from inside the spin loop's DoEvents call, so
                ' the drums stay where they are until the question is answered.
                tyuiHyo = MsgBox("強制終了しますか？", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "確認")
                If tyuiHyo = vbYes Then
                    ' FcEnd is checked by every spin loop and by DRM_Stop, so the draw ends
                    ' without saving, and DRM_Start then closes the form. Closing here instead
                    ' lets the loops' DoEvents dispose of the form inside its modal loop, which
                    ' Mono then never leaves.
                    FcEnd = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Walks the control tree depth first and attaches AllControl_MouseDown to every descendant of
    ''' the control passed in, but not to that control itself; the form's own clicks arrive through
    ''' Sltmain_MouseDown instead. Each call adds handlers again, so calling it a second time would
    ''' deliver every click twice.
    ''' </summary>
    Private Sub SetAll_MouseDown(ctrl As Control)

        If ctrl.HasChildren Then
            For Each childCtrl As Control In ctrl.Controls
                SetAll_MouseDown(childCtrl)
                AddHandler childCtrl.MouseDown, AddressOf AllControl_MouseDown
            Next
        End If
    End Sub

    ''' <summary>
    ''' Only clicks on the three drum images, BOT1 and LB1 go on: the empty drum case drops out of
    ''' the Select onto NextSub1 just as the GoTo does, and every other control returns at once.
    ''' </summary>
    Sub AllControl_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        Dim ctrln As String
        ctrln = DirectCast(sender, Control).Name
        Select Case ctrln
            Case "Drmg0", "Drmg1", "Drmg2"

            Case "BOT1", "LB1"
                GoTo NextSub1
            Case Else
                Return
        End Select
NextSub1:

        ' StartLock 1 makes the right button, and StartLock 2 the middle button, an arm/disarm
        ' toggle; each toggle returns so the same click cannot also start a draw.
        If e.Button = MouseButtons.Right And StartLock = 1 And StartLockReady = False Then
            StartLockReady = True
            Cursor = New Cursor(My.Application.Info.DirectoryPath & "\go2.ico")
            Return
        End If

        If e.Button = MouseButtons.Right And StartLock = 1 And StartLockReady = True Then
            StartLockReady = False
            Cursor = New Cursor(My.Application.Info.DirectoryPath & "\wait2.ico")
            Return
        End If
        If e.Button = MouseButtons.Middle And StartLock = 2 And StartLockReady = False Then
            StartLockReady = True
            Cursor = New Cursor(My.Application.Info.DirectoryPath & "\go2.ico")
            Return
        End If

        If e.Button = MouseButtons.Middle And StartLock = 2 And StartLockReady = True Then
            StartLockReady = False
            Cursor = New Cursor(My.Application.Info.DirectoryPath & "\wait2.ico")
            Return
        End If

        ' With a lock configured but not armed, every remaining click is ignored.
        If StartLockReady = False And StartLock >= 1 Then
            Return
        End If

        If e.Button = MouseButtons.Left And DRMACT = False Then
            DRM_Start()
        Else
            ' Same last-to-first ordering as the keyboard path, so each left click advances the
            ' stop chain by one; here the first flag is gated on DRMACT instead of DRMSTP.
            If ストップ使用 = True Then
                If e.Button = MouseButtons.Left And DRMSTP = True And DRMSTP2 = True And BotNow = ストップ文字 Then
                    DRMSTP3 = True
                End If
                If e.Button = MouseButtons.Left And DRMSTP = True And BotNow = ストップ文字 Then
                    DRMSTP2 = True
                End If
                If e.Button = MouseButtons.Left And DRMACT = True And BotNow = ストップ文字 Then
                    DRMSTP = True
                End If
            End If

            ' During a draw nothing else happens; when idle a right click opens Ata_hyo if 本数表示 is
            ' on.
            If DRMACT = True Then
                Return
            End If

            If e.Button = MouseButtons.Right And 本数表示 = True Then
                Ata_hyo.ShowDialog()
            Else

            End If

        End If

    End Sub
    ''' <summary>
    ''' Wires input handlers, runs the settings and data readers, lays out the screen and drum
    ''' strips, and puts each drum on a random symbol. GamenSet_BOX fills Vdat, so it has to run
    ''' before ImgSetInit reads it. Any exception is reported as LOAD ERR, and the remaining setup
    ''' steps after the failing one are skipped.
    ''' </summary>
    Private Sub Sltmain_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load


        ' KeyPreview lets Sltmain_KeyDown see Enter, Escape and the arrow keys even while a child
        ' control has the focus.
        Me.KeyPreview = True
        PtFlg = 0

        SetAll_MouseDown(Me)

        Me.DoubleBuffered = True
        Dim dum As Long
        Dim DrmLogNam As String
        Dim filelngth As Long
        Dim cnt1 As Integer
        dum = ShowCursor(-1)

        dum = ShowCursor(0)
        If マウス使用 = False Then
            dum = ShowCursor(0)
        End If
        Try
            ' Collects Drmg0 to Drmg2 into DRMG so the loops can address drums by index.
            ' Me.Controls only finds direct children by name, so this lookup has to run before the
            ' drums are moved into PicBack below.
            For cnt1 = 0 To 2
                DrmLogNam = "Drmg" & cnt1
                DRMG(cnt1) = DirectCast(Me.Controls(DrmLogNam), System.Windows.Forms.PictureBox)
            Next cnt1
            For cnt1 = 0 To 2
                AddHandler DRMG(cnt1).MouseClick, AddressOf DRMG_MouseClick
            Next

            ' Reparenting makes the drums' Top and Left relative to PicBack, which clips each tall
            ' strip to the window it shows.
            Drmg0.Parent = PicBack
            Drmg1.Parent = PicBack
            Drmg2.Parent = PicBack

            ' Both end flags start cleared; DRM_Start checks them on every draw.
            FcEnd = False
            HonEnd = False
            Data_Init()
            KanriRead()
            KanRead1()
            KanRead2()
            KanRead3()
            KanRead4()
            KanRead5()
            KanRead6()
            KanRead9()
            KanReadA()
            KanReadG()
            KanReadH()
            RndSetRead()
            UsrRndRead()
            ' When DrmSizeA is off, the drum cell becomes a square of DrmSizeValue pixels.
            If DrmSizeA = False Then
                DRM_W = DrmSizeValue
                DRM_H = DrmSizeValue
            End If
            ' FileLen raises an exception when drmwork.bmp is missing, which the Catch below
            ' reports before any layout work is done.
            filelngth = FileLen(My.Application.Info.DirectoryPath & "\drmwork.bmp")

            ' With no draws left the program ends immediately through End, without going through
            ' the form's normal closing.
            If 残本数 <= 0 Then
                dum = MsgBox("残り本数がありません。" & vbNewLine & "データをクリアしてください！" & vbNewLine & "ソフトを終了します。", MsgBoxStyle.Exclamation)
                End
            End If

            GAMEN_SET_MAIN()
            GamenSet_BOX()
            TEST_cnt = 0
            ImgSetInit()
            StartLockReady = False
        Catch ex As System.Exception
            MsgBox(ex.Message, vbExclamation, "LOAD ERR")
        End Try
    End Sub
    ''' <summary>
    ''' Clears the per-draw motion state so every drum starts from rest; DRM_Start calls it before
    ''' each draw.
    ''' </summary>
    Private Sub Data_Init()
        DRMACT = False
        DRMSTR = 0
        REACH_STP = False
        回転時間 = 0
        NTopAdd1 = 0
        NTopAdd2 = 0
        NTopAdd3 = 0
    End Sub
    Private Sub DRMG_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        Dim idx As Integer

        idx = CtrlArr.GetIndex(sender, DRMG)
    End Sub
    ''' <summary>
    ''' Sizes the form to GAM_W x GAM_H at the top-left corner, then places PicBack as a window
    ''' three cells wide and one and a half cells tall, LB1 above and BOT1 below the drum band, the
    ''' optional key hint and trial banner, and the frame rectangle. Fonts scale with GAM_H
    ''' according to the screen's aspect ratio.
    ''' </summary>
    Private Sub GAMEN_SET_MAIN()
        Dim W1 As Integer
        Dim TY As Integer
        Dim DrmBackMergin As Single
        Dim BackLFT As Integer
        Dim DRMH As Single
        Dim DRMN As Single
        Dim ratio As Double
        Dim TxtSize As Single


        GamenHWChek()
        Me.Height = GAM_H
        Me.Width = GAM_W
        Me.Top = 0
        Me.Left = 0

        ratio = GAM_H / GAM_W

        'PICBACKの大きさを決める
        PicBack.Width = 3 * DRM_W + 1
        ' The window is one and a half cells tall, so a symbol centred by Vdat leaves a quarter
        ' cell of its neighbours visible above and below.
        PicBack.Height = DRM_H + DRM_H / 2
        DrmBackMergin = (GAM_H - PicBack.Height) / 2

        ' When DrmPlaceA is off this block sets Top from DrmPlaceX and Left from DrmPlaceY; the
        ' later block after BOT1 assigns Left from DrmPlaceX and Top from DrmPlaceY, and those
        ' later values are the ones that remain.
        If DrmPlaceA = False Then
            PicBack.Top = DrmPlaceX
            PicBack.Left = DrmPlaceY
        Else
            PicBack.Top = DrmBackMergin
            PicBack.Left = (GAM_W - (3 * DRM_W)) / 2
        End If

        ' The font size is seven tenths of a row, with GAM_H divided into 12, 11 or 10 rows as the
        ' ratio rises. For 1920x1080 the ratio is 0.5625, so TxtSize = 0.7 * 90 = 63 and W1 =
        ' Int(0.5625 / 0.75 * 1800 / 3) = 450.
        If ratio < 0.7 Then
            TxtSize = 7 * (GAM_H / 12) / 10
            W1 = Int(ratio / 0.75 * (30 * GAM_W / 32) / 3)
        Else
            W1 = Int(30 * GAM_W / 32 / 3)
        End If
        If 0.7 <= ratio And ratio < 0.775 Then
            TxtSize = 7 * (GAM_H / 11) / 10
        End If
        If 0.775 <= ratio Then
            TxtSize = 7 * (GAM_H / 10) / 10
        End If

        ' TY is the band left above and below a block one and a half W1 tall: with W1 = 450 on
        ' 1080 lines it is (1080 - 675) / 2, about 202 pixels.
        TY = (GAM_H - (W1 + W1 / 2)) / 2
        LB1.Left = GAM_W / 24
        LB1.Width = 22 * GAM_W / 24
        LB1.Font = New System.Drawing.Font(SBFONT, TxtSize, FontStyle.Regular)
        If 見出BOLD = True Then
            LB1.Font = New System.Drawing.Font(SBFONT, LB1.Font.Size, LB1.Font.Style Or FontStyle.Bold)
        End If
        If 見出ITALIC = True Then
            LB1.Font = New System.Drawing.Font(SBFONT, LB1.Font.Size, LB1.Font.Style Or FontStyle.Italic)
        End If
        LB1.ForeColor = ColorTranslator.FromWin32(見出文字色)
        LB1.BackColor = ColorTranslator.FromWin32(見出背景色)
        ' AutoSize is switched on only long enough to measure the height the text needs at this
        ' font, then switched off so the label can be given the full width at that height.
        LB1.AutoSize = True
        LB1.Text = 見出文字
        DRMH = LB1.Height
        LB1.AutoSize = False
        ' Centres LB1 vertically within the top band of height TY.
        DRMN = (TY - DRMH) / 2
        LB1.Top = DRMN
        LB1.Left = GAM_W / 24
        LB1.Width = 22 * GAM_W / 24
        LB1.Height = DRMH

        ' BOT1 mirrors LB1: its bottom edge is as far above the screen's bottom as LB1's top is
        ' below the screen's top, with the same left edge, width and height.
        BOT1.Top = GAM_H - LB1.Top - LB1.Height
        BOT1.Left = LB1.Left
        BOT1.Width = LB1.Width
        BOT1.Height = LB1.Height
        BOT1.Font = New System.Drawing.Font(SBFONT, TxtSize, FontStyle.Regular)
        If SBBOLD Then
            BOT1.Font = New System.Drawing.Font(SBFONT, TxtSize, BOT1.Font.Style Or FontStyle.Bold)
        End If
        If SBITALIC Then
            BOT1.Font = New System.Drawing.Font(SBFONT, TxtSize, BOT1.Font.Style Or FontStyle.Italic)
        End If
        BOT1.ForeColor = ColorTranslator.FromWin32(スタート文字色)
        BOT1.BackColor = ColorTranslator.FromWin32(スタート背景色)

        If DrmPlaceA = False Then
            PicBack.Left = DrmPlaceX
            PicBack.Top = DrmPlaceY
        End If
        ' Forces WakuW to an even number so half of it is a whole pixel: WakuW 7 gives BackLFT 3
        ' and WakuW 6. The rectangle starts half a pen width outside PicBack and is one pen width
        ' larger, so the centred pen stroke lies just outside the drum window on every side.
        BackLFT = Int(WakuW / 2)
        WakuW = 2 * BackLFT
        wkx1 = PicBack.Left - BackLFT
        wky1 = PicBack.Top - BackLFT
        wkx2 = PicBack.Width + WakuW
        wky2 = PicBack.Height + WakuW
        Me.BackColor = ColorTranslator.FromWin32(抽選背景色)

        ' Must come after the frame rectangle is computed, because the スタート case of BOTHYO also
        ' paints the frame.
        BOTHYO("スタート")
        If KEY説明 = True Then
            Dim SBSZ As Single

            ' The key hint uses one fifth of the status font size.
            SBSZ = BOT1.Font.Size / 5
            LB2.Font = New System.Drawing.Font(LB2.Font.Name, SBSZ, LB2.Font.Style)
            LB2.ForeColor = ColorTranslator.FromWin32(見出文字色)
            If マウス使用 = True Then
                LB2.Text = "マウスの左ボタンでスタート！"
            Else
                LB2.Text = "Space-状況  Enter-スタート"
            End If
            ' Puts the hint in the bottom-right corner, inset from both edges by a fifth of its
            ' own height.
            LB2.Top = GAM_H - LB2.Height - LB2.Height / 5
            LB2.Left = GAM_W - LB2.Width - LB2.Height / 5
        Else
            LB2.Visible = False
        End If
        If 表題表示 = True Then
            LB1.Visible = True
        Else
            LB1.Visible = False
        End If
        If 状態表示 = True Then
            BOT1.Visible = True
        Else
            BOT1.Visible = False
        End If
        LB1.BorderStyle = BorderStyle.Fixed3D
        LB1.BackColor = ColorTranslator.FromWin32(見出背景色)
        BOT1.BorderStyle = BorderStyle.Fixed3D
        BOT1.BackColor = ColorTranslator.FromWin32(スタート背景色)

        ' Without IDnum the trial banner spans 95% of the width, starting three fifths of
        ' DrmSizeValue below DrmPlaceY; otherwise it is shrunk to nothing and hidden.
        If IDnum = False Then
            CmdSample.Width = 0.95 * GAM_W
            CmdSample.Left = (GAM_W - CmdSample.Width) / 2
            CmdSample.Visible = True
            CmdSample.Height = DrmSizeValue / 5
            CmdSample.Top = DrmPlaceY + 3 * DrmSizeValue / 5
            TxtSize = (DrmSizeValue - 6) / 8
            CmdSample.Font = New System.Drawing.Font(SBFONT, TxtSize, BOT1.Font.Style)
        Else
            CmdSample.Left = 0
            CmdSample.Top = 0
            CmdSample.Width = 0
            CmdSample.Height = 0
            CmdSample.Visible = False
        End If

        LB1.TextAlign = ContentAlignment.MiddleCenter

    End Sub
    ''' <summary>
    ''' Sizes the three strips, gives each its own copy of the drum image, and derives the motion
    ''' constants and stop tables from DRM_H and Drm_suu. Each strip is Drm_suu + 2 cells tall, so
    ''' for any Top from -HeGK to 0 it still covers the 1.5-cell window: at Top = -HeGK its bottom
    ''' edge is two cells below the window's top.
    ''' </summary>
    Private Sub GamenSet_BOX()
        Dim cntDRMG As Short        'DRMイメージコントロールカウンタ
        Dim FS As FileStream
        Dim Pic1 As Image
        For cntDRMG = 0 To 2
            DRMG(cntDRMG).Height = DRM_H * (Drm_suu + 2)
            DRMG(cntDRMG).Width = DRM_W
            DRMG(cntDRMG).BackgroundImageLayout = ImageLayout.Stretch
        Next
        FS = New FileStream(My.Application.Info.DirectoryPath & "\drmwork.bmp", FileMode.Open)
        ' The file is decoded once, and each drum gets its own copy, so the stream can be closed.
        Try
            Pic1 = Image.FromStream(FS)
            DRMG(0).Image = New Bitmap(Pic1)
            DRMG(1).Image = New Bitmap(Pic1)
            DRMG(2).Image = New Bitmap(Pic1)
            Pic1.Dispose()
        Finally
            FS.Close()
        End Try
        DRMG(0).Top = 0
        DRMG(1).Top = 0
        DRMG(2).Top = 0
        DRMG(0).Left = 0
        DRMG(1).Left = DRM_W
        DRMG(2).Left = 2 * DRM_W
        DRMG(0).Width = DRM_W
        DRMG(1).Width = DRM_W
        DRMG(2).Width = DRM_W
        HeGK = DRM_H * Drm_suu
        HeSig = DRM_H
        ' Ten cell heights divided by the configured top speed: with DRM_H 100 and 最高速度1 20 the
        ' full step is Int(1000 / 20) = 50 pixels per tick.
        TopSpeed1 = Int(10 * HeSig / 最高速度1)
        TopSpeed2 = Int(10 * HeSig / 最高速度2)
        TopSpeed3 = Int(10 * HeSig / 最高速度3)
        ' Acceleration and deceleration steps: with DRM_H 150, Int(0.75) and Int(0.3) are both 0,
        ' so both are clamped to 1 below.
        TopINC = Int(HeSig / 200)
        TopDEC = Int(HeSig / 500)
        If TopINC = 0 Then
            TopINC = 1
        End If
        If TopDEC = 0 Then
            TopDEC = 1
        End If
        ' Vdat(k+1) = -DRM_H * k + DRM_H / 4 puts cell k a quarter cell below the window top,
        ' centring a one-cell symbol in the 1.5-cell window. Symbol 1 cannot use cell 0, whose Top
        ' of +DRM_H/4 lies outside the -HeGK..0 range the movement code keeps, so it uses cell
        ' Drm_suu one cycle lower. With DRM_H 100 and 10 symbols: Vdat(1) = -975, Vdat(2) = -75,
        ' Vdat(3) = -175.
        For cntDRMG = 1 To Drm_suu - 1
            Vdat(cntDRMG + 1) = ((0 - DRM_H) * cntDRMG) + (DRM_H / 4)

        Next
        Vdat(1) = ((0 - DRM_H) * Drm_suu) + (DRM_H / 4)
        ' Hdat(k) = -DRM_H * (k - 1) is the Top that puts cell k-1 at the window's top; it equals
        ' Vdat(k) minus DRM_H/4 modulo HeGK, which is the relation DrmSabun relies on.
        For cntDRMG = 1 To Drm_suu
            Hdat(cntDRMG) = (0 - DRM_H) * (cntDRMG - 1)

        Next
    End Sub

    ''' <summary>
    ''' Runs one complete draw inside the calling event handler and returns only after the drums
    ''' have stopped and the result has been shown. It shows the trial prompts, picks the direction,
    ''' lets Data_cr choose the result, stages the displayed symbols for StopPT 15 and 16, spins
    ''' through DrmMovAct, plays a reach routine when one is reported and finishes with DRM_Stop.
    ''' DRMACT is raised before the spin, so nested handlers reached through DoEvents cannot start a
    ''' second draw.
    ''' </summary>
    Private Sub DRM_Start()

        Dim wk As Long
        BOTHYO("加速")
        WaitCnt = 0
        Randomize()
        Dim RndX As Single
        RndX = 0.2
        ' In trial mode about one start in five shows a notice; every third notice adds a second
        ' one, and once more than ten notices have been shown the form closes instead of drawing.
        If IDnum = False Then
            If Rnd() < RndX Then
                wk = MsgBox("このソフトは試用版です。ご使用になりたい場合は商品をご購入してください。" & vbNewLine & "商品の購入方法はヘルプをご覧ください。", MsgBoxStyle.Exclamation, "試用版の制限")
                TEST_cnt = TEST_cnt + 1
                If TEST_cnt Mod 3 = 0 Then
                    wk = MsgBox("このソフトは試用版です。" & vbNewLine & "試用の範囲を越えた使用はできません。", MsgBoxStyle.Critical, "試用版の制限")
                    If Rnd() < 0.5 Then

                    End If
                End If
            End If
            If TEST_cnt > 10 Then
                wk = MsgBox("試用版の連続使用はできません。ご使用になりたい場合は商品をご購入してください。 " & vbNewLine & "使用しない場合はソフトを消去してください。" & vbNewLine & "処理を終了します。", MsgBoxStyle.Critical, "試用版の制限")
                Me.Close()
                Exit Sub
            End If
        End If
        ' Refuses to draw when the year of the system clock is earlier than the year in the check.
        If Year(Now) < 2016 Then
            wk = MsgBox("カレンダーの設定が不正です。 (" & Year(Now) & ")" & vbNewLine & "処理を終了します。", MsgBoxStyle.Critical, "試用版の制限")
            Me.Close()
            Exit Sub
        End If
        ' RollSyu is assigned 1 here, so the branch below sets DrmForw to 1 and Top increases
        ' while spinning; a value of 2 would alternate the direction between draws and 3 would
        ' pick it at random.
        RollSyu = 1
        If RollSyu = 0 Then
            DrmForw = 0
        End If         '下降（通常）
        If RollSyu = 1 Then
            DrmForw = 1
        End If
        If RollSyu = 2 Then
            If DrmForw = 1 Then
                DrmForw = 0
            Else
                DrmForw = 1
            End If
        End If
        If RollSyu = 3 Then
            If Rnd() < 0.5 Then
                DrmForw = 0
            Else
                DrmForw = 1
            End If
        End If

        If DRMACT = False Then
            Data_Init()
            ' Data_cr picks SD1-SD3 and StopPT and can end the session; when HonEnd is set the
            ' draw is abandoned before DRMACT is raised.
            Data_cr()
            If HonEnd Then
                Exit Sub
            End If
            If IDnum = False Then
                ' In trial mode the banner shows on odd draw numbers and hides on even ones.
                If (TyuNum Mod 2 = 1) Then
                    CmdSample.Visible = True
                Else
                    CmdSample.Visible = False
                End If
            End If
            CmdSample.Text = "*** 試用版のテスト中(" & TyuNum & ") ***"
            開始 = timeGetTime()
            DRMACT = True
            ' StopPT 15 stages a display in which all drums first land on symbol Drm_suu; the real
            ' result goes to PreSD1-3 and DRM_RCHSTP7 restores it. When the real result already is
            ' Drm_suu there is nothing to stage and the draw runs as pattern 1.
            If StopPT = 15 Then
                If SD1 = Drm_suu Then
                    StopPT = 1
                Else
                    PreSD1 = SD1
                    PreSD2 = SD2
                    PreSD3 = SD3
                    SD1 = Drm_suu
                    SD2 = Drm_suu
                    SD3 = Drm_suu
                End If
            End If
            ' StopPT 16 stages drums 1 and 2 on the symbol just before SD3 along the direction of
            ' travel; for example SD3 = 1 with DrmForw 0 gives 0, wrapped to Drm_suu. DRM_RCHSTP8
            ' later creeps them onto SD3.
            If StopPT = 16 Then
                PreSD1 = SD1
                PreSD2 = SD2
                PreSD3 = SD3
                If DrmForw = 0 Then
                    wk = SD3 - 1
                    If wk = 0 Then
                        wk = Drm_suu
                    End If
                    SD1 = wk
                    SD2 = wk
                Else
                    wk = SD3 + 1
                    If wk > Drm_suu Then
                        wk = 1
                    End If
                    SD1 = wk
                    SD2 = wk
                End If
            End If
            ' Returns either with all three drums stopped, or early with REACH_STP set and drum 3
            ' still moving at its current step when drums 1 and 2 have stopped on the same symbol
            ' below ReachCut.
            DrmMovAct()
            If REACH_STP = True Then
                ' Patterns 1 and 2 slow drum 3 onto SD3 (the only routine here that also honours a
                ' third stop press), 11 adds a bounce, 21 fakes a match and then moves on, and
                ' 12-16 and 22-24 first park drum 3 next to SD2 through DRM_RCHSTP4PRE before
                ' their own sequences.
                Select Case StopPT
                    Case 1, 2
                        DRM_RCHSTP1()
                    Case 11
                        DRM_RCHSTP2()
                    Case 21
                        ' Pattern 21 is a miss: SD3 becomes the neighbour of SD2 along the
                        ' direction of travel, the same symbol DRM_RCHSTP3 settles on after its
                        ' apparent match.
                        If DrmForw = 0 Then
                            SD3 = SD2 + 1
                            If SD3 > Drm_suu Then
                                SD3 = 1
                            End If
                        Else
                            SD3 = SD2 - 1
                            If SD3 = 0 Then
                                SD3 = Drm_suu
                            End If
                        End If
                        DRM_RCHSTP3()

                    Case 12, 22
                        DRM_RCHSTP4PRE()
                        DRM_RCHSTP4()

                    Case 13, 23
                        DRM_RCHSTP4PRE()
                        DRM_RCHSTP5()

                    Case 14, 24
                        DRM_RCHSTP4PRE()

                        DRM_RCHSTP6()
                    Case 15

                        DRM_RCHSTP4PRE()
                        DRM_RCHSTP7()
                    Case 16

                        DRM_RCHSTP4PRE()
                        DRM_RCHSTP8()
                End Select
            End If
            ' DRM_Stop returns at once if FcEnd is set, and the Close below then ends the form
            ' after the spin loops have all been left.
            DRM_Stop()
        End If

        If FcEnd = True Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Places each drum on a random symbol: with Drm_suu 10 and a roll of 0.37, Int(3.7) + 1 = 4,
    ''' so the drum starts at Vdat(4). Any error, for example from an index outside Vdat, shows a
    ''' message and ends the program through End.
    ''' </summary>
    Private Sub ImgSetInit()
        On Error GoTo IMG_ERR

        Dim IMG1 As Integer
        Dim IMG2 As Integer
        Dim IMG3 As Integer
        Randomize()
        IMG1 = Int(Drm_suu * Rnd()) + 1
        IMG2 = Int(Drm_suu * Rnd()) + 1
        IMG3 = Int(Drm_suu * Rnd()) + 1
        NTop1 = Vdat(IMG1)
        NTop2 = Vdat(IMG2)
        NTop3 = Vdat(IMG3)
        DRMG(0).Left = 0
        DRMG(1).Left = DRM_W
        DRMG(2).Left = 2 * DRM_W
        DRMG(0).Top = NTop1
        DRMG(1).Top = NTop2
        DRMG(2).Top = NTop3

        Exit Sub
IMG_ERR:
        Dim wk As Long
        wk = MsgBox("ドラムデータ異常です。" & vbNewLine & "ドラムデータを再登録してください。", MsgBoxStyle.Exclamation)
        End
    End Sub

    ''' <summary>
    ''' Main spin loop, one pass per TMwaitMM(回転間隔1). Levels 1-3 start the drums one after another
    ''' (drum 2 after 動作間隔 ticks, drum 3 after twice that) and accelerate each by TopINC to its
    ''' TopSpeed; level 4 waits for a stop press or 停止時間; levels 5-14 stop drum 1 on SD1, 16-24 drum
    ''' 2 on SD2 and 27-35 drum 3 on SD3, ending at 36. Every pass measures distances with DrmSabun,
    ''' moves, wraps, updates the controls and pumps DoEvents.
    ''' </summary>
    Private Sub DrmMovAct()
        SndGO(0)
        Waku_GO(0)
        DrmActLevel = 1
        NextDrmMovCnt = 0
        ' These locals hide the Short fields with the same names; on each tick they hold every
        ' drum's remaining travel to its stop symbol.
        Dim shot1 As Long
        Dim shot2 As Long
        Dim shot3 As Long
        Dim DrmMov As Long
        Do While FcEnd <> True
            DrmMov = TMwaitMM(回転間隔1)

            If DrmForw = 0 Then
                shot1 = DrmSabun(NTop1, SD1, 0)
                shot2 = DrmSabun(NTop2, SD2, 0)
                shot3 = DrmSabun(NTop3, SD3, 0)
            Else
                shot1 = DrmSabun(NTop1, SD1, 1)
                shot2 = DrmSabun(NTop2, SD2, 1)
                shot3 = DrmSabun(NTop3, SD3, 1)
            End If
            NextDrmMovCnt = NextDrmMovCnt + 1

            Select Case DrmActLevel
                Case 1
                    If NTopAdd1 < TopSpeed1 Then
                        NTopAdd1 = NTopAdd1 + TopINC
                    End If
                    If NextDrmMovCnt >= 動作間隔 Then
                        DrmActLevel = 2
                    End If
                Case 2
                    If NTopAdd1 < TopSpeed1 Then
                        NTopAdd1 = NTopAdd1 + TopINC
                    End If
                    If NTopAdd2 < TopSpeed2 Then
                        NTopAdd2 = NTopAdd2 + TopINC
                    End If
                    If NextDrmMovCnt >= 動作間隔 * 2 Then
                        DrmActLevel = 3
                    End If
                Case 3
                    If NTopAdd1 < TopSpeed1 Then
                        NTopAdd1 = NTopAdd1 + TopINC
                    End If
                    If NTopAdd2 < TopSpeed2 Then
                        NTopAdd2 = NTopAdd2 + TopINC
                    End If
                    If NTopAdd3 < TopSpeed3 Then
                        NTopAdd3 = NTopAdd3 + TopINC
                    End If
                    ' Level 3 resets the tick count on every pass; moving on to level 4 depends
                    ' only on drum 3 reaching full speed, and then the stop prompt appears unless
                    ' a stop was already requested.
                    If NTopAdd3 >= TopSpeed3 Then
                        DrmActLevel = 4
                        If DRMSTP = False Then
                            If BotNow <> ストップ文字 Then
                                BOTHYO("ストップ")
                            End If
                        End If
                    End If
                    NextDrmMovCnt = 0
                ' 停止時間 caps the free spin: once the elapsed value exceeds it, DRMSTP is raised
                ' exactly as if a stop press had arrived.
                Case 4
                    停止 = timeGetTime()
                    経過 = (CDbl(停止) - CDbl(開始)) / 1000
                    If DRMSTP = True Then
                        DrmActLevel = 5
                        If BotNow = ストップ文字 Then
                            BOTHYO("減速")
                        End If

                    End If
                    If 経過 > 停止時間 Then
                        DRMSTP = True
                        DrmActLevel = 5
                        If BotNow = ストップ文字 Then
                            BOTHYO("減速")
                        End If
                    End If

                ' Deceleration of drum 1 begins only after it has come within one full step of its
                ' stop offset.
                Case 5
                    If Math.Abs(NTop1 - Vdat(SD1)) <= TopSpeed1 And Math.Abs(NTop1) > Vdat(SD1) Then
                        DrmActLevel = 6
                    End If
                ' Drum 1 slows in stages: the step becomes TopSpeed1/2 inside two cells, then /4,
                ' /8, /16 and /32 as the distance falls below HeSig, HeSig/2, HeSig/4 and HeSig/8,
                ' and any stage reached with under 80 pixels left jumps to 3, then 2 below 30 and
                ' 1 below 10. With HeSig 100 and TopSpeed1 50: 25 px per tick between 200 and 100
                ' left, then 12.5, then 3 at the next threshold.
                Case 6
                    If HeSig < shot1 And shot1 < 2 * HeSig Then
                        NTopAdd1 = TopSpeed1 / 2
                        DrmActLevel = 7
                    End If
                Case 7
                    If shot1 < HeSig Then
                        NTopAdd1 = TopSpeed1 / 4
                        DrmActLevel = 8
                        If shot1 < 80 Then
                            NTopAdd1 = 3
                            DrmActLevel = 12
                        End If
                    End If
                Case 8
                    If shot1 < HeSig / 2 Then
                        NTopAdd1 = TopSpeed1 / 8
                        DrmActLevel = 9
                        If shot1 < 80 Then
                            NTopAdd1 = 3
                            DrmActLevel = 12
                        End If
                    End If
                Case 9
                    If shot1 < HeSig / 4 Then
                        NTopAdd1 = TopSpeed1 / 16
                        DrmActLevel = 10
                        If shot1 < 80 Then
                            NTopAdd1 = 3
                            DrmActLevel = 12
                        End If
                    End If
                Case 10
                    If shot1 < HeSig / 8 Then
                        NTopAdd1 = TopSpeed1 / 32
                        DrmActLevel = 11
                        If shot1 < 80 Then
                            NTopAdd1 = 3
                            DrmActLevel = 12
                        End If
                    End If
                Case 11
                    If shot1 < 80 Then
                        NTopAdd1 = 3
                        DrmActLevel = 12
                    End If
                Case 12
                    If shot1 < 30 Then
                        NTopAdd1 = 2
                        DrmActLevel = 13
                    End If
                Case 13
                    If shot1 < 10 Then
                        NTopAdd1 = 1
                        DrmActLevel = 14
                    End If
                Case 14
                    ' The drum stops on the tick where its Top equals Vdat(SD1) exactly, which the
                    ' final one-pixel step makes reachable; the loop then continues at level 16
                    ' with drum 2.
                    If NTop1 = Vdat(SD1) Then
                        DrmActLevel = 16
                        NTopAdd1 = 0
                        SndGO(1)
                    End If

                ' Levels 15 and 25 show the stop prompt and wait for DRMSTP2 or DRMSTP3, or for
                ' 停止時間 measured from 開始BT2 or 開始BT3.
                Case 15
                    If BotNow <> ストップ文字 Then
                        BOTHYO("ストップ")
                    End If

                    停止 = timeGetTime()
                    経過BT2 = (CDbl(停止) - CDbl(開始BT2)) / 1000
                    If DRMSTP2 = True Then
                        DrmActLevel = 16
                    End If
                    If 経過BT2 > 停止時間 Then
                        DRMSTP2 = True
                        DrmActLevel = 16
                    End If
                ' Drum 2 slows with the same thresholds as drum 1, scaled from TopSpeed2.
                Case 16

                    If BotNow = ストップ文字 Then
                        BOTHYO("減速")
                    End If

                    If HeSig < shot2 And shot2 < 2 * HeSig Then
                        NTopAdd2 = TopSpeed2 / 2
                        DrmActLevel = 17
                    End If
                Case 17
                    If shot2 < HeSig Then
                        NTopAdd2 = TopSpeed2 / 4
                        DrmActLevel = 18
                        If shot2 < 80 Then
                            NTopAdd2 = 3
                            DrmActLevel = 22
                        End If
                    End If
                Case 18
                    If shot2 < HeSig / 2 Then
                        NTopAdd2 = TopSpeed2 / 8
                        DrmActLevel = 19
                        If shot2 < 80 Then
                            NTopAdd2 = 3
                            DrmActLevel = 22
                        End If
                    End If
                Case 19
                    If shot2 < HeSig / 4 Then
                        NTopAdd2 = TopSpeed2 / 16
                        DrmActLevel = 20
                        If shot2 < 80 Then
                            NTopAdd2 = 3
                            DrmActLevel = 22
                        End If
                    End If
                Case 20
                    If shot2 < HeSig / 8 Then
                        NTopAdd2 = TopSpeed2 / 32
                        DrmActLevel = 21
                        If shot2 < 80 Then
                            NTopAdd2 = 3
                            DrmActLevel = 22
                        End If
                    End If
                Case 21
                    If shot2 < 80 Then
                        NTopAdd2 = 3
                        DrmActLevel = 22
                    End If
                Case 22
                    If shot2 < 30 Then
                        NTopAdd2 = 2
                        DrmActLevel = 23
                    End If
                Case 23
                    If shot2 < 10 Then
                        NTopAdd2 = 1
                        DrmActLevel = 24
                    End If
                Case 24
                    If NTop2 = Vdat(SD2) Then
                        NTopAdd2 = 0
                        DrmActLevel = 26
                        ' Drums 1 and 2 on the same symbol below ReachCut form a reach, which gets
                        ' SndGO(2) and frame pattern 1 instead of the plain stop sound.
                        If SD1 = SD2 Then
                            If SD1 < ReachCut Then
                                SndGO(2)
                                Waku_GO(1)
                            Else
                                SndGO(1)
                            End If
                        Else
                            SndGO(1)
                        End If
                    End If
                Case 25
                    If BotNow <> ストップ文字 Then
                        BOTHYO("ストップ")
                    End If
                    停止 = timeGetTime()
                    経過BT3 = (CDbl(停止) - CDbl(開始BT3)) / 1000
                    If DRMSTP3 = True Then
                        DrmActLevel = 26
                    End If
                    If 経過BT3 > 停止時間 Then
                        DRMSTP3 = True
                        DrmActLevel = 26
                    End If
                ' A reach leaves the loop here with drum 3 still moving at its full step, and 開始2
                ' marks the start of the reach for the DRM_RCHSTP routines; otherwise drum 3 slows
                ' through levels 27-35 like the other two.
                Case 26
                    If BotNow = ストップ文字 Then
                        BOTHYO("減速")
                    End If
                    DrmActLevel = 27
                    If SD1 = SD2 Then
                        If SD1 < ReachCut Then
                            REACH_STP = True
                            開始2 = timeGetTime()
                            Exit Sub

                        End If
                    End If
                Case 27
                    If HeSig < shot3 And shot3 < 2 * HeSig Then
                        NTopAdd3 = TopSpeed3 / 2
                        DrmActLevel = 28
                    End If
                Case 28
                    If shot3 < HeSig Then
                        NTopAdd3 = TopSpeed3 / 4
                        DrmActLevel = 29
                        If shot3 < 80 Then
                            NTopAdd3 = 3
                            DrmActLevel = 33
                        End If
                    End If
                Case 29
                    If shot3 < HeSig / 2 Then
                        NTopAdd3 = TopSpeed3 / 8
                        DrmActLevel = 30
                        If shot3 < 80 Then
                            NTopAdd3 = 3
                            DrmActLevel = 33
                        End If
                    End If
                Case 30
                    If shot3 < HeSig / 4 Then
                        NTopAdd3 = TopSpeed3 / 16
                        DrmActLevel = 31
                        If shot3 < 80 Then
                            NTopAdd3 = 3
                            DrmActLevel = 33
                        End If
                    End If
                Case 31
                    If shot3 < HeSig / 8 Then
                        NTopAdd3 = TopSpeed3 / 32
                        DrmActLevel = 32
                        If shot3 < 80 Then
                            NTopAdd3 = 3
                            DrmActLevel = 33
                        End If
                    End If
                Case 32
                    If shot3 < 80 Then
                        NTopAdd3 = 3
                        DrmActLevel = 33
                    End If
                Case 33
                    If shot3 < 30 Then
                        NTopAdd3 = 2
                        DrmActLevel = 34
                    End If
                Case 34
                    If shot3 < 10 Then
                        NTopAdd3 = 1
                        DrmActLevel = 35
                    End If
                Case 35
                    If NTop3 = Vdat(SD3) Then
                        DrmActLevel = 36
                        NTopAdd3 = 0
                    End If

            End Select
            ' Falling Top gains HeGK once it passes -HeGK, rising Top loses HeGK once it passes 0,
            ' so every position stays within -HeGK..0 for DrmSabun and the Vdat comparisons. With
            ' HeGK 1000: -990 minus 25 is -1015, stored as -15; -10 plus 25 is 15, stored as -985.
            If DrmForw = 0 Then
                NTop1 = NTop1 - NTopAdd1
                If NTop1 < 0 - (HeGK) Then
                    NTop1 = NTop1 + HeGK
                End If
                NTop2 = NTop2 - NTopAdd2
                If NTop2 < 0 - (HeGK) Then
                    NTop2 = NTop2 + HeGK
                End If
                NTop3 = NTop3 - NTopAdd3
                If NTop3 < 0 - (HeGK) Then
                    NTop3 = NTop3 + HeGK
                End If
            Else
                NTop1 = NTop1 + NTopAdd1
                If NTop1 > 0 Then
                    NTop1 = NTop1 - HeGK
                End If
                NTop2 = NTop2 + NTopAdd2
                If NTop2 > 0 Then
                    NTop2 = NTop2 - HeGK
                End If
                NTop3 = NTop3 + NTopAdd3
                If NTop3 > 0 Then
                    NTop3 = NTop3 - HeGK
                End If
            End If
            DRMG(0).Top = NTop1
            DRMG(1).Top = NTop2
            DRMG(2).Top = NTop3
            ' DoEvents repaints the moved drums and runs any pending key and mouse handlers, which
            ' is the only way stop presses and Escape reach this loop.
            System.Windows.Forms.Application.DoEvents()
            If DrmActLevel = 36 Then
                Exit Do

            End If
        Loop
    End Sub
    ''' <summary>
    ''' Reach for patterns 1 and 2: drum 3 keeps its step until リーチ時間 has passed since 開始2 or
    ''' DRMSTP3 is set, waits until it is two to four cells from SD3, then slows through TopSpeed3/4
    ''' and /6 and fixed steps of 4, 3, 2 and 1 pixels until Top equals Vdat(SD3).
    ''' </summary>
    Private Sub DRM_RCHSTP1()
        DrmActLevel = 19
        Dim shot3 As Long
        Dim DrmMov As Long
        Do While FcEnd <> True
            DrmMov = TMwaitMM(回転間隔3)
            If DrmForw = 0 Then
                shot3 = DrmSabun(NTop3, SD3, 0)
            Else
                shot3 = DrmSabun(NTop3, SD3, 1)
            End If
            Select Case DrmActLevel
                Case 19
                    停止2 = timeGetTime()
                    経過2 = (CDbl(停止2) - CDbl(開始2)) / 1000
                    If 経過2 >= リーチ時間 Then
                        DrmActLevel = 20
                    End If
                    If DRMSTP3 = True Then
                        DrmActLevel = 20

                    End If
                Case 20
                    ' Braking starts two to four cells away here, a longer run-in than the one to
                    ' two cells DrmMovAct uses.
                    If 2 * HeSig < shot3 And shot3 < 4 * HeSig Then
                        DrmActLevel = 21
                        NTopAdd3 = TopSpeed3 / 4

                    End If
                Case 21
                    If shot3 < 2 * HeSig Then
                        NTopAdd3 = TopSpeed3 / 6
                        DrmActLevel = 22
                        If shot3 < HeSig Then
                            NTopAdd3 = 4
                            DrmActLevel = 23
                        End If

                    End If
                Case 22
                    If shot3 < HeSig Then
                        NTopAdd3 = 4
                        DrmActLevel = 23
                        If shot3 < 150 Then
                            NTopAdd3 = 3
                            DrmActLevel = 24
                            If shot3 < 80 Then
                                NTopAdd3 = 2
                                DrmActLevel = 25
                            End If
                        End If
                    End If
                Case 23
                    If shot3 < 150 Then
                        NTopAdd3 = 3
                        DrmActLevel = 24
                        If shot3 < 80 Then
                            NTopAdd3 = 2
                            DrmActLevel = 25
                        End If

                    End If
                Case 24
                    If shot3 < 80 Then
                        NTopAdd3 = 2
                        DrmActLevel = 25
                    End If
                Case 25
                    If shot3 < 30 Then
                        NTopAdd3 = 1
                        DrmActLevel = 26
                    End If
                Case 26
                    If NTop3 = Vdat(SD3) Then
                        DrmActLevel = 27
                        NTopAdd3 = 0
                    End If
            End Select

            If DrmForw = 0 Then
                NTop3 = NTop3 - NTopAdd3
                If NTop3 < 0 - (HeGK) Then
                    NTop3 = NTop3 + HeGK
                End If
            Else
                NTop3 = NTop3 + NTopAdd3
                If NTop3 > 0 Then
                    NTop3 = NTop3 - HeGK
                End If
            End If
            DRMG(2).Top = NTop3
            System.Windows.Forms.Application.DoEvents()
            If DrmActLevel = 27 Then
                Exit Do
            End If
        Loop
    End Sub
    Private Sub DRM_Stop()
        Dim dum As Long

        If FcEnd = True Then
            Exit Sub
        End If

        RndRelWrite_MAIN()
        UsrRndWrite()
        BOTHYO("停止")
        If SD1 = SD2 And SD2 = SD3 Then
            WIN_NO = SD1
            Waku_GO(2)
            If SD1 = 1 Then
                SndGO(5)
            Else
                SndGO(4)
            End If
            dum = TMwaitMM(1000 * アタリ静止時間)
            Waku_STP()
            dum = TMwaitMM(100)
            If アタリ表示 = True Then
                SltHyo.ShowDialog()
            End If
        Else
            SndGO(3)
            Waku_STP()

            dum = TMwaitMM(1000 * ハズレ静止時間)

            If ハズレ表示 = True Then
                If REACH_STP = True Then
                    WIN_NO = 17
                Else
                    WIN_NO = 18
                End If
                SltHyo.ShowDialog()
            End If
            If REACH_STP = True Then
                WIN_NO = 17
            Else
                WIN_NO = 18
            End If
        End If
        If LogUse = True Then
            LogFileWrite()
        End If
        BOT1.Visible = False

        NiniAtari = 0


        DRMACT = False
        DRMSTP = False
        REACH_STP = False
        DRMSTP2 = False
        DRMSTP3 = False
        WaitCnt = 0
        OutReady = False
        StartLockReady = False

        BOTHYO("スタート")
        If 状態表示 = True Then
            BOT1.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Pattern 11 reach: like DRM_RCHSTP1 without the stop press, but after landing on Vdat(SD3)
    ''' the drum keeps its one-pixel step, runs on for about DRM_H/3 ticks, then reverses at one
    ''' pixel per tick until it is back on Vdat(SD3). With DRM_H 90 it goes about 30 pixels past
    ''' before sliding back.
    ''' </summary>
    Private Sub DRM_RCHSTP2()
        Dim shot As Long
        Dim shot3 As Long
        Dim DrmMov As Long
        DrmActLevel = 19
        Do While FcEnd <> True
            DrmMov = TMwaitMM(回転間隔3)
            If DrmForw = 0 Then
                shot3 = DrmSabun(NTop3, SD3, 0)
            Else
                shot3 = DrmSabun(NTop3, SD3, 1)
            End If
            Select Case DrmActLevel
                Case 19
                    停止2 = timeGetTime()
                    経過2 = (CDbl(停止2) - CDbl(開始2)) / 1000
                    If 経過2 >= リーチ時間 Then
                        DrmActLevel = 20
                    End If
                Case 20
                    If 2 * HeSig < shot3 And shot3 < 4 * HeSig Then
                        DrmActLevel = 21
                        NTopAdd3 = TopSpeed3 / 2
                    End If
                Case 21
                    If shot3 < 2 * HeSig Then
                        NTopAdd3 = TopSpeed3 / 4
                        DrmActLevel = 22
                        If shot3 < HeSig Then
                            NTopAdd3 = TopSpeed3 / 8
                            DrmActLevel = 23
                        End If
                    End If
                Case 22
                    If shot3 < HeSig Then
                        NTopAdd3 = TopSpeed3 / 8
                        DrmActLevel = 23
                        If shot3 < 150 Then
                            NTopAdd3 = 3
                            DrmActLevel = 24
                            If shot3 < 80 Then
                                NTopAdd3 = 2
                                DrmActLevel = 25
                            End If
                        End If
                    End If
                Case 23
                    If shot3 < 150 Then
                        NTopAdd3 = 3
                        DrmActLevel = 24
                        If shot3 < 80 Then
                            NTopAdd3 = 2
                            DrmActLevel = 25
                        End If

                    End If
                Case 24
                    If shot3 < 80 Then
                        NTopAdd3 = 2
                        DrmActLevel = 25
                    End If
                Case 25
                    If shot3 < 20 Then
                        NTopAdd3 = 1
                        DrmActLevel = 26
                    End If
                Case 26
                    If NTop3 = Vdat(SD3) Then
                        DrmActLevel = 27
                        DrmMov = TMwaitMM(200)
                    End If
                Case 27
                    shot = shot + 1
                    ' The local shot counts ticks here, not distance; it starts at 0 on every
                    ' call.
                    If shot >= DRM_H / 3 Then
                        NTopAdd3 = -1
                        DrmActLevel = 28
                    End If
                Case 28
                    If NTop3 = Vdat(SD3) Then
                        NTopAdd3 = 0
                        DrmActLevel = 29
                    End If
            End Select
            ' Shows the current level followed by NTop3 in CmdLV on every tick.
            CmdLV.Text = CStr(DrmActLevel) & Str(NTop3)
            ' With a negative step the drum runs against DrmForw, so the wrap test is chosen by
            ' the sign of NTopAdd3 as well as by the direction.
            If DrmForw = 0 Then
                NTop3 = NTop3 - NTopAdd3
                If NTop3 < 0 - (HeGK) And NTopAdd3 >= 0 Then
                    NTop3 = NTop3 + HeGK
                End If
                If NTop3 > 0 And NTopAdd3 < 0 Then
                    NTop3 = NTop3 - HeGK
                End If
            Else
                NTop3 = NTop3 + NTopAdd3
                If NTop3 > 0 And NTopAdd3 >= 0 Then
                    NTop3 = NTop3 - HeGK
                End If
                If NTop3 < 0 - (HeGK) And NTopAdd3 < 0 Then
                    NTop3 = NTop3 + HeGK
                End If
            End If
            DRMG(2).Top = NTop3
            System.Windows.Forms.Application.DoEvents()
            If DrmActLevel = 29 Then
                Exit Do
            End If
        Loop
    End Sub
    ''' <summary>
    ''' Stops drum 3 first on SD2 (wrapped to 1 if above Drm_suu), pauses with TMwaitMM(200), then
    ''' creeps at 3, 2 and 1 pixels per tick in the same direction to SD3, finishing at level 30.
    ''' </summary>
    Private Sub DRM_RCHSTP2A()
        Dim shot3 As Long
        Dim DrmMov As Long
        DrmActLevel = 19
        Dim SDwork As Integer
        SDwork = SD2
        If SDwork > Drm_suu Then
            SDwork = 1
        End If
        Do While FcEnd <> True
            DrmMov = TMwaitMM(回転間隔3)
            If DrmForw = 0 Then
                shot3 = DrmSabun(NTop3, SDwork, 0)
            Else
                shot3 = DrmSabun(NTop3, SDwork, 1)
            End If
            Select Case DrmActLevel
                Case 19
                    停止2 = timeGetTime()
                    経過2 = (CDbl(停止2) - CDbl(開始2)) / 1000
                    If 経過2 >= リーチ時間 Then
                        DrmActLevel = 20
                    End If
                Case 20
                    If 2 * HeSig < shot3 And shot3 < 4 * HeSig Then
                        DrmActLevel = 21
                        NTopAdd3 = TopSpeed3 / 2
                    End If
                Case 21
                    If shot3 < 2 * HeSig Then
                        NTopAdd3 = TopSpeed3 / 4
                        DrmActLevel = 22
                        If shot3 < 150 Then
                            NTopAdd3 = 3
                            DrmActLevel = 24
                        End If
                    End If
                Case 22
                    If shot3 < HeSig Then
                        NTopAdd3 = TopSpeed3 / 8
                        DrmActLevel = 23
                        If shot3 < 150 Then
                            NTopAdd3 = 3
                            DrmActLevel = 24
                        End If
                    End If
                Case 23
                    If shot3 < 150 Then
                        NTopAdd3 = 3
                        DrmActLevel = 24
                    End If

                Case 24
                    If shot3 < 80 Then
                        NTopAdd3 = 2
                        DrmActLevel = 25
                    End If
                Case 25
                    If shot3 < 40 Then
                        NTopAdd3 = 1
                        DrmActLevel = 26
                    End If
                Case 26
                    ' From here on the target becomes SD3, so from the next tick shot measures the
                    ' distance to SD3 instead of SD2.
                    If NTop3 = Vdat(SDwork) Then
                        DrmActLevel = 27
                        DrmMov = TMwaitMM(200)
                        SDwork = SD3
                        NTopAdd3 = 3
                    End If
                Case 27
                    If shot3 < 80 Then
                        NTopAdd3 = 2
                        DrmActLevel = 28
                    End If
                Case 28
                    If shot3 < 20 Then
                        NTopAdd3 = 1
                        DrmActLevel = 29
                    End If

                Case 29
                    If NTop3 = Vdat(SD3) Then
                        NTopAdd3 = 0
                        DrmActLevel = 30
                    End If
            End Select
            If DrmForw = 0 Then
                NTop3 = NTop3 - NTopAdd3
                If NTop3 < 0 - (HeGK) Then
                    NTop3 = NTop3 + HeGK
                End If
            Else
                NTop3 = NTop3 + NTopAdd3
                If NTop3 > 0 Then
                    NTop3 = NTop3 - HeGK
                End If
            End If
            DRMG(2).Top = NTop3
            System.Windows.Forms.Application.DoEvents()
            If DrmActLevel = 30 Then
                Exit Do
            End If
        Loop
    End Sub
    ''' <summary>
    ''' Pattern 15 after DRM_RCHSTP4PRE, with all three drums resting on symbol Drm_suu. The three
    ''' drums then move as one strip in rounds, each accelerating to twice TopSpeed3 and stopping
    ''' exactly on a target that alternates between PreSD3 and a random other symbol SDwork,
    ''' starting with either. The first round begun after リーチ時間 + 3 targets PreSD3 and ends the
    ''' routine, copying the position to drums 1 and 2 and restoring SD1-SD3 from PreSD1-3.
    ''' </summary>
    Private Sub DRM_RCHSTP7()
        Dim shot3 As Long
        Dim SDwork As Integer
        Dim DmChange2 As Boolean
        Dim dum As Long
        Dim PridrmAct As Integer
        Dim RevRol As Boolean
        Randomize()
Retry:
        ' Rolls 1..Drm_suu and retries whenever the roll is Drm_suu, the symbol the drums are
        ' showing now.
        SDwork = Int(Rnd() * Drm_suu) + 1
        If SDwork <> Drm_suu Then
            GoTo SDwork_OK
        End If
        System.Windows.Forms.Application.DoEvents()
        GoTo Retry
SDwork_OK:

        If Rnd() < 0.5 Then
            RevRol = True
        Else
            RevRol = False

        End If
        DmChange2 = False
RestartAll:
        '変数キャンセル
        DrmActLevel = 20
        If RevRol = True Then
            PridrmAct = PreSD3
            RevRol = False
        Else
            PridrmAct = SDwork
            RevRol = True

        End If
        停止2 = timeGetTime()
        経過2 = (CDbl(停止2) - CDbl(開始2)) / 1000
        ' Checked once per round, so the final PreSD3 round starts at the first round boundary
        ' after the limit; a round already under way always finishes on its own target first.
        If 経過2 >= リーチ時間 + 3 Then
            DmChange2 = True
            PridrmAct = PreSD3
        End If
RestartStop:
        If FcEnd = True Then
            Exit Sub
        End If
        dum = TMwaitMM(回転間隔3)
        If DrmForw = 0 Then
            shot3 = DrmSabun(NTop3, PridrmAct, 0)
        Else
            shot3 = DrmSabun(NTop3, PridrmAct, 1)
        End If
        Select Case DrmActLevel
            Case 20
                ' Each round starts from rest, because the previous stage ends with the step at 0,
                ' and accelerates by TopINC per tick until it reaches twice TopSpeed3.
                If NTopAdd3 < TopSpeed3 * 2 Then
                    NTopAdd3 = NTopAdd3 + TopINC
                Else
                    DrmActLevel = 21
                End If

            Case 21
                ' Braking is held back until the drum is within twice TopSpeed3 of the target
                ' offset; level 22 then waits for the one-to-two-cell window.
                If Math.Abs(NTop3 - Vdat(PridrmAct)) <= TopSpeed3 * 2 And Math.Abs(NTop3) > Vdat(PridrmAct) Then
                    DrmActLevel = 22

                End If
            Case 22
                If HeSig < shot3 And shot3 < 2 * HeSig Then
                    DrmActLevel = 23
                    NTopAdd3 = TopSpeed3 / 2

                End If
            Case 23
                If shot3 < HeSig Then
                    DrmActLevel = 24
                    NTopAdd3 = TopSpeed3 / 2
                    If shot3 < 50 Then
                        NTopAdd3 = 5
                        DrmActLevel = 26
                    End If

                End If
            Case 24
                If shot3 < HeSig / 2 Then
                    NTopAdd3 = TopSpeed3 / 4
                    DrmActLevel = 25
                    If shot3 < 50 Then
                        NTopAdd3 = 5
                        DrmActLevel = 26
                    End If
                End If
            Case 25
                If shot3 < 50 Then
                    NTopAdd3 = 5
                    DrmActLevel = 26
                End If
            Case 26
                If shot3 < 15 Then
                    NTopAdd3 = 3
                    DrmActLevel = 27
                End If
            Case 27
                If shot3 < 5 Then
                    NTopAdd3 = 1
                    DrmActLevel = 28
                End If
            Case 28
                If NTop3 = Vdat(PridrmAct) Then
                    DrmActLevel = 29
                    NTopAdd3 = 0
                    dum = TMwaitMM(200)
                End If
        End Select

        If DrmForw = 0 Then
            NTop3 = NTop3 - NTopAdd3
            If NTop3 < 0 - (HeGK) Then
                NTop3 = NTop3 + HeGK
            End If
        Else
            NTop3 = NTop3 + NTopAdd3
            If NTop3 > 0 Then
                NTop3 = NTop3 - HeGK
            End If
        End If
        ' All three controls follow NTop3, so the drums move as one strip; this starts without a
        ' jump because all three already rest on Vdat(Drm_suu).
        DRMG(0).Top = NTop3
        DRMG(1).Top = NTop3
        DRMG(2).Top = NTop3
        System.Windows.Forms.Application.DoEvents()
        If DrmActLevel = 29 Then
            GoTo NextFor
        End If
        GoTo RestartStop
NextFor:
        System.Windows.Forms.Application.DoEvents()
        If DrmActLevel = 29 And DmChange2 = True Then
            NTop1 = NTop3
            NTop2 = NTop3
            SD1 = PreSD1
            SD2 = PreSD2
            SD3 = PreSD3
            Exit Sub

        End If
        GoTo RestartAll

    End Sub
    ''' <summary>
    ''' Pattern 16 after DRM_RCHSTP4PRE has stopped drum 3 on SD3, with drums 1 and 2 one symbol
    ''' before it: the frame pauses and restarts as pattern 1, then drums 1 and 2 move together at
    ''' 3, 2 and 1 pixels per tick until NTop1 equals Vdat(SD3). With DRM_H 100 that is 100 pixels:
    ''' 3 per tick until under 50, 2 until under 20, then 1.
    ''' </summary>
    Private Sub DRM_RCHSTP8()
        Dim shot3 As Long
        Dim dum As Long
        Dim PridrmAct As Integer
        Randomize()
        Waku_STP()
        dum = TMwaitMM(1000)
        Waku_GO(1)
        DrmActLevel = 20
        ' SD3 was not touched by the staging in DRM_Start, so it already holds the real symbol the
        ' two drums must reach.
        PridrmAct = SD3
        NTopAdd1 = 3
        Do While FcEnd <> True
            dum = TMwaitMM(回転間隔3)
            If DrmForw = 0 Then
                shot3 = DrmSabun(NTop1, PridrmAct, 0)
            Else
                shot3 = DrmSabun(NTop1, PridrmAct, 1)
            End If

            Select Case DrmActLevel
                Case 20
                    If shot3 < 100 Then
                        NTopAdd1 = 3
                        DrmActLevel = 21
                    End If

                Case 21
                    If shot3 < 50 Then
                        NTopAdd1 = 2
                        DrmActLevel = 22
                    End If
                Case 22
                    If shot3 < 20 Then
                        NTopAdd1 = 1
                        DrmActLevel = 23
                    End If
                Case 23
                    If NTop1 = Vdat(PridrmAct) Then
                        DrmActLevel = 24
                        NTopAdd1 = 0
                        dum = TMwaitMM(200)
                    End If
            End Select
            If DrmForw = 0 Then
                NTop1 = NTop1 - NTopAdd1
                If NTop1 < 0 - (HeGK) Then
                    NTop1 = NTop1 + HeGK
                End If
            Else
                NTop1 = NTop1 + NTopAdd1
                If NTop1 > 0 Then
                    NTop1 = NTop1 - HeGK
                End If
            End If
            DRMG(0).Top = NTop1
            DRMG(1).Top = NTop1
            System.Windows.Forms.Application.DoEvents()
            ' On arrival drum 2's position is copied from drum 1 and SD1-SD3 are restored so
            ' DRM_Stop and the log see the real result.
            If DrmActLevel = 24 Then
                NTop2 = NTop1
                SD1 = PreSD1
                SD2 = PreSD2
                SD3 = PreSD3
                Exit Do
            End If
        Loop
    End Sub
    ''' <summary>
    ''' Pattern 21, a miss: after リーチ時間 drum 3 slows and stops exactly on SD2 so all three appear to
    ''' match, pauses, then speeds up by one pixel per tick while more than half a cell remains to
    ''' the next symbol along the direction of travel, and creeps onto it at 2 and 1 pixels.
    ''' DRM_Start has already set SD3 to that same symbol.
    ''' </summary>
    Private Sub DRM_RCHSTP3()
        Dim shot3 As Long
        Dim DrmMov As Long
        DrmActLevel = 19
        Dim SDwork As Integer
        SDwork = SD2
        Do While FcEnd <> True
            DrmMov = TMwaitMM(回転間隔3)
            If DrmForw = 0 Then
                shot3 = DrmSabun(NTop3, SDwork, 0)
            Else
                shot3 = DrmSabun(NTop3, SDwork, 1)
            End If

            Select Case DrmActLevel
                Case 19
                    停止2 = timeGetTime()
                    経過2 = (CDbl(停止2) - CDbl(開始2)) / 1000
                    If 経過2 >= リーチ時間 Then
                        DrmActLevel = 20
                    End If
                Case 20
                    If 2 * HeSig < shot3 And shot3 < 4 * HeSig Then
                        DrmActLevel = 21
                        NTopAdd3 = TopSpeed3 / 2
                    End If
                Case 21
                    If shot3 < 2 * HeSig Then
                        NTopAdd3 = TopSpeed3 / 4
                        DrmActLevel = 22
                    End If
                Case 22
                    If shot3 < HeSig Then
                        NTopAdd3 = TopSpeed3 / 8
                        DrmActLevel = 23

                        If shot3 < 150 Then
                            NTopAdd3 = 3
                            DrmActLevel = 24
                            If shot3 < 80 Then
                                NTopAdd3 = 2
                                DrmActLevel = 25
                            End If
                        End If
                    End If

                Case 23
                    If shot3 < 150 Then
                        NTopAdd3 = 3
                        DrmActLevel = 24
                    End If
                Case 24
                    If shot3 < 80 Then
                        NTopAdd3 = 2
                        DrmActLevel = 25
                    End If
                Case 25
                    If shot3 < 20 Then
                        NTopAdd3 = 1
                        DrmActLevel = 26
                    End If
                Case 26
                    If NTop3 = Vdat(SDwork) Then
                        DrmActLevel = 27
                        DrmMov = TMwaitMM(200)
                        If DrmForw = 0 Then
                            SDwork = SD2 + 1
                            If SDwork > Drm_suu Then
                                SDwork = 1
                            End If
                        Else
                            SDwork = SD2 - 1
                            If SDwork = 0 Then
                                SDwork = Drm_suu
                            End If
                        End If
                    End If

                Case 27
                    ' Starting from the one-pixel landing step, the step grows by one per tick for
                    ' the first half cell and then drops back to 2 and 1 for the final approach.
                    If shot3 > HeSig / 2 Then
                        NTopAdd3 = NTopAdd3 + 1
                    Else
                        DrmActLevel = 28
                    End If
                Case 28
                    If shot3 < 80 Then
                        NTopAdd3 = 2
                        DrmActLevel = 29
                    End If
                Case 29
                    If shot3 < 20 Then
                        NTopAdd3 = 1
                        DrmActLevel = 30
                    End If

                Case 30
                    If NTop3 = Vdat(SDwork) Then
                        DrmActLevel = 31
                    End If
            End Select
            If DrmForw = 0 Then
                NTop3 = NTop3 - NTopAdd3
                If NTop3 < 0 - (HeGK) Then
                    NTop3 = NTop3 + HeGK
                End If
            Else
                NTop3 = NTop3 + NTopAdd3
                If NTop3 > 0 Then
                    NTop3 = NTop3 - HeGK
                End If
            End If
            DRMG(2).Top = NTop3
            System.Windows.Forms.Application.DoEvents()
            If DrmActLevel = 31 Then
                Exit Do
            End If
        Loop
    End Sub
    ''' <summary>
    ''' Brings the still-moving drum 3 to an exact stop on a neighbour of SD2 chosen at random (SD2
    ''' + 1 or SD2 - 1, wrapping 0 to Drm_suu and Drm_suu + 1 to 1), or on SD3 for patterns 15 and
    ''' 16, using its own levels 50-56. For example SD2 = 1 with the second branch gives 0, which
    ''' becomes Drm_suu.
    ''' </summary>
    Private Sub DRM_RCHSTP4PRE()
        Dim shot3 As Long

        DrmActLevel = 50
        Dim SDwork As Integer
        Dim dum As Long
        Randomize()

        If Rnd() < 0.5 Then
            SDwork = SD2 + 1
        Else
            SDwork = SD2 - 1

        End If
        If SDwork = 0 Then
            SDwork = Drm_suu
        End If
        If SDwork > Drm_suu Then
            SDwork = 1
        End If
        ' For pattern 15 SD3 holds the staged symbol Drm_suu; for pattern 16 it holds the real
        ' symbol.
        If StopPT = 15 Then
            SDwork = SD3
        End If
        If StopPT = 16 Then
            SDwork = SD3
        End If
        Do
            If FcEnd = True Then
                Exit Sub
            End If
            dum = TMwaitMM(回転間隔3)
            If DrmForw = 0 Then
                shot3 = DrmSabun(NTop3, SDwork, 0)
            Else
                shot3 = DrmSabun(NTop3, SDwork, 1)
            End If

            Select Case DrmActLevel
                Case 50
                    If HeSig < shot3 And shot3 < 2 * HeSig Then
                        DrmActLevel = 51
                        NTopAdd3 = TopSpeed3 / 2
                    End If
                Case 51
                    If shot3 < HeSig Then
                        NTopAdd3 = TopSpeed3 / 4
                        DrmActLevel = 52
                        If shot3 < 80 Then
                            NTopAdd3 = 3
                            DrmActLevel = 53
                        End If
                    End If
                Case 52
                    If shot3 < 80 Then
                        NTopAdd3 = 3
                        DrmActLevel = 53
                    End If
                Case 53
                    If shot3 < 30 Then
                        NTopAdd3 = 2
                        DrmActLevel = 54
                    End If
                Case 54
                    If shot3 < 10 Then
                        NTopAdd3 = 1
                        DrmActLevel = 55
                    End If
                Case 55
                    If NTop3 = Vdat(SDwork) Then
                        DrmActLevel = 56
                        NTopAdd3 = 0
                    End If
            End Select
            If DrmForw = 0 Then
                NTop3 = NTop3 - NTopAdd3
                If NTop3 < 0 - (HeGK) Then
                    NTop3 = NTop3 + HeGK
                End If
            Else
                NTop3 = NTop3 + NTopAdd3
                If NTop3 > 0 Then
                    NTop3 = NTop3 - HeGK
                End If
            End If
            DRMG(2).Top = NTop3
            System.Windows.Forms.Application.DoEvents()
            If DrmActLevel = 56 Then
                Exit Do
            End If
        Loop
        ' Pattern 15 pauses once more after the stop, before DRM_RCHSTP7 starts moving all three
        ' drums together.
        If StopPT = 15 Then
            dum = TMwaitMM(200)

        End If
    End Sub
    ''' <summary>
    ''' Patterns 12 and 22: repeated rounds in which drum 3 starts from rest, accelerates by TopINC
    ''' to twice TopSpeed3, waits until it is within that distance of the round's target, slows
    ''' through half and quarter of TopSpeed3 to 5, 3 and 1 pixels, lands exactly and pauses. The
    ''' first round targets SD2 and later rounds the random neighbour SDwork; the first round begun
    ''' after リーチ時間 + 3 targets SD3 and ends the routine.
    ''' </summary>
    Private Sub DRM_RCHSTP4()
        Dim shot3 As Long
        Dim SDwork As Integer
        Dim DmChange1 As Boolean
        Dim DmChange2 As Boolean
        Dim dum As Long
        Dim PridrmAct As Integer
        Randomize()
        If Rnd() < 0.5 Then
            SDwork = SD2 + 1
        Else
            SDwork = SD2 - 1

        End If
        If SDwork = 0 Then
            SDwork = Drm_suu
        End If
        If SDwork > Drm_suu Then
            SDwork = 1
        End If
        DmChange1 = True
        DmChange2 = False
RestartAll:
        '変数キャンセル
        DrmActLevel = 20
        If DmChange1 = True Then
            PridrmAct = SD2
            DmChange1 = False
        Else
            PridrmAct = SDwork

        End If
        停止2 = timeGetTime()
        経過2 = (CDbl(停止2) - CDbl(開始2)) / 1000
        If 経過2 >= リーチ時間 + 3 Then
            DmChange2 = True
            PridrmAct = SD3
        End If
RestartStop:
        If FcEnd = True Then
            Exit Sub
        End If
        dum = TMwaitMM(回転間隔3)
        If DrmForw = 0 Then
            shot3 = DrmSabun(NTop3, PridrmAct, 0)
        Else
            shot3 = DrmSabun(NTop3, PridrmAct, 1)
        End If
        Select Case DrmActLevel
            Case 20
                If NTopAdd3 < TopSpeed3 * 2 Then
                    NTopAdd3 = NTopAdd3 + TopINC
                Else
                    DrmActLevel = 21
                End If

            Case 21
                If Math.Abs(NTop3 - Vdat(PridrmAct)) <= TopSpeed3 * 2 And Math.Abs(NTop3) > Vdat(PridrmAct) Then
                    DrmActLevel = 22

                End If
            Case 22
                If HeSig < shot3 And shot3 < 2 * HeSig Then
                    DrmActLevel = 23

                End If
            Case 23
                If shot3 < HeSig Then
                    DrmActLevel = 24
                    NTopAdd3 = TopSpeed3 / 2

                End If
            Case 24
                If shot3 < HeSig / 2 Then
                    NTopAdd3 = TopSpeed3 / 4
                    DrmActLevel = 25
                    ' When the distance is already small at this threshold, the 50- and 15-pixel
                    ' checks on the same tick move straight to the slower stages.
                    If shot3 < 50 Then
                        NTopAdd3 = 5
                        DrmActLevel = 26
                    End If
                    If shot3 < 15 Then
                        NTopAdd3 = 3
                        DrmActLevel = 27
                    End If

                End If
            Case 25
                If shot3 < 50 Then
                    NTopAdd3 = 5
                    DrmActLevel = 26
                End If
            Case 26
                If shot3 < 15 Then
                    NTopAdd3 = 3
                    DrmActLevel = 27
                End If
            Case 27
                If shot3 < 5 Then
                    NTopAdd3 = 1
                    DrmActLevel = 28
                End If
            Case 28
                If NTop3 = Vdat(PridrmAct) Then
                    DrmActLevel = 29
                    NTopAdd3 = 0
                    dum = TMwaitMM(200)
                End If
        End Select

        If DrmForw = 0 Then
            NTop3 = NTop3 - NTopAdd3
            If NTop3 < 0 - (HeGK) Then
                NTop3 = NTop3 + HeGK
            End If
        Else
            NTop3 = NTop3 + NTopAdd3
            If NTop3 > 0 Then
                NTop3 = NTop3 - HeGK
            End If
        End If
        DRMG(2).Top = NTop3
        System.Windows.Forms.Application.DoEvents()
        If DrmActLevel = 29 Then
            GoTo NextFor
        End If
        GoTo RestartStop
NextFor:
        ' Only the round that targeted SD3 leaves; every other round goes back to RestartAll for
        ' another target.
        If DrmActLevel = 29 And DmChange2 = True Then
            Exit Sub

        End If
        System.Windows.Forms.Application.DoEvents()
        GoTo RestartAll

    End Sub
   ''' <summary>
   ''' Patterns 13 and 23: the same rounds as DRM_RCHSTP4, but drum 3 travels against DrmForw and
   ''' the target alternates between SD2 and the neighbour SDwork on every round until the final SD3
   ''' round.
   ''' </summary>
   Private Sub DRM_RCHSTP5()
        Dim shot3 As Long
        Dim SDwork As Integer
        Dim DmChange1 As Boolean
        Dim DmChange2 As Boolean
        Dim dum As Long
        Dim PridrmAct As Integer
        Randomize()
        If Rnd() < 0.5 Then
            SDwork = SD2 + 1
        Else
            SDwork = SD2 - 1

        End If
        If SDwork = 0 Then
            SDwork = Drm_suu
        End If
        If SDwork > Drm_suu Then
            SDwork = 1
        End If
        DmChange1 = True
        DmChange2 = False
RestartAll:
        '変数キャンセル
        DrmActLevel = 20
        If DmChange1 = True Then
            PridrmAct = SD2
            DmChange1 = False
        Else
            PridrmAct = SDwork
            DmChange1 = True

        End If
        停止2 = timeGetTime()
        経過2 = (CDbl(停止2) - CDbl(開始2)) / 1000
        If 経過2 >= リーチ時間 + 3 Then
            DmChange2 = True
            PridrmAct = SD3
        End If
RestartStop:
        If FcEnd = True Then
            Exit Sub
        End If
        dum = TMwaitMM(回転間隔3)
        ' The direction flag passed to DrmSabun is swapped together with the sign of the step
        ' below; if only one were swapped, the distance would be measured the wrong way round the
        ' strip.
        If DrmForw = 0 Then
            shot3 = DrmSabun(NTop3, PridrmAct, 1)
        Else
            shot3 = DrmSabun(NTop3, PridrmAct, 0)
        End If
        Select Case DrmActLevel
            Case 20
                If NTopAdd3 < TopSpeed3 * 2 Then
                    NTopAdd3 = NTopAdd3 + TopINC
                Else
                    DrmActLevel = 21
                End If

            Case 21
                If Math.Abs(NTop3 - Vdat(PridrmAct)) <= TopSpeed3 * 2 And Math.Abs(NTop3) > Vdat(PridrmAct) Then
                    DrmActLevel = 22

                End If
            Case 22
                If HeSig < shot3 And shot3 < 2 * HeSig Then
                    DrmActLevel = 23

                End If
            Case 23
                If shot3 < HeSig Then
                    DrmActLevel = 24
                    NTopAdd3 = TopSpeed3 / 2

                End If
            Case 24
                If shot3 < HeSig / 2 Then
                    NTopAdd3 = TopSpeed3 / 4
                    DrmActLevel = 25
                    If shot3 < 50 Then
                        NTopAdd3 = 5
                        DrmActLevel = 26
                    End If
                    If shot3 < 15 Then
                        NTopAdd3 = 3
                        DrmActLevel = 27
                    End If

                End If
            Case 25
                If shot3 < 50 Then
                    NTopAdd3 = 5
                    DrmActLevel = 26
                End If
            Case 26
                If shot3 < 15 Then
                    NTopAdd3 = 3
                    DrmActLevel = 27
                End If
            Case 27
                If shot3 < 5 Then
                    NTopAdd3 = 1
                    DrmActLevel = 28
                End If
            Case 28
                If NTop3 = Vdat(PridrmAct) Then
                    DrmActLevel = 29
                    NTopAdd3 = 0
                    dum = TMwaitMM(200)
                End If
        End Select

        If DrmForw = 0 Then
            NTop3 = NTop3 + NTopAdd3
            If NTop3 > 0 Then
                NTop3 = NTop3 - HeGK
            End If
        Else
            NTop3 = NTop3 - NTopAdd3
            If NTop3 < 0 - (HeGK) Then
                NTop3 = NTop3 + HeGK
            End If
        End If
        DRMG(2).Top = NTop3
        System.Windows.Forms.Application.DoEvents()
        If DrmActLevel = 29 Then
            GoTo NextFor
        End If
        GoTo RestartStop
NextFor:
        System.Windows.Forms.Application.DoEvents()
        If DrmActLevel = 29 And DmChange2 = True Then
            Exit Sub

        End If
        GoTo RestartAll

    End Sub
    ''' <summary>
    ''' Patterns 14 and 24: the same rounds and alternating targets as DRM_RCHSTP5, but the
    ''' direction flips after every round, starting against DrmForw (DrmForw 0 gives RevRol False,
    ''' which moves Top upward).
    ''' </summary>
    Private Sub DRM_RCHSTP6()
        Randomize()
        Dim shot3 As Long
        Dim SDwork As Integer

        Dim dum As Long
        Dim PridrmAct As Integer
        Dim DmChange1 As Boolean
        Dim DmChange2 As Boolean
        Dim RevRol As Boolean

        If Rnd() < 0.5 Then
            SDwork = SD2 + 1
        Else
            SDwork = SD2 - 1

        End If
        If SDwork = 0 Then
            SDwork = Drm_suu
        End If
        If SDwork > Drm_suu Then
            SDwork = 1
        End If
        DmChange1 = True
        DmChange2 = False
        If DrmForw = 0 Then
            RevRol = False
        Else
            RevRol = True
        End If
RestartAll:
        '変数キャンセル
        DrmActLevel = 20
        If DmChange1 = True Then
            PridrmAct = SD2
            DmChange1 = False
        Else
            PridrmAct = SDwork
            DmChange1 = True

        End If
        停止2 = timeGetTime()
        経過2 = (CDbl(停止2) - CDbl(開始2)) / 1000
        If 経過2 >= リーチ時間 + 3 Then
            DmChange2 = True
            PridrmAct = SD3
        End If
RestartStop:
        If FcEnd = True Then
            Exit Sub
        End If
        dum = TMwaitMM(回転間隔3)
        ' RevRol False measures and moves with Top increasing; RevRol True with Top decreasing.
        If RevRol = False Then
            shot3 = DrmSabun(NTop3, PridrmAct, 1)
        End If
        If RevRol = True Then
            shot3 = DrmSabun(NTop3, PridrmAct, 0)
        End If
        Select Case DrmActLevel
            Case 20
                If NTopAdd3 < TopSpeed3 * 2 Then
                    NTopAdd3 = NTopAdd3 + TopINC

                Else
                    DrmActLevel = 21
                End If

            Case 21
                If Math.Abs(NTop3 - Vdat(PridrmAct)) <= TopSpeed3 * 2 And Math.Abs(NTop3) > Vdat(PridrmAct) Then
                    DrmActLevel = 22

                End If
            Case 22
                If HeSig < shot3 And shot3 < 2 * HeSig Then
                    DrmActLevel = 23

                End If
            Case 23
                If shot3 < HeSig Then
                    DrmActLevel = 24
                    NTopAdd3 = TopSpeed3 / 2
                    If shot3 < 50 Then
                        NTopAdd3 = 5
                        DrmActLevel = 26

                    End If
                End If
            Case 24
                If shot3 < HeSig / 2 Then
                    NTopAdd3 = TopSpeed3 / 4
                    DrmActLevel = 25
                    If shot3 < 50 Then
                        NTopAdd3 = 5
                        DrmActLevel = 26
                    End If
                    If shot3 < 15 Then
                        NTopAdd3 = 3
                        DrmActLevel = 27
                    End If
                End If
            Case 25
                If shot3 < 50 Then
                    NTopAdd3 = 5
                    DrmActLevel = 26
                End If
            Case 26
                If shot3 < 15 Then
                    NTopAdd3 = 3
                    DrmActLevel = 27
                End If
            Case 27
                If shot3 < 5 Then
                    NTopAdd3 = 1
                    DrmActLevel = 28
                End If
            Case 28
                If NTop3 = Vdat(PridrmAct) Then
                    DrmActLevel = 29
                    NTopAdd3 = 0
                    dum = TMwaitMM(200)
                End If
        End Select

        If RevRol = False Then
            NTop3 = NTop3 + NTopAdd3
            If NTop3 > 0 Then
                NTop3 = NTop3 - HeGK
            End If
        End If
        If RevRol = True Then
            NTop3 = NTop3 - NTopAdd3
            If NTop3 < 0 - (HeGK) Then
                NTop3 = NTop3 + HeGK
            End If
        End If
        DRMG(2).Top = NTop3
        System.Windows.Forms.Application.DoEvents()
        If DrmActLevel = 29 Then
            GoTo NextFor
        End If
        GoTo RestartStop
NextFor:
        System.Windows.Forms.Application.DoEvents()
        ' Flipping RevRol here makes consecutive rounds spin in opposite directions.
        If RevRol = False Then
            RevRol = True
        Else
            RevRol = False
        End If
        If DrmActLevel = 29 And DmChange2 = True Then
            Exit Sub

        End If
        GoTo RestartAll

    End Sub


    ''' <summary>
    ''' Decides one draw's result. It rolls three random symbols, may force SD2 = SD1 for a reach
    ''' effect, and re-rolls SD3 until it differs from SD2 so the random roll alone is never a win;
    ''' it then reloads the probability file, sets TyuNum, checks for the end of the session, lets
    ''' 確率調整 overwrite SD1-SD3 with a prize, and finally picks StopPT.
    ''' </summary>
    Private Sub Data_cr()
        Dim wk As Integer
        Dim RndX As Integer
        Dim RefNum As Boolean
        Dim SDNW As Integer
        Dim SpCOD As Integer
        Randomize()
        SD1 = Int(Drm_suu * Rnd()) + 1
        SD2 = Int(Drm_suu * Rnd()) + 1
        SD3 = Int(Drm_suu * Rnd()) + 1
        Randomize()
        ' The reach roll only applies when リーチ確率 exceeds the plain chance of a match, Int(100 /
        ' Drm_suu) percent: with 10 symbols RndX is 10, and a リーチ確率 of 25 forces SD2 = SD1 on
        ' rolls 0-24 out of 0-99.
        RndX = Int(100 * (1 / Drm_suu))
        wk = Int(100 * Rnd())
        If RndX < リーチ確率 Then
            If wk < リーチ確率 Then
                SD2 = SD1


            End If
        End If
        If SD2 = SD1 Then
            StopPT = 2
        End If

        Do While SD2 = SD3
            SD3 = Int(Drm_suu * Rnd()) + 1
        Loop
        OutMatch = True
        RndRelRead_MAIN()
        本数確認()
        HonEnd = CHECK_END("")
        If HonEnd = True Then
            Exit Sub
        End If
        確率調整()
        確率変更計算()
        ' StopPT is decided from the result after 確率調整: three equal symbols mean a win and pattern
        ' 1, anything else pattern 2.
        If SD1 = SD2 And SD2 = SD3 Then
            RefNum = True
            StopPT = 1
        Else
            RefNum = False
            StopPT = 2
        End If
        ' Special patterns are only considered when SD1 is below ReachCut, the same limit
        ' DrmMovAct uses to decide whether drums 1 and 2 form a reach.
        If SD1 >= (ReachCut) Then
            Exit Sub
        End If
        Randomize()

        ' SDNW below 特殊リーチ selects a special pattern; SpCOD is then compared with running sums of
        ' SpKakuRL, entries 0-4 sharing wins among 11-15 with 16 taking the rest, and entries 6-8
        ' sharing misses among 21-23 with 24 taking the rest. With SpKakuRL(0) = 20 and
        ' SpKakuRL(1) = 30, SpCOD 15 gives 11 and SpCOD 40 gives 12.
        SDNW = Int(100 * Rnd())
        If SDNW < 特殊リーチ Then
            SpCOD = Int(100 * Rnd())
            If RefNum = True Then
                If SpCOD <= SpKakuRL(0) Then
                    StopPT = 11
                    Exit Sub
                End If
                If SpCOD <= SpKakuRL(0) + SpKakuRL(1) Then
                    StopPT = 12
                    Exit Sub
                End If
                If SpCOD <= SpKakuRL(0) + SpKakuRL(1) + SpKakuRL(2) Then
                    StopPT = 13
                    Exit Sub
                End If
                If SpCOD <= SpKakuRL(0) + SpKakuRL(1) + SpKakuRL(2) + SpKakuRL(3) Then
                    StopPT = 14
                    Exit Sub
                End If
                If SpCOD <= SpKakuRL(0) + SpKakuRL(1) + SpKakuRL(2) + SpKakuRL(3) + SpKakuRL(4) Then
                    StopPT = 15
                    Exit Sub
                Else
                    StopPT = 16
                End If

            Else
                If SpCOD <= SpKakuRL(6) Then
                    StopPT = 21
                    Exit Sub
                End If
                If SpCOD <= SpKakuRL(6) + SpKakuRL(7) Then
                    StopPT = 22
                    Exit Sub
                End If
                If SpCOD <= SpKakuRL(6) + SpKakuRL(7) + SpKakuRL(8) Then
                    StopPT = 23
                    Exit Sub
                Else
                    StopPT = 24
                End If
            End If
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Reloads the probability file and returns False as soon as any of the first Drm_suu KAK_P1
    ''' entries is zero, True when all of them are non-zero.
    ''' </summary>
    Private Function Zan_Atari(DM As String) As Boolean
        Dim ZARE As Boolean
        Dim LP_CNT As Integer
        ZARE = True

        RndRelRead_MAIN()
        For LP_CNT = 0 To Drm_suu - 1
            If KAK_P1(LP_CNT) = 0 Then
                ZARE = False
                Exit For
            End If
        Next LP_CNT
        Return ZARE
    End Function
    ''' <summary>
    ''' TyuNum is the 1-based number of the draw about to happen: misses so far (KAK_OUT2) plus all
    ''' prizes given plus one, so 7 misses and 2 prizes make draw 10. LogFileWrite uses it as the
    ''' record number.
    ''' </summary>
    Private Sub 本数確認()
        Dim TOT As Long
        Dim LP_CNT As Integer

        TOT = 0
        For LP_CNT = 0 To Drm_suu - 1
            TOT = TOT + ATASUU(LP_CNT)
        Next LP_CNT

        TyuNum = KAK_OUT2 + TOT + 1

    End Sub
    ''' <summary>
    ''' Returns True once prizes given plus misses reach ZENSUU. On the way it sets WIN_NO to 99,
    ''' shows SltHyo or a message, and calls Me.Close from inside the running draw, so the caller
    ''' has to stop the draw on True, which Data_cr does through HonEnd.
    ''' </summary>
    Private Function CHECK_END(DM As String) As Boolean
        Dim T_END As Boolean
        Dim TOT As Long
        Dim LP_CNT As Integer
        Dim dum As Long
        TOT = 0

        For LP_CNT = 0 To Drm_suu - 1
            TOT = TOT + ATASUU(LP_CNT)
        Next LP_CNT
        T_END = False

        If KAK_OUT2 + TOT >= ZENSUU Then
            WIN_NO = 99
            If 終了表示 = True Then
                SltHyo.ShowDialog()
                HonEnd = True
                Me.Close()
            Else
                Beep()

                dum = MsgBox("残り本数がなくなりました！" & vbNewLine & "処理を終了します。", MsgBoxStyle.Information, "終了")
                Me.Close()
            End If

            T_END = True

        End If
        Return T_END
    End Function
    ''' <summary>
    ''' Draws the prize by roulette: one roll is compared with the running sum of per-symbol
    ''' probabilities from KAK_P1, or KAK_P2 when KaKuse1 is set, and the first symbol whose sum
    ''' exceeds it wins. With probabilities 0.01, 0.02, 0.05 a roll of 0.025 meets sums 0.01 and
    ''' 0.03, so symbol 2 wins; 0.09 exceeds the total 0.08 and is a miss. A win counts in ATASUU,
    ''' and both probabilities drop to 0 once HONSUU is reached.
    ''' </summary>
    Friend Sub 確率調整()
        Dim LP_CNT As Integer        'ループカウンタ
        Dim nowSec As Long
        Dim Kaku1Num As Integer
        Dim X_Atari As Boolean
        Dim shot As Single
        Dim Kakuvk As Single
        Dim dum As Long
        Dim DM As Integer
        nowSec = Now.Hour * 3600 + Now.Minute * 60 + Now.Second

        Kaku1Num = 0
        If KaKuse1 = True Then
            Kaku1Num = 1
        End If

        If 1 <= NiniAtari And NiniAtari <= 16 Then
            DM = NiniAtari - 1
            If HONSUU(DM) > ATASUU(DM) Then
                Kaku1Num = 6
            End If
        End If
        ' NiniAtari 99 or 98 skips the roulette and goes straight to the miss handling below,
        ' where 98 also sets the shown symbols to NiniDrm1-3.
        If NiniAtari = 99 Or NiniAtari = 98 Then
            X_Atari = False
        Else
            X_Atari = False

            Randomize()     'ランダマイズ
            shot = Rnd()    'ランダム
            For LP_CNT = 0 To Drm_suu - 1
                Select Case Kaku1Num
                    Case 0
                        Kakuvk = Kakuvk + KAK_P1(LP_CNT)
                        If shot < Kakuvk Then
                            SD1 = CInt(LP_CNT + 1)
                            SD2 = CInt(LP_CNT + 1)
                            SD3 = CInt(LP_CNT + 1)
                            SX1 = SD1
                            SX2 = SD2
                            SX3 = SD3
                            ATASUU(LP_CNT) = ATASUU(LP_CNT) + 1
                            If HONSUU(LP_CNT) <= ATASUU(LP_CNT) Then
                                KAK_P1(LP_CNT) = 0
                                KAK_P2(LP_CNT) = 0
                            End If
                            X_Atari = True

                            Exit For
                        End If
                    Case 1
                        Kakuvk = Kakuvk + KAK_P2(LP_CNT)
                        If shot < Kakuvk Then
                            SD1 = CInt(LP_CNT + 1)
                            SD2 = CInt(LP_CNT + 1)
                            SD3 = CInt(LP_CNT + 1)
                            ATASUU(LP_CNT) = ATASUU(LP_CNT) + 1
                            If HONSUU(LP_CNT) <= ATASUU(LP_CNT) Then
                                KAK_P1(LP_CNT) = 0
                                KAK_P2(LP_CNT) = 0
                            End If
                            X_Atari = True
                            Exit For

                        End If
                End Select

            Next LP_CNT
        End If

        ' With no roulette prize: when misses have already reached the KAK_OUT1 allowance, the
        ' highest-numbered symbol with stock left is awarded instead; when no symbol has stock the
        ' form closes and FcEnd aborts the draw. Otherwise the miss is counted in KAK_OUT2 and
        ' SDnum becomes 99.
        If X_Atari = False Then
            If KAK_OUT2 >= KAK_OUT1 Then
                For LP_CNT = Drm_suu - 1 To 0 Step -1
                    If HONSUU(LP_CNT) > ATASUU(LP_CNT) Then
                        ATASUU(LP_CNT) = ATASUU(LP_CNT) + 1
                        If HONSUU(LP_CNT) <= ATASUU(LP_CNT) Then
                            KAK_P1(LP_CNT) = 0
                            KAK_P2(LP_CNT) = 0
                        End If
                        SD1 = LP_CNT + 1
                        SD2 = LP_CNT + 1
                        SD3 = LP_CNT + 1
                        X_Atari = True
                        Exit For
                    End If
                Next
                If X_Atari = False Then
                    dum = MsgBox("残り本数がなくなりました。処理を終了します。", MsgBoxStyle.Information, "終了")
                    Me.Close()
                    FcEnd = True
                    Exit Sub
                End If

            Else
                If NiniAtari = 98 Then
                    SD1 = NiniDrm1
                    SD2 = NiniDrm2
                    SD3 = NiniDrm3
                End If
                KAK_OUT2 = KAK_OUT2 + 1
                SDnum = 99
            End If
        End If
        ' SDnum carries the prize symbol, or 99 for a miss, into 確率変更計算.
        If X_Atari = True Then
            SDnum = SD1
        End If

    End Sub
    ''' <summary>
    ''' Performs the same roulette and miss handling as 確率調整 but leaves ATASUU unchanged on a
    ''' roulette win, recording only SD1-SD3 and SDnum; the forced-prize path still counts its
    ''' prize.
    ''' </summary>
    Private Sub 確率調整_R1()
        Dim LP_CNT As Integer        'ループカウンタ
        Dim nowSec As Long
        Dim Kaku1Num As Integer
        Dim X_Atari As Boolean
        Dim shot As Single
        Dim Kakuvk As Single
        Dim dum As Long
        nowSec = _
            Now.Hour * 3600 + _
            Now.Minute * 60 + _
            Now.Second
        Kaku1Num = 0
        If KaKuse1 = True Then
            Kaku1Num = 1
        End If
        X_Atari = False

        Randomize()     'ランダマイズ
        shot = Rnd()    'ランダム
        For LP_CNT = 0 To Drm_suu - 1
            Select Case Kaku1Num
                Case 0
                    Kakuvk = Kakuvk + KAK_P1(LP_CNT)
                    If shot < Kakuvk Then
                        SD1 = CInt(LP_CNT + 1)
                        SD2 = CInt(LP_CNT + 1)
                        SD3 = CInt(LP_CNT + 1)
                        SX1 = SD1
                        SX2 = SD2
                        SX3 = SD3

                        X_Atari = True
                        Exit For
                    End If
                Case 1
                    Kakuvk = Kakuvk + KAK_P2(LP_CNT)
                    If shot < Kakuvk Then
                        SD1 = CInt(LP_CNT + 1)
                        SD2 = CInt(LP_CNT + 1)
                        SD3 = CInt(LP_CNT + 1)
                        X_Atari = True
                        Exit For

                    End If
            End Select

        Next LP_CNT

        If X_Atari = False Then
            If KAK_OUT2 >= KAK_OUT1 Then
                For LP_CNT = Drm_suu - 1 To 0 Step -1
                    If HONSUU(LP_CNT) > ATASUU(LP_CNT) Then
                        ATASUU(LP_CNT) = ATASUU(LP_CNT) + 1
                        If HONSUU(LP_CNT) <= ATASUU(LP_CNT) Then
                            KAK_P1(LP_CNT) = 0
                            KAK_P2(LP_CNT) = 0
                        End If
                        SD1 = LP_CNT + 1
                        SD2 = LP_CNT + 1
                        SD3 = LP_CNT + 1
                        X_Atari = True
                        Exit For
                    End If
                Next
                If X_Atari = False Then
                    dum = MsgBox("残り本数がなくなりました。処理を終了します。", MsgBoxStyle.Information, "終了")
                    Me.Close()
                    FcEnd = True
                    Exit Sub
                End If

            Else
                KAK_OUT2 = KAK_OUT2 + 1
                SDnum = 99
            End If
        End If
        If X_Atari = True Then
            SDnum = SD1
        End If
    End Sub
    ''' <summary>
    ''' Counts a prize for SDnum 1-16 in ATASUU, zeroing both probabilities once its stock is used
    ''' up, and counts any other SDnum as a miss in KAK_OUT2.
    ''' </summary>
    Private Sub 確率調整_R2()
        Dim lpcnt As Integer
        Dim StopFin As Boolean
        StopFin = False
        If SDnum <= 16 Then
            lpcnt = SDnum - 1
            ATASUU(lpcnt) = ATASUU(lpcnt) + 1
            If HONSUU(lpcnt) <= ATASUU(lpcnt) Then
                KAK_P1(lpcnt) = 0
                KAK_P2(lpcnt) = 0
            End If
            StopFin = True
        End If

        If StopFin = False Then
            KAK_OUT2 = KAK_OUT2 + 1
        End If
    End Sub
    ''' <summary>
    ''' Recomputes the probabilities from what is left: 残本数 is ZENSUU minus prizes given and misses,
    ''' and each symbol's KAK_P1 is its remaining stock over 残本数, spreading the remaining prizes
    ''' evenly over the remaining draws. With ZENSUU 100, 50 misses, 10 prizes and a symbol at
    ''' HONSUU 5, ATASUU 2: 残本数 is 40 and KAK_P1 = 3 / 40 = 0.075. KAK_OUT3, one minus the sum, is
    ''' the miss chance.
    ''' </summary>
    Friend Sub 確率変更計算()
        Dim ATATOT As Long
        Dim lpcnt As Integer
        For lpcnt = 0 To Drm_suu - 1
            ATATOT = ATATOT + ATASUU(lpcnt)
        Next lpcnt
        残本数 = ZENSUU - (ATATOT + KAK_OUT2)
        For lpcnt = 0 To Drm_suu - 1
            ' With no draws left 残本数 is below 1 and the division is skipped, so the previous
            ' probabilities stay.
            If 残本数 >= 1 Then
                KAK_P1(lpcnt) = (HONSUU(lpcnt) - ATASUU(lpcnt)) / 残本数
                If KaKuse1 = 0 Then
                    KAK_P2(lpcnt) = KAK_P1(lpcnt)
                End If
            End If
            If KAK_P1(lpcnt) = 0 Then
                Dim wk As Single
                Dim lp2 As Integer
                wk = KAK_P1(lpcnt)
                If SDnum - 1 = lpcnt Then
                    For lp2 = 0 To Drm_suu - 1
                        If lp2 <> lpcnt Then
                            KAK_P2(lp2) = KAK_P2(lp2) + (KAK_P2(lp2) * wk)

                        End If
                    Next lp2
                End If
                KAK_P2(lpcnt) = 0
            End If
        Next lpcnt
        Dim KAKVK1 As Single
        Dim KAKVK2 As Single
        Dim KAKVK3 As Single
        Dim KAKVK4 As Single
        Dim KAKVK5 As Single
        Dim KAKVK6 As Single
        KAKVK1 = 0
        KAKVK2 = 0
        KAKVK3 = 0
        KAKVK4 = 0
        KAKVK5 = 0
        KAKVK6 = 0
        For lpcnt = 0 To Drm_suu - 1
            KAKVK1 = KAKVK1 + KAK_P1(lpcnt)
            KAKVK2 = KAKVK2 + KAK_P2(lpcnt)
        Next
        KAK_OUT3 = 1 - KAKVK1
        KakDft1 = 1 - KAKVK2
        ' A miss chance of 0 means every remaining draw must award a prize, so KAK_P2 is reset to
        ' KAK_P1 and the KaKuse1 table is switched off.
        If KAK_OUT3 = 0 Then
            KakDft1 = 0
            KaKuse1 = 0

            For lpcnt = 0 To Drm_suu - 1

                KAK_P2(lpcnt) = KAK_P1(lpcnt)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Saves the tally in KAKURND1.REC as 16 groups of HONSUU, ATASUU and KAK_P1 followed by
    ''' ZENSUU, KAK_OUT1, KAK_OUT2, KAK_OUT3 and 残本数, in exactly the order RndRelRead_MAIN reads
    ''' them back. All 16 slots are written whatever Drm_suu is; any I/O error shows a message and
    ''' ends the program through End.
    ''' </summary>
    Private Sub RndRelWrite_MAIN()     '乱数確率記録
        Dim NumberText As Integer
        Dim lpcnt As Integer        'ループカウンタ
        Dim RndLogNam As String

        'ファイルの読み込み
        'エラー時の処理を指定
        NumberText = FreeFile()

        On Error GoTo FILE_ERR

        RndLogNam = My.Application.Info.DirectoryPath & "\KAKURND1.REC"
        FileClose(NumberText)
        'オープン
        FileOpen(NumberText, RndLogNam, OpenMode.Output)

        For lpcnt = 0 To 15
            WriteLine(NumberText, HONSUU(lpcnt))
            WriteLine(NumberText, ATASUU(lpcnt))
            WriteLine(NumberText, KAK_P1(lpcnt))
        Next
        WriteLine(NumberText, ZENSUU)
        WriteLine(NumberText, KAK_OUT1)
        WriteLine(NumberText, KAK_OUT2)
        WriteLine(NumberText, KAK_OUT3)
        WriteLine(NumberText, 残本数)
        FileClose(NumberText)
        Exit Sub

FILE_ERR:
        FileClose(NumberText)
        Dim LogErr As Long
        LogErr = MsgBox("データが不正です。(KAKURND1)", vbExclamation, "FileWrite")
        End
    End Sub

    ''' <summary>
    ''' Loads the 16 groups and five totals written by RndRelWrite_MAIN, then zeroes both
    ''' probabilities of every symbol whose stock is used up, so such a symbol cannot win the
    ''' roulette in 確率調整 even when the file holds a non-zero value for it. A missing or malformed
    ''' file ends the program through End.
    ''' </summary>
    Friend Sub RndRelRead_MAIN()
        Dim cnt1 As Integer
        Dim NumberText As Integer        'ナンバーテキスト
        Dim lpcnt As Integer        'ループカウンタ
        Dim RndLogNam As String

        'ファイルの読み込み
        'エラー時の処理を指定
        cnt1 = 0
        NumberText = FreeFile()

        On Error GoTo FILE_ERR

        RndLogNam = My.Application.Info.DirectoryPath & "\KAKURND1.REC"
        'ファイルに書きこむ前にクローズしておく
        FileClose(NumberText)

        'オープン
        FileOpen(NumberText, RndLogNam, OpenMode.Input)
        For lpcnt = 0 To 15
            Input(NumberText, HONSUU(lpcnt))
            Input(NumberText, ATASUU(lpcnt))
            Input(NumberText, KAK_P1(lpcnt))
        Next
        Input(NumberText, ZENSUU)
        Input(NumberText, KAK_OUT1)
        Input(NumberText, KAK_OUT2)
        Input(NumberText, KAK_OUT3)
        Input(NumberText, 残本数)

        FileClose(NumberText)
        For cnt1 = 0 To Drm_suu - 1
            If HONSUU(cnt1) <= ATASUU(cnt1) Then
                KAK_P1(cnt1) = 0
                KAK_P2(cnt1) = 0
            End If
        Next
        FileClose(NumberText)
        Exit Sub

FILE_ERR:
        FileClose(NumberText)
        Dim LogErr As Long
        LogErr = MsgBox("データが不正です。(KAKURND1)", vbExclamation, "FileRead")
        End
    End Sub

    ''' <summary>
    ''' Writes one fixed-length RTDATA record per draw to LogFlName at record number TyuNum, so draw
    ''' n always lands in slot n. DR2 holds the prize symbol, or 99 for any WIN_NO above 16; DR3-DR5
    ''' the shown symbols; DR6 the date and time; DR7 and DR8 an R and StopPT when a reach happened.
    ''' Errors are reported and the draw carries on.
    ''' </summary>
    Private Sub LogFileWrite()
        Dim NumberText As Integer        'ナンバーテキスト
        NumberText = FreeFile()
        Dim ErrWk As Long
        Dim LogRec As RTDATA
        Try


            FileClose(NumberText)
            FileOpen(NumberText, LogFlName, OpenMode.Random, , , Len(LogRec))
            LogRec.DRX1 = "1"

            If WIN_NO <= 16 Then
                LogRec.DR2 = Trim(Str(WIN_NO))
            Else

                LogRec.DR2 = "99"
            End If
            LogRec.DR3 = Trim(Str(SD1))
            LogRec.DR4 = Trim(Str(SD2))
            LogRec.DR5 = Trim(Str(SD3))
            LogRec.DR6 = Format(Now, "yy/MM/dd") & " " & Format(Now, "HH:mm:ss")
            If REACH_STP = True Then
                LogRec.DR7 = "R"
                LogRec.DR8 = Trim(Str(StopPT))
            Else
                LogRec.DR7 = ""
                LogRec.DR8 = ""
            End If


            FilePut(NumberText, LogRec, TyuNum)
            FileClose(NumberText)
        Catch ex As Exception
            FileClose(NumberText)
            ErrWk = MsgBox("ﾛｸﾞﾌｧｨﾙ保存時にｴﾗｰがでました！", vbCritical, "保存時のｴﾗｰ")
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Breaks into the debugger through Stop when SD1-SD3 differ from SX1-SX3.
    ''' </summary>
    Private Sub Drm_S_CK()
        If SD1 <> SX1 Then
            Stop
        End If
        If SD2 <> SX2 Then
            Stop
        End If
        If SD3 <> SX3 Then
            Stop
        End If
    End Sub

    ''' <summary>
    ''' Switches BOT1's text, colours and the cursor to the named phase and records the shown text
    ''' in BotNow, which the key and mouse handlers compare with ストップ文字 to decide whether a press
    ''' counts as a stop. Any other argument changes nothing.
    ''' </summary>
    Private Sub BOTHYO(BotDM As String)
        Select Case BotDM
            Case "ストップ"

                BOT1.Text = ストップ文字
                BOT1.ForeColor = ColorTranslator.FromWin32(ストップ文字色)
                BOT1.BackColor = ColorTranslator.FromWin32(ストップ背景色)
                BotNow = ストップ文字
                Cursor = New Cursor(My.Application.Info.DirectoryPath & "\stop2.ico")
            Case "加速"

                BOT1.Text = 加速文字
                BOT1.ForeColor = ColorTranslator.FromWin32(加速文字色)
                BOT1.BackColor = ColorTranslator.FromWin32(加速背景色)
                BotNow = 加速文字
                Cursor = Cursors.No
            ' The スタート phase repaints the frame in its idle colour and shows the wait cursor while
            ' a configured start lock is not armed; the first go2 assignment is always replaced by
            ' one of the two below.
            Case "スタート"
                BOT1.Text = スタート文字
                BOT1.ForeColor = ColorTranslator.FromWin32(スタート文字色)
                BOT1.BackColor = ColorTranslator.FromWin32(スタート背景色)
                WakuPaintStart()
                BotNow = スタート文字

                Cursor = New Cursor(My.Application.Info.DirectoryPath & "\go2.ico")
                If StartLockReady = False And StartLock >= 1 Then
                    Cursor = New Cursor(My.Application.Info.DirectoryPath & "\wait2.ico")
                Else
                    Cursor = New Cursor(My.Application.Info.DirectoryPath & "\go2.ico")
                End If

            Case "減速"
                BOT1.Text = 減速文字
                BOT1.ForeColor = ColorTranslator.FromWin32(減速文字色)
                BOT1.BackColor = ColorTranslator.FromWin32(減速背景色)
                BotNow = 減速文字
                Cursor = Cursors.No
            ' The 停止 phase paints the frame in the stop colour.
            Case "停止"
                BOT1.Text = 停止文字
                BOT1.ForeColor = ColorTranslator.FromWin32(停止文字色)
                BOT1.BackColor = ColorTranslator.FromWin32(停止背景色)
                WakuPaintStop()
                BotNow = 停止文字
                Cursor = Cursors.No

            Case Else

        End Select

    End Sub
    ''' <summary>
    ''' Starts the frame animation when WakuUse is on: pattern 0, 1 or 2 takes its timer interval
    ''' from WakuInt1, WakuInt2 or WakuInt3 times ten (WakuInt2 = 15 gives 150) and its colours
    ''' through WakuFLG. Any other value keeps the previous interval.
    ''' </summary>
    Private Sub Waku_GO(NM As Integer)
        If WakuUse = False Then
            Exit Sub
        End If
        WakuFLG = NM
        Select Case NM
            Case 0
                WakuTmr.Interval = WakuInt1 * 10
            Case 1
                WakuTmr.Interval = WakuInt2 * 10
            Case 2
                WakuTmr.Interval = WakuInt3 * 10
        End Select
        WakuTmr.Enabled = True
    End Sub
    ''' <summary>
    ''' Stops the animation and leaves the frame painted in the stop colour.
    ''' </summary>
    Private Sub Waku_STP()
        If WakuUse = False Then
            Exit Sub
        End If
        WakuTmr.Enabled = False
        WakuPaintStop()
    End Sub
    '============================================================

    Private Function DrmSabun(N1 As Long, P1 As Integer, FL1 As Integer) As Long
        ' Returns how many pixels the drum at Top N1 still has to travel before symbol P1 is
        ' centred, moving with Top decreasing for FL1 0 or increasing for FL1 1. Subtracting
        ' HeSig/4 puts N1 on Hdat's scale, since Vdat(k) is Hdat(k) + DRM_H/4 modulo HeGK. With
        ' DRM_H 100, Drm_suu 10, N1 = -300, P1 = 3: KeepNow is -325 and Hdat(3) is -200, so FL1 0
        ' gives -125 + 1000 = 875 and FL1 1 gives 125.
        Dim KeepNow As Long
        Dim Keepout As Long
        KeepNow = N1 - (HeSig / 4)
        If KeepNow < 0 - HeGK Then
            KeepNow = KeepNow + HeGK
        End If
        If FL1 = 0 Then
            Keepout = 0 - Hdat(P1) + KeepNow
            If Keepout < 0 Then
                Keepout = Keepout + HeGK
            End If
        Else
            Keepout = 0 - (KeepNow - Hdat(P1))
            If Keepout < 0 Then
                Keepout = Keepout + HeGK
            End If
        End If
        DrmSabun = Keepout
    End Function
    ''' <summary>
    ''' Draws the frame straight onto the form in 停止枠色 outside any Paint event; the next repaint of
    ''' the form draws it again in the colour used by Sltmain_Paint.
    ''' </summary>
    Private Sub WakuPaintStop()
        Dim g As Graphics = Me.CreateGraphics()
        Dim p As New Pen(ColorTranslator.FromWin32(停止枠色))
        p.Width = WakuW     'パレットの太さ
        g.DrawRectangle(p, wkx1, wky1, wkx2, wky2)
        p.Dispose()
        g.Dispose()
    End Sub
    Private Sub WakuPaintStart()
        Dim g As Graphics = Me.CreateGraphics()
        Dim p As New Pen(ColorTranslator.FromWin32(ドラム枠色))
        p.Width = WakuW     'パレットの太さ
        g.DrawRectangle(p, wkx1, wky1, wkx2, wky2)
        p.Dispose()
        g.Dispose()
    End Sub


    ''' <summary>
    ''' Cycles WakuCnt through 0, 1 and 2 and draws the frame in WakuCol(3 * WakuFLG + WakuCnt);
    ''' pattern 1 on its third step, for example, uses WakuCol(5).
    ''' </summary>
    Private Sub WakuTmr_Tick(sender As System.Object, e As System.EventArgs) Handles WakuTmr.Tick
        Dim g As Graphics = Me.CreateGraphics()
        If WakuCnt < 2 Then
            WakuCnt = WakuCnt + 1
        Else
            WakuCnt = 0
        End If
        For cnt1 As Integer = 0 To 3
            Dim p As New Pen(ColorTranslator.FromWin32(WakuCol(3 * WakuFLG + WakuCnt)))
            p.Width = WakuW     'パレットの太さ
            g.DrawRectangle(p, wkx1, wky1, wkx2, wky2)
            p.Dispose()
        Next
        g.Dispose()
    End Sub

    ''' <summary>
    ''' Clicks on the form background get the same start-lock toggles and stop chain as
    ''' AllControl_MouseDown, but the start and stop checks here are not exclusive. DRM_Start
    ''' returns only after the whole draw has ended, so after a starting click the stop checks below
    ''' run with DRMACT already false again.
    ''' </summary>
    Private Sub Sltmain_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        If e.Button = MouseButtons.Right And StartLock = 1 And StartLockReady = False Then
            StartLockReady = True
            Cursor = New Cursor(My.Application.Info.DirectoryPath & "\go2.ico")
            Return
        End If

        If e.Button = MouseButtons.Right And StartLock = 1 And StartLockReady = True Then
            StartLockReady = False
            Cursor = New Cursor(My.Application.Info.DirectoryPath & "\wait2.ico")
            Return
        End If

        If e.Button = MouseButtons.Middle And StartLock = 2 And StartLockReady = False Then
            StartLockReady = True
            Cursor = New Cursor(My.Application.Info.DirectoryPath & "\go2.ico")
            Return
        End If

        If e.Button = MouseButtons.Middle And StartLock = 2 And StartLockReady = True Then
            StartLockReady = False
            Cursor = New Cursor(My.Application.Info.DirectoryPath & "\wait2.ico")
            Return
        End If

        If StartLockReady = False And StartLock >= 1 Then
            Return
        End If

        If e.Button = MouseButtons.Left And DRMACT = False Then
            DRM_Start()
        End If

        If ストップ使用 = True Then
            If e.Button = MouseButtons.Left And DRMSTP = True And DRMSTP2 = True And BotNow = ストップ文字 Then
                DRMSTP3 = True
            End If
            If e.Button = MouseButtons.Left And DRMSTP = True And BotNow = ストップ文字 Then
                DRMSTP2 = True
            End If
            If e.Button = MouseButtons.Left And DRMACT = True And BotNow = ストップ文字 Then
                DRMSTP = True
            End If
        End If

        If DRMACT = True Then
            Return
        End If
        ' A right click while idle opens Ata_hyo when 本数表示 is on.
        If e.Button = MouseButtons.Right And 本数表示 = True Then
            Ata_hyo.ShowDialog()
        Else

        End If

    End Sub


    Private Sub LB1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles LB1.MouseDown

    End Sub

    ''' <summary>
    ''' Redraws the frame in ドラム枠色 on every repaint, so it survives the form being covered and
    ''' uncovered; colours drawn by WakuTmr_Tick or WakuPaintStop are not kept across a repaint.
    ''' </summary>
    Private Sub Sltmain_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim p As New Pen(ColorTranslator.FromWin32(ドラム枠色))
        p.Width = WakuW     'パレットの太さ
        e.Graphics.DrawRectangle(p, wkx1, wky1, wkx2, wky2)
        p.Dispose()
    End Sub
End Class

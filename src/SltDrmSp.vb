' Runs a three-drum spin screen that either tunes the drum rotation speed automatically or plays a
' test spin, depending on DrmTstMode. Load reads the shared settings, lays out the screen and the
' drum pictures, and enables DispTmr, whose single tick enters MainRoll. MainRoll calls DRM_Start
' repeatedly, and each call runs one spin loop (DrmMovAct, or DrmMovAct2 in mode 3) followed by
' DRM_Stop. In automatic mode each run times how long one symbol takes to pass and moves the speed
' level RollLV one step toward 0.1 s, and DRM_Stop stores the accepted level in the shared
' settings. The loops share the drum positions NTop1–3, the step sizes NTopAdd1–3 and the phase
' DrmActLevel as fields, and they stop early once FcEnd is set.
Imports SLLOTL.A_main
Imports SLLOTL.A_uty
Imports SLLOTL.A_kankyou
Public Class SltDrmSp

    Public Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub
    Dim frgCtrl As Boolean

    ''' <summary>
    ''' True while a run is in progress. DRM_Start ignores a call while it is set, and DRM_Stop
    ''' clears it.
    ''' </summary>
    Dim DRMACT As Boolean
    Dim DRMSTR As Long

    ''' <summary>
    ''' Set once drum 1 has wrapped round enough times (RollMax in DrmMovAct, more than twice
    ''' RollMax in DrmMovAct2), which moves the loops from full speed into the stop approach.
    ''' DRM_Stop clears it.
    ''' </summary>
    Dim DRMSTP As Boolean
    Dim DRMSTP2 As Boolean
    Dim DRMSTP3 As Boolean

    Dim TyuNum As Long
    Dim REACH_STP As Boolean

    ''' <summary>
    ''' Target symbol number (1-based index into Vdat and Hdat) on which each drum must stop.
    ''' Data_cr sets all three to 1.
    ''' </summary>
    Dim SD1 As Integer
    Dim SD2 As Integer
    Dim SD3 As Integer

    Dim SX1 As Integer
    Dim SX2 As Integer
    Dim SX3 As Integer

    Dim SDnum As Integer
    Dim SDD1 As Integer
    Dim SDD2 As Integer
    Dim SDD3 As Integer

    Dim 回転時間 As Long

    Dim TEST_cnt As Integer

    ''' <summary>
    ''' Number of full wraps of drum 1 before stopping begins. Load picks it from Drm_suu so that a
    ''' similar number of symbols pass whatever the drum length.
    ''' </summary>
    Dim RollMax As Integer
    ''' <summary>
    ''' Text last put on BOT1 by BOTHYO. The loops compare it with ストップ文字 so the button is repainted
    ''' only when the phase changes.
    ''' </summary>
    Dim BotNow As String

    Dim WaitCnt As Long
    Dim 開始 As Object, 停止 As Object, 経過 As Object
    Dim 開始2 As Object, 停止2 As Object, 経過2 As Object
    Dim 開始BT2 As Object
    Dim 開始BT3 As Object
    Dim 経過BT2 As Object
    Dim 経過BT3 As Object

    Dim WaitDM As Double
    ''' <summary>
    ''' Per-symbol pixel offsets, 1-based for up to 16 symbols, filled by GamenSet_BOX. Vdat holds
    ''' the Top value at which a drum shows that symbol at rest, and Hdat holds the symbol's row
    ''' offset that DrmSabun measures against.
    ''' </summary>
    Dim Vdat(16) As Long, Hdat(16) As Long

    ''' <summary>
    ''' Current Top of each drum picture in pixels. It only decreases, and it is wrapped back by
    ''' HeGK once it falls below -HeGK.
    ''' </summary>
    Dim NTop1 As Long, NTop2 As Long, NTop3 As Long
    ''' <summary>
    ''' Pixels each drum moves up on every tick; 0 means standing still.
    ''' </summary>
    Dim NTopAdd1 As Single, NTopAdd2 As Single, NTopAdd3 As Single

    ''' <summary>
    ''' Full strip height (DRM_H * Drm_suu) and the height of one symbol, both in pixels.
    ''' </summary>
    Dim HeGK As Long, HeSig As Single

    ''' <summary>
    ''' Largest step per tick for each drum, computed as Int(10 * symbol height / speed value), so
    ''' with a speed value of V one symbol passes in about V/10 ticks.
    ''' </summary>
    Dim TopSpeed1 As Integer
    Dim TopSpeed2 As Integer
    Dim TopSpeed3 As Integer
    Dim NextDrmMovCnt As Integer

    Dim TopSH As Integer
    ''' <summary>
    ''' Amount added to a drum's step on each tick of the acceleration ramp in DrmMovAct2.
    ''' GamenSet_BOX replaces a zero with 1.
    ''' </summary>
    Dim TopINC As Single
    Dim TopDEC As Single

    ''' <summary>
    ''' Phase of the spin state machine. Phases 1–3 accelerate, 4 holds full speed, and 5 onward
    ''' bring the drums to rest, until a final value ends the loop.
    ''' </summary>
    Dim DrmActLevel As Integer
    Dim StopPT As Integer

    Dim RealSD As Integer
    Dim DummySD As Integer

    ''' <summary>
    ''' Abort flag set by Escape, by a missing drum image or by an automatic-setting result outside
    ''' the table. Both loops and MainRoll test it, and DRM_Start closes the form when it is set.
    ''' </summary>
    Dim FcEnd As Boolean
    Dim PreSD1 As Integer
    Dim PreSD2 As Integer
    Dim PreSD3 As Integer

    ''' <summary>
    ''' WakuCnt cycles 0, 1, 2 on each WakuTmr tick. WakuFLG, set by Waku_GO, selects which group of
    ''' three WakuCol colours the animation uses.
    ''' </summary>
    Dim WakuCnt As Integer
    Dim WakuFLG As Integer
    Dim SndWait As Integer
    Dim DrmForw As Integer

    Dim XOD2 As String
    Dim XOD3 As String
    Dim XOD4 As String

    Dim shot1 As Short
    Dim shot2 As Short
    Dim shot3 As Short

    ''' <summary>
    ''' Rectangle of the frame drawn round PicBack. It is computed once in GAMEN_SET_MAIN and shared
    ''' by every method that paints the frame.
    ''' </summary>
    Dim wkx1 As Single
    Dim wkx2 As Single
    Dim wky1 As Single
    Dim wky2 As Single

    Dim PtFlg As Short

    ''' <summary>
    ''' Wraps of drum 1 counted during runs. It is reset only in Load and when the speed level
    ''' changes, and it is the divisor in the per-symbol time.
    ''' </summary>
    Dim RollCnt As Integer
    Dim RollChkCnt As Short
    ''' <summary>
    ''' Current speed level 1–10, indexing RollWait, TopSp and TopSPHyo. A lower level is faster
    ''' because it has a shorter tick and a larger step.
    ''' </summary>
    Dim RollLV As Short
    ''' <summary>
    ''' Tick interval passed to TMwaitMM at each level.
    ''' </summary>
    Dim RollWait(10) As Short
    ''' <summary>
    ''' Speed value at each level. Load fills in 20 to 56 in steps of 4, then raises the lowest
    ''' levels when their step would exceed a third of a symbol.
    ''' </summary>
    Dim TopSp(10) As Short
    ''' <summary>
    ''' Measured seconds per symbol for the last run.
    ''' </summary>
    Dim Rolltm As Single
    ''' <summary>
    ''' True once a run's result is accepted. MainRoll then stops, and DRM_Stop saves the result and
    ''' closes the form.
    ''' </summary>
    Dim RollOk As Boolean
    ''' <summary>
    ''' Records that the level has been lowered (RollCKL) and raised (RollCKH) at least once. Once
    ''' both have happened the search has passed the target from both sides, and the current level
    ''' is accepted.
    ''' </summary>
    Dim RollCKL As Boolean
    Dim RollCKH As Boolean
    ''' <summary>
    ''' Step size in pixels at each level, shown on LHYO2.
    ''' </summary>
    Dim TopSPHyo(10) As Integer

    ''' <summary>
    ''' The three drum picture boxes Drmg0–Drmg2, looked up by name in Load so the loops can index
    ''' them.
    ''' </summary>
    Dim DRMG(2) As PictureBox

    ''' <summary>
    ''' Stops the sound and, when the mouse is not in use, shows the cursor again.
    ''' </summary>
    Private Sub SltDrmSp_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If 音使用 Then
            SndSTP()
        End If
        If Not (マウス使用) Then
            ShowCursor(-1)
        End If
        Me.Dispose()
    End Sub

    Private Sub SltDrmSp_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' KeyPreview, set in Load, lets this handler receive Escape even while a child control has
        ' focus.
        If (e.KeyCode = Keys.Escape) Then
            ' The message names what is being stopped: a test in modes 2 and 3, the automatic
            ' setting otherwise.
            If DrmTstMode >= 2 Then
                MsgBox("テストを中止します！", MsgBoxStyle.Information, "中断")
            Else
                MsgBox("自動設定を中止します！", MsgBoxStyle.Information, "中断")

            End If
            ' The spin loops check FcEnd on every tick and leave at once, and DRM_Start then
            ' closes the form; a Close here would be followed by the loops' DoEvents, which under
            ' Mono dispose of the form inside its modal loop and leave that loop waiting for ever.
            FcEnd = True
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Builds the whole screen before the first run. Any exception raised here is shown as a
    ''' message box and the form stays open.
    ''' </summary>
    Private Sub SltDrmSp_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        PtFlg = 0
        Me.DoubleBuffered = True

        Dim sDRM_Name As String
        Dim dDRM_LEN As Long
        Dim num As Integer
        Dim shot1 As Integer

        ' The pair raises and then lowers the Win32 cursor display counter once each. Only the
        ' call below, made when the mouse is not used, hides the cursor.
        ShowCursor(-1)
        ShowCursor(0)
        ' マウス非表示対応
        If Not (マウス使用) Then
            ShowCursor(False)
        End If

        Try
            ' Finds Drmg0–Drmg2 by control name. Controls(name) searches only the form's direct
            ' children, so the lookup must run before the drums are moved into PicBack.
            For num = 0 To 2
                sDRM_Name = "Drmg" & num
                DRMG(num) = DirectCast(Me.Controls(sDRM_Name), PictureBox)
            Next

            ' With PicBack as parent, the drum Top and Left values are relative to PicBack, which
            ' clips each drum strip to the visible window.
            Drmg0.Parent = PicBack
            Drmg1.Parent = PicBack
            Drmg2.Parent = PicBack

            FcEnd = False
            Call Data_Init()

            ' The settings are read before any of the layout code that uses DRM_H, Drm_suu, the
            ' colours and the speed values.
            Call KanriRead()
            Call KanRead1()
            Call KanRead2()
            Call KanRead3()
            Call KanRead4()
            Call KanRead5()
            Call KanRead6()
            Call KanRead9()
            Call KanReadA()
            Call KanReadB()
            Call KanReadG()
            Call KanReadH()
            Call RndSetRead()
            Call UsrRndRead()

            ' When automatic drum size is off, both width and height take the single DrmSizeValue.
            If Not DrmSizeA Then
                DRM_W = DrmSizeValue
                DRM_H = DrmSizeValue
            End If

            ' FileLen raises an exception when drmwork.bmp is absent, and the Catch below reports
            ' it.
            dDRM_LEN = FileLen(My.Application.Info.DirectoryPath + "\drmwork.bmp")
            ' Setting FcEnd makes the first run return at once, so the form closes without
            ' spinning.
            If Dir(My.Application.Info.DirectoryPath + "\drmwork.bmp") <> "drmwork.bmp" Then
                MsgBox("ドラム画像がセットされていません！", MsgBoxStyle.Critical)
                FcEnd = True
            End If

            TopSp(1) = 20
            TopSp(2) = 24
            TopSp(3) = 28
            TopSp(4) = 32
            TopSp(5) = 36
            TopSp(6) = 40
            TopSp(7) = 44
            TopSp(8) = 48
            TopSp(9) = 52
            TopSp(10) = 56
            ' Step in pixels for each level. For example, with DRM_H = 120, level 5 gives 1200 /
            ' 36 = 33.3, stored as 33.
            For num = 1 To 10
                TopSPHyo(num) = (10 * DRM_H) / TopSp(num)
            Next
            ' The cap is a third of a symbol, rounded. With DRM_H = 120 it is 40, so levels 1–3
            ' (60, 50 and 43 pixels) are capped at 40 and their TopSp becomes 30. Level 4 gives
            ' 37.5, stored as 38, and keeps 32.
            shot1 = Int(0.5 + DRM_H / 3)
            For num = 1 To 10
                If TopSPHyo(num) > shot1 Then
                    TopSPHyo(num) = shot1
                    TopSp(num) = (10 * DRM_H) / shot1
                End If
            Next

            Call GAMEN_SET_MAIN()
            Call GamenSet_BOX()
            Call ImgSetInit()

            ' DispTmr stays off while the labels are set. Its first tick starts MainRoll once the
            ' form is shown.
            DispTmr.Enabled = False
            ' Fewer wraps are needed as the drum gets longer: 4 symbols × 6 wraps, 8 × 3 and 12 ×
            ' 2 each give 24 symbols, while 16 × 1 gives 16.
            Select Case Drm_suu
                Case 4
                    RollMax = 6
                Case 5
                    RollMax = 5
                Case 6
                    RollMax = 4
                Case 7
                    RollMax = 3
                Case 8
                    RollMax = 3
                Case 9
                    RollMax = 2
                Case 10
                    RollMax = 2
                Case 11
                    RollMax = 2
                Case 12
                    RollMax = 2
                Case 13
                    RollMax = 1
                Case 14
                    RollMax = 1
                Case 15
                    RollMax = 1
                Case 16
                    RollMax = 1

            End Select

            ' The automatic setting starts at the middle level 5 (tick 13, speed value 36) and
            ' moves one level per run.
            RollLV = 5
            RollWait(1) = 3
            RollWait(2) = 5
            RollWait(3) = 9
            RollWait(4) = 11
            RollWait(5) = 13
            RollWait(6) = 14
            RollWait(7) = 15
            RollWait(8) = 17
            RollWait(9) = 19
            RollWait(10) = 21
            RollOk = False

            RollCnt = 0
            ' Modes 0 and 1 show the current automatic-setting level. Mode 2 shows the step
            ' derived from 最高速度1 and hides the run counter.
            If DrmTstMode <= 1 Then
                LHYO1.Text = "動作時間 : *.*** SEC  /  標準設定 0.1 SEC  (1ドラム毎の通過時間)"
                LHYO2.Text = "回転間隔 : " & CStr(RollWait(RollLV)) & "  /  トップスピード : " & Format(TopSPHyo(RollLV), "#") & "DOT"
            End If
            If DrmTstMode = 2 Then
                LHYO1.Text = "動作時間 : *.*** SEC  /  標準設定 0.1 SEC  (1ドラム毎の通過時間)  テストモード"
                LHYO2.Text = "回転間隔 : " & CStr(RollWait(RollLV)) & "  /  トップスピード : " & Format((10 * DRM_H) / 最高速度1, "#") & "DOT"
                LHYO3.Visible = False
            End If
            LHYO3.Text = ""
            DispTmr.Enabled = True

            ' Clears the run counter and both search-direction records so that a new search starts
            ' fresh.
            RollChkCnt = 0
            RollCKL = False
            RollCKH = False

            ' Mode 3 shows the fixed test interval 回転間隔1 instead of a level.
            If DrmTstMode = 3 Then
                LHYO1.Text = "テストモード"
                LHYO2.Text = "回転間隔 : " & CStr(回転間隔1) & "  /  トップスピード : " & Format((10 * DRM_H) / 最高速度1, "#") & "DOT"
                LHYO3.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "LOAD ERR")
        End Try
    End Sub
    ''' <summary>
    ''' Resets the per-run state before each run. Zeroing NTopAdd1–3 makes DrmMovAct2 accelerate its
    ''' drums from rest.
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
    ''' <summary>
    ''' Sizes the form to the screen and places PicBack, the title LB1, the button BOT1, the key
    ''' hint LB2 and the frame rectangle. GAM_W and GAM_H are read after GamenHWChek has run.
    ''' </summary>
    Private Sub GAMEN_SET_MAIN()
        Dim TBOT1 As Single, TmpFont As Integer
        Dim shot1 As Integer

        Call GamenHWChek()

        Me.Height = GAM_H
        Me.Width = GAM_W
        Me.Top = 0
        Me.Left = 0

        Dim KWage2 As Double       '画面比率2
        KWage2 = GAM_H / GAM_W

        ' PicBack is the visible window: three drums wide and one and a half symbols tall. A drum
        ' at Top = Vdat shows its symbol row from DRM_H/4 to 5*DRM_H/4, so a quarter symbol stays
        ' visible above and below it.
        PicBack.Width = 3 * DRM_W + 1
        PicBack.Height = DRM_H + DRM_H / 2
        ' 見出しTOP位置計算
        Dim MidTop_Hoseiti As Single        ' 見出し位置補正値
        Dim MidTop As Single                '見出しの枠の上の位置
        Dim MidFSize As Single              ' 見出し,下段文字フォントサイズ

        Dim SbHeight As Integer             ' 下段ボタンの高さ
        Dim Sb_Top As Integer               ' 下段の上位置
        Dim MsgW As Single

        ' Centres PicBack vertically when automatic placement is on.
        MidTop_Hoseiti = (GAM_H - PicBack.Height) / 2
        If Not (DrmPlaceA) Then
            PicBack.Top = DrmPlaceX
            PicBack.Left = DrmPlaceY

        Else
            PicBack.Top = MidTop_Hoseiti
            PicBack.Left = (GAM_W - 3 * DRM_W) / 2
        End If

        ' The font size follows the screen's aspect ratio. At 1920×1080 the ratio is 0.5625, so
        ' MidFSize = 7 * 108 / 10 = 75.6 and SbHeight = Int(0.75 * 1800 / 3) = 450.
        If KWage2 < 0.7 Then
            MidFSize = (7 * (GAM_H / 10)) / 10
            SbHeight = Int(KWage2 / 0.75 * (30 * GAM_W / 32) / 3)
        Else
            SbHeight = Int(30 * GAM_W / 32 / 3)
        End If
        If 0.7 <= KWage2 And KWage2 < 0.775 Then
            MidFSize = (7 * (GAM_H / 9)) / 10
        End If
        If 0.775 <= KWage2 Then
            MidFSize = (7 * (GAM_H / 8)) / 10

        End If

        ' Top of the lower area. At 1920×1080 it is (1080 - 675) / 2, about 202.
        Sb_Top = (GAM_H - (SbHeight + SbHeight / 2)) / 2

        '　以下・・見出し・ストップボタンの設定
        '見出しフォント情報
        LB1.Font = New Font(SBFONT, MidFSize, FontStyle.Regular)
        If 見出BOLD Then
            LB1.Font = New Font(SBFONT, LB1.Font.Size, LB1.Font.Style Or FontStyle.Bold)
        End If
        If 見出ITALIC Then
            LB1.Font = New Font(SBFONT, LB1.Font.Size, LB1.Font.Style Or FontStyle.Italic)
        End If
        '見出し文字色
        LB1.ForeColor = ColorTranslator.FromWin32(見出文字色)
        '見出し背景色
        LB1.BackColor = ColorTranslator.FromWin32(見出背景色)

        '見出し
        LB1.AutoSize = True
        LB1.Text = 見出文字
        ' AutoSize is on only while the text is set, so LB1.Height gives the height this text
        ' needs in this font. It is then turned off so the fixed width set below holds.
        TmpFont = LB1.Height
        LB1.AutoSize = False
        '見出しTOP
        MidTop = (Sb_Top - TmpFont) / 2

        ' MidTop centres the title in the space above Sb_Top.
        LB1.Top = MidTop
        LB1.Left = GAM_W / 24
        LB1.Width = 22 * GAM_W / 24
        LB1.Height = TmpFont

        'ストップボタン
        TBOT1 = GAM_H - LB1.Top - LB1.Height
        ' The button mirrors the title: it sits as far from the bottom edge as the title sits from
        ' the top, with the same width and height.
        BOT1.Top = TBOT1
        BOT1.Left = LB1.Left
        BOT1.Width = LB1.Width
        BOT1.Height = LB1.Height
        'ストップボタンのフォント情報
        BOT1.Font = New Font(SBFONT, MidFSize, FontStyle.Regular)
        If SBBOLD Then
            BOT1.Font = New Font(SBFONT, MidFSize, BOT1.Font.Style Or FontStyle.Bold)

        End If
        If SBITALIC Then
            BOT1.Font = New Font(SBFONT, MidFSize, BOT1.Font.Style Or FontStyle.Italic)
        End If
        'ストップボタン文字色
        BOT1.ForeColor = ColorTranslator.FromWin32(スタート文字色)
        'ストップボタン背景色
        BOT1.BackColor = ColorTranslator.FromWin32(スタート背景色)

        If ストップ使用 Then
            BOT1.Visible = True
        Else
            BOT1.Visible = False
        End If

        ' When automatic placement is off, this placement replaces the one made above, and the
        ' frame coordinates below are taken from it.
        If Not (DrmPlaceA) Then
            PicBack.Left = DrmPlaceX
            PicBack.Top = DrmPlaceY

        End If

        ' WakuW is rounded down to an even number so half of it is a whole pixel. For example, 7
        ' becomes 6 and the offset is 3.
        shot1 = Int(WakuW / 2)
        WakuW = 2 * shot1

        ' The pen is centred on the rectangle's edge. Offsetting by half the width and enlarging
        ' by the full width puts the inner edge of the stroke on PicBack's border.
        wkx1 = PicBack.Left - shot1
        wky1 = PicBack.Top - shot1
        wkx2 = PicBack.Width + WakuW
        wky2 = PicBack.Height + WakuW

        BackColor = ColorTranslator.FromWin32(抽選背景色)

        ' Setting the start state also paints the frame in ドラム枠色.
        Call BOTHYO("スタート")

        ' The key hint uses a fifth of the button's font size and is placed at the bottom right
        ' corner, a fifth of its own height in from the edges.
        If KEY説明 Then
            MsgW = BOT1.Font.Size / 5
            LB2.Font = New System.Drawing.Font(LB2.Font.Name, MsgW, LB2.Font.Style)
            LB2.ForeColor = ColorTranslator.FromWin32(見出文字色)

            If マウス使用 Then
                LB2.Text = "マウスの左ボタンでスタート！"
            Else
                LB2.Text = "Space-状況  Enter-スタート"
            End If
            LB2.Top = GAM_H - LB2.Height - LB2.Height / 5
            LB2.Left = GAM_W - LB2.Width - LB2.Height / 5
        Else
            LB2.Visible = False

        End If

        LB1.BorderStyle = BorderStyle.Fixed3D
        LB1.BackColor = ColorTranslator.FromWin32(見出背景色)
        LB1.Visible = True

        BOT1.BorderStyle = BorderStyle.Fixed3D
        BOT1.BackColor = ColorTranslator.FromWin32(スタート背景色)
        BOT1.Visible = True
    End Sub
    ''' <summary>
    ''' Sizes the drum pictures, loads the strip image, and derives from DRM_H and Drm_suu the step
    ''' sizes and the Vdat/Hdat tables that both spin loops rely on.
    ''' </summary>
    Private Sub GamenSet_BOX()
        'ドラム面の設定
        Dim num As Short
        Dim MongImg As Image

        For num = 0 To 2
            ' Each drum picture is Drm_suu + 2 symbols tall, two symbols more than the strip
            ' height HeGK at which positions wrap.
            DRMG(num).Height = DRM_H * (Drm_suu + 2)
            DRMG(num).Width = DRM_W
            DRMG(num).BackgroundImageLayout = ImageLayout.Stretch
        Next
        ' The same Bitmap object is assigned to all three drums.
        MongImg = New Bitmap(Image.FromFile(IO.Path.Combine(My.Application.Info.DirectoryPath, "drmwork.bmp")))

        DRMG(0).Image = MongImg
        DRMG(1).Image = MongImg
        DRMG(2).Image = MongImg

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

        ' For example, with DRM_H = 100 and 最高速度1 = 36, TopSpeed1 = Int(1000 / 36) = 27 pixels per
        ' tick.
        TopSpeed1 = Int(10 * HeSig / 最高速度1)
        TopSpeed2 = Int(10 * HeSig / 最高速度2)
        TopSpeed3 = Int(10 * HeSig / 最高速度3)
        ' Mode 1 starts from level 5, with drums 2 and 3 using speed values 1.2 and 1.1 times
        ' larger, which gives them smaller steps.
        If DrmTstMode = 1 Then
            TopSpeed1 = Int(10 * HeSig / TopSp(5))
            TopSpeed2 = Int(10 * HeSig / (1.2 * TopSp(5)))
            TopSpeed3 = Int(10 * HeSig / (1.1 * TopSp(5)))
        End If
        ' In mode 3 these values from S_spa are the steps DrmMovAct2 uses, because that loop does
        ' not recompute them. DrmMovAct recomputes them itself.
        If DrmTstMode >= 2 Then
            TopSpeed1 = Int(10 * HeSig / Convert.ToSingle(S_spa.NUN4.Value))
            TopSpeed2 = Int(10 * HeSig / Convert.ToSingle(S_spa.NUN5.Value))
            TopSpeed3 = Int(10 * HeSig / Convert.ToSingle(S_spa.NUN6.Value))

        End If
        TopINC = 加速度
        TopDEC = 減速度

        ' DrmMovAct2 adds TopINC until a drum reaches its top step, so a zero would keep it in the
        ' acceleration phase.
        If TopINC = 0 Then
            TopINC = 1
        End If
        If TopDEC = 0 Then
            TopDEC = 1
        End If

        ' With DRM_H = 100 and 10 symbols: Vdat(2) = -75, Vdat(3) = -175, ..., Vdat(10) = -875.
        ' Symbol 1 uses the row after the last one, Vdat(1) = -975.
        For num = 1 To Drm_suu - 1
            Vdat(num + 1) = (-(DRM_H)) * num + DRM_H / 4
        Next
        Vdat(1) = (-(DRM_H)) * Drm_suu + DRM_H / 4
        ' Row offsets of the symbols: Hdat(1) = 0, Hdat(2) = -100, and so on.
        For num = 1 To Drm_suu
            Hdat(num) = (-(DRM_H)) * (num - 1)
        Next
    End Sub

    ''' <summary>
    ''' Runs one complete spin and its evaluation. It calls the loop for the current mode and then
    ''' DRM_Stop.
    ''' </summary>
    Private Sub DRM_Start()
        Randomize()

        RollSyu = 0
        DrmForw = 0

        ' A call made while DRMACT is set does nothing. The flag stays set until DRM_Stop clears
        ' it.
        If Not (DRMACT) Then
            RollChkCnt = RollChkCnt + 1
            LHYO3.Text = "測定回数 : " & CStr(RollChkCnt)
            Data_Init()
            Data_cr()
            開始 = timeGetTime()
            DRMACT = True

            ' Modes 0–2 use the synchronised loop DrmMovAct; mode 3 uses the staggered loop
            ' DrmMovAct2.
            If DrmTstMode <= 2 Then
                Call DrmMovAct()
            End If
            If DrmTstMode = 3 Then
                Call DrmMovAct2()

            End If
            ' DRM_Stop runs after both finished and aborted runs. It does nothing when FcEnd is
            ' set, and in that case the Close here ends the screen.
            DRM_Stop()
            If FcEnd Then
                Me.Close()

            End If
        End If
    End Sub
    Private Sub ImgSetInit()
        On Error GoTo EROEND
        Dim Ct1 As Integer
        Dim Ct2 As Integer
        Dim Ct3 As Integer

        Randomize()
        Ct1 = Int(Drm_suu * Rnd()) + 1
        Ct2 = Int(Drm_suu * Rnd()) + 1
        Ct3 = Int(Drm_suu * Rnd()) + 1
        Ct1 = 1
        Ct2 = 1
        Ct3 = 1

        ' All three drums start at Vdat(1), the rest position of symbol 1, which is also the
        ' target set by Data_cr. Every run therefore starts and ends on the same symbol. A runtime
        ' error here shows a message and ends the program.
        NTop1 = Vdat(Ct1)
        NTop2 = Vdat(Ct2)
        NTop3 = Vdat(Ct3)

        DRMG(0).Left = 0
        DRMG(1).Left = DRM_W
        DRMG(2).Left = 2 * DRM_W

        DRMG(0).Top = NTop1
        DRMG(1).Top = NTop2
        DRMG(2).Top = NTop3

        Exit Sub
EROEND:
        MsgBox("ドラムデータ異常です。" + vbCrLf + "ドラムデータを再登録してください。", MsgBoxStyle.Exclamation)
        End
    End Sub
    ''' <summary>
    ''' One run with all three drums moving together at drum 1's step. They run at full speed until
    ''' drum 1 has wrapped RollMax times, then slow down step by step onto Vdat(SD1). In modes 0 and
    ''' 1 a timing check then moves RollLV.
    ''' </summary>
    Private Sub DrmMovAct()
        '　メインルーチン
        Dim SA1 As Long
        Dim SA2 As Long
        Dim SA3 As Long

        Dim Cnt As Long

        Call SndGO(0)

        Call Waku_GO(0)

        ' Modes 0 and 1 take the step from the level being tried. The other modes use the stored
        ' 最高速度 values.
        If DrmTstMode <= 1 Then
            TopSpeed1 = Int(10 * HeSig / TopSp(RollLV))
            TopSpeed2 = Int(10 * HeSig / (1.2 * TopSp(RollLV)))
            TopSpeed3 = Int(10 * HeSig / (1.1 * TopSp(RollLV)))
        Else
            TopSpeed1 = Int(10 * HeSig / 最高速度1)
            TopSpeed2 = Int(10 * HeSig / 最高速度2)
            TopSpeed3 = Int(10 * HeSig / 最高速度3)

        End If
        DrmActLevel = 1
        開始 = timeGetTime()

        ' Each pass waits one tick, updates the phase from the distance to the target, moves the
        ' drums, and lets the form process events so that Escape and repaints get through.
        Do
            'Forever loop
            If FcEnd Then
                Exit Sub
            End If
            If DrmTstMode <= 1 Then
                ' The tick length comes from the level under test in modes 0 and 1, and from the
                ' stored 回転間隔1 otherwise.
                Cnt = TMwaitMM(RollWait(RollLV))
            Else
                Cnt = TMwaitMM(回転間隔1)
            End If

            '''''''''''''''''''''''''   SPD Set

            SA1 = DrmSabun(NTop1, SD1, 0)
            SA2 = DrmSabun(NTop2, SD2, 0)
            SA3 = DrmSabun(NTop3, SD3, 0)

            ' SA1, computed just above, is drum 1's remaining distance in pixels to its target
            ' rest position, and it drives every phase from 6 on. Only drum 1 is tested because
            ' all three drums move in step.
            Select Case DrmActLevel
                ' All three drums take drum 1's full step at once, so they keep the alignment set
                ' by ImgSetInit. This loop has no acceleration ramp.
                Case 1
                    NTopAdd1 = TopSpeed1
                    NTopAdd2 = TopSpeed1
                    NTopAdd3 = TopSpeed1

                    DrmActLevel = 4
                    If Not (DRMSTP) Then
                        If Not (BotNow = ストップ文字) Then
                            Call BOTHYO("ストップ")

                        End If
                    End If
                ' Full speed is held until the wrap count sets DRMSTP, and the button then changes
                ' to the slow-down state.
                Case 4
                    If (DRMSTP) Then
                        DrmActLevel = 5
                        If BotNow = ストップ文字 Then
                            Call BOTHYO("減速")
                        End If
                    End If
                Case 5
                    ' Waits until drum 1 is within one full step of its target rest position
                    ' before the distance-based slowdown begins.
                    If (Math.Abs((NTop1 - Vdat(SD1))) <= TopSpeed1) And (Math.Abs(NTop1) > Vdat(SD1)) Then
                        DrmActLevel = 6

                    End If
                Case 6
                    ' Inside one to two symbols of the target the step halves. Each later phase
                    ' halves it again as SA1 drops below HeSig, HeSig/2, HeSig/4 and HeSig/8. With
                    ' a 27-pixel step this gives 13.5, 6.75, 3.4 and so on.
                    If (HeSig < SA1) And (SA1 < 2 * HeSig) Then
                        NTopAdd1 = TopSpeed1 / 2
                        NTopAdd2 = TopSpeed1 / 2
                        NTopAdd3 = TopSpeed1 / 2

                        DrmActLevel = 7

                    End If
                Case 7
                    If (SA1 < HeSig) Then
                        NTopAdd1 = TopSpeed1 / 4
                        NTopAdd2 = TopSpeed1 / 4
                        NTopAdd3 = TopSpeed1 / 4
                        DrmActLevel = 8
                        ' Near the target any of these phases jumps straight to a fixed 3-pixel
                        ' step.
                        If (SA1 < 20) Then
                            NTopAdd1 = 3
                            NTopAdd2 = 3
                            NTopAdd3 = 3
                            DrmActLevel = 12
                        End If
                    End If
                Case 8
                    If (SA1 < HeSig / 2) Then
                        NTopAdd1 = TopSpeed1 / 8
                        NTopAdd2 = TopSpeed1 / 8
                        NTopAdd3 = TopSpeed1 / 8
                        DrmActLevel = 9
                        If (SA1 < 20) Then
                            NTopAdd1 = 3
                            NTopAdd2 = 3
                            NTopAdd3 = 3
                            DrmActLevel = 12
                        End If
                    End If
                Case 9
                    If (SA1 < HeSig / 4) Then
                        NTopAdd1 = TopSpeed1 / 16
                        NTopAdd2 = TopSpeed1 / 16
                        NTopAdd3 = TopSpeed1 / 16
                        DrmActLevel = 10
                        If (SA1 < 20) Then
                            NTopAdd1 = 3
                            NTopAdd2 = 3
                            NTopAdd3 = 3
                            DrmActLevel = 12
                        End If
                    End If
                Case 10
                    If (SA1 < HeSig / 8) Then
                        NTopAdd1 = TopSpeed1 / 32
                        NTopAdd2 = TopSpeed1 / 32
                        NTopAdd3 = TopSpeed1 / 32
                        DrmActLevel = 11
                        If (SA1 < 20) Then
                            NTopAdd1 = 3
                            NTopAdd2 = 3
                            NTopAdd3 = 3
                            DrmActLevel = 12
                        End If
                    End If
                Case 11
                    If (SA1 < 20) Then
                        NTopAdd1 = 3
                        NTopAdd2 = 3
                        NTopAdd3 = 3
                        DrmActLevel = 12
                    End If
                ' The last stretch uses steps of 3, 2 and then 1 pixel, below 20, 10 and 5 pixels
                ' remaining.
                Case 12
                    If (SA1 < 10) Then
                        NTopAdd1 = 2
                        NTopAdd2 = 2
                        NTopAdd3 = 2
                        DrmActLevel = 13
                    End If
                Case 13
                    If (SA1 < 5) Then
                        NTopAdd1 = 1
                        NTopAdd2 = 1
                        NTopAdd3 = 1
                        DrmActLevel = 14
                    End If
                Case 14
                    ' Stops only on exact equality, which the one-pixel steps of phase 13 and on
                    ' can reach. The step is then zeroed, and phase 28 leaves the loop on the next
                    ' pass.
                    If (NTop1 = Vdat(SD1)) Then
                        NTopAdd1 = 0
                        NTopAdd2 = 0
                        NTopAdd3 = 0
                        DrmActLevel = 28
                        Call SndGO(1)
                    End If
                Case 28
                    Exit Do
            End Select
            NTop1 = NTop1 - NTopAdd1
            ' Wraps back by one strip height; for example, -1010 becomes -10 when HeGK is 1000.
            ' Only drum 1's wraps are counted.
            If NTop1 < -(HeGK) Then
                NTop1 = NTop1 + HeGK
                RollCnt = RollCnt + 1
                If RollCnt = RollMax Then DRMSTP = True
            End If
            NTop2 = NTop2 - NTopAdd2
            If NTop2 < -(HeGK) Then
                NTop2 = NTop2 + HeGK
            End If
            NTop3 = NTop3 - NTopAdd3
            If NTop3 < -(HeGK) Then
                NTop3 = NTop3 + HeGK
            End If
            DRMG(0).Top = NTop1
            DRMG(1).Top = NTop2
            DRMG(2).Top = NTop3

            Application.DoEvents()

        Loop

        停止 = timeGetTime()
        経過 = (CDbl(停止) - CDbl(開始)) / 1000
        ' Rolltm is seconds per passing symbol: the elapsed time divided by Drm_suu symbols per
        ' wrap of drum 1. For example, 2.4 s with 10 symbols and 2 wraps gives 0.12 s.
        Rolltm = 経過 / (Drm_suu * RollCnt)
        RollOk = True
        LHYO1.Text = "動作時間 : " & Format(Rolltm, "0.000") & " SEC  /  標準設定 0.1 SEC  (1ドラム毎の通過時間)"
        ' Mode 2 only reports the measured time and accepts it.
        If DrmTstMode = 2 Then
            RollOk = True
            Exit Sub
        End If
        ' More than 0.13 s per symbol is too slow, so the level drops by one (shorter tick, larger
        ' step) and RollOk stays False so that MainRoll runs again. For example, 0.15 s at level 5
        ' moves to level 4 (tick 11, speed value 32).
        If (Rolltm - 0.1) > 0.03 Then
            If RollLV > 1 Then

                RollLV = RollLV - 1
                RollOk = False
                LHYO2.Text = "回転間隔 : " & CStr(RollWait(RollLV)) & "  /  トップスピード : " & Format(TopSPHyo(RollLV), "#") & "DOT"
                RollCnt = 0
                RollCKL = True
                ' Once the search has moved both down and up, the target lies between two
                ' neighbouring levels and the current one is accepted.
                If RollCKL And RollCKH Then
                    RollOk = True
                    MsgBox("ドラム回転スピードを設定しました。", MsgBoxStyle.Information, "自動設定OK")
                    Exit Sub
                End If
            Else
                ' Level 1 is the fastest in the table, so a slow result here ends the automatic
                ' setting.
                MsgBox("自動設定できませんでした！" & vbCrLf & "設定2-ドラムスピードでマニュアルで設定してください。", MsgBoxStyle.Information, "自動設定の範囲外")
                FcEnd = True
                Exit Sub
            End If
        End If
        ' Less than 0.06 s per symbol is too fast, so the level rises by one. Level 10 is the
        ' slowest, and a fast result there ends the setting.
        If (Rolltm - 0.1) < -0.04 Then
            If RollLV < 10 Then
                RollLV = RollLV + 1
                RollOk = False
                LHYO2.Text = "回転間隔 : " & CStr(RollWait(RollLV)) & "  /  トップスピード : " & Format(TopSPHyo(RollLV), "#") & "DOT"
                RollCnt = 0
                RollCKH = True
                If RollCKL And RollCKH Then
                    RollOk = True
                    MsgBox("ドラム回転スピードを設定しました。", MsgBoxStyle.Information, "自動設定OK")
                    Exit Sub
                End If
            Else
                MsgBox("自動設定できませんでした。" & vbCrLf & "設定２－ドラムサイズ・位置/設定２－ドラムスピードで" & vbCrLf & "マニュアルで設定してください。", MsgBoxStyle.Information, "自動設定の範囲外")
                FcEnd = True
            End If
        End If
        ' The accepted band is 0.06 to 0.13 s inclusive. Rolltm is not measured again after a
        ' level change above, so on those paths this test is false, and it holds only when no
        ' change was needed.
        If ((Rolltm - 0.1) <= 0.03) And ((Rolltm - 0.1) >= -0.04) Then
            RollOk = True
            MsgBox("ドラム回転スピードを設定しました。", MsgBoxStyle.Information, "自動設定OK")
        End If

    End Sub
    ''' <summary>
    ''' Test spin for mode 3 with drums that start and stop separately. Each drum ramps up by TopINC
    ''' to its own top step, drum 2 starting 動作間隔 ticks after drum 1 and drum 3 twice that many
    ''' ticks after it. After DRMSTP the drums come to rest in order 1, 2, 3, each on its own
    ''' target.
    ''' </summary>
    Private Sub DrmMovAct2()
        '　メインルーチン
        Dim SA1 As Long
        Dim SA2 As Long
        Dim SA3 As Long

        Dim Cnt As Long

        Call SndGO(0)

        Call Waku_GO(0)
        DrmActLevel = 1
        NextDrmMovCnt = 0

        Do
            'Forever loop
            If FcEnd Then
                Exit Sub
            End If
            Cnt = TMwaitMM(回転間隔1)
            '''''''''''''''''''''''''   SPD Set

            SA1 = DrmSabun(NTop1, SD1, 0)
            SA2 = DrmSabun(NTop2, SD2, 0)
            SA3 = DrmSabun(NTop3, SD3, 0)

            ' Tick counter used only for the staggered start; phase 3 keeps resetting it.
            NextDrmMovCnt = NextDrmMovCnt + 1

            Select Case DrmActLevel
                Case 1
                    ' Each drum's step grows by TopINC per tick until it reaches or passes that
                    ' drum's top step.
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
                    If NextDrmMovCnt >= 2 * 動作間隔 Then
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
                    ' Full speed counts as reached once drum 3, the last to start, has reached its
                    ' top step.
                    If NTopAdd3 >= TopSpeed3 Then
                        DrmActLevel = 4
                        If Not (DRMSTP) Then
                            If Not (BotNow = ストップ文字) Then
                                Call BOTHYO("ストップ")
                            End If
                        End If
                    End If
                    NextDrmMovCnt = 0
                Case 4
                    If (DRMSTP) Then
                        DrmActLevel = 5
                        If BotNow = ストップ文字 Then
                            Call BOTHYO("減速")
                        End If
                    End If
                Case 5
                    If (Math.Abs((NTop1 - Vdat(SD1))) <= TopSpeed1) And (Math.Abs(NTop1) > Vdat(SD1)) Then
                        DrmActLevel = 6

                    End If
                ' From here only drum 1 slows down, by the same halving scheme as DrmMovAct but
                ' with 80, 30 and 10 pixel thresholds for the fixed steps. Drums 2 and 3 keep
                ' turning.
                Case 6
                    If (HeSig < SA1) And (SA1 < 2 * HeSig) Then
                        NTopAdd1 = TopSpeed1 / 2
                        DrmActLevel = 7

                    End If
                Case 7
                    If (SA1 < HeSig) Then
                        NTopAdd1 = TopSpeed1 / 4
                        DrmActLevel = 8
                        If (SA1 < 80) Then
                            NTopAdd1 = 3
                            DrmActLevel = 12
                        End If
                    End If
                Case 8
                    If (SA1 < HeSig / 2) Then
                        NTopAdd1 = TopSpeed1 / 8
                        DrmActLevel = 9
                        If (SA1 < 80) Then
                            NTopAdd1 = 3
                            DrmActLevel = 12
                        End If
                    End If
                Case 9
                    If (SA1 < HeSig / 4) Then
                        NTopAdd1 = TopSpeed1 / 16
                        DrmActLevel = 10
                        If (SA1 < 80) Then
                            NTopAdd1 = 3
                            DrmActLevel = 12
                        End If
                    End If

                Case 10
                    If (SA1 < HeSig / 8) Then
                        NTopAdd1 = TopSpeed1 / 32
                        DrmActLevel = 11
                        If (SA1 < 80) Then
                            NTopAdd1 = 3
                            DrmActLevel = 12
                        End If
                    End If
                Case 11
                    If (SA1 < 80) Then
                        NTopAdd1 = 3
                        DrmActLevel = 12
                    End If
                Case 12
                    If (SA1 < 30) Then
                        NTopAdd1 = 2
                        DrmActLevel = 13
                    End If
                Case 13
                    If (SA1 < 10) Then
                        NTopAdd1 = 1
                        DrmActLevel = 14
                    End If
                Case 14
                    If (NTop1 = Vdat(SD1)) Then
                        DrmActLevel = 15
                        NTopAdd1 = 0
                        Call SndGO(1)
                    End If
                ' After drum 1 is at rest, drum 2 follows the same approach measured by SA2
                ' (phases 15–23).
                Case 15
                    If BotNow = ストップ文字 Then
                        Call BOTHYO("減速")

                    End If
                    If (HeSig < SA2) And (SA2 < 2 * HeSig) Then
                        NTopAdd2 = TopSpeed2 / 2
                        DrmActLevel = 16

                    End If
                Case 16
                    If (SA2 < HeSig) Then
                        NTopAdd2 = TopSpeed2 / 4
                        DrmActLevel = 17
                        If (SA2 < 80) Then
                            NTopAdd2 = 3
                            DrmActLevel = 21
                        End If
                    End If
                Case 17
                    If (SA2 < HeSig / 2) Then
                        NTopAdd2 = TopSpeed2 / 8
                        DrmActLevel = 18
                        If (SA2 < 80) Then
                            NTopAdd2 = 3
                            DrmActLevel = 21
                        End If
                    End If
                Case 18
                    If (SA2 < HeSig / 4) Then
                        NTopAdd2 = TopSpeed2 / 16
                        DrmActLevel = 19
                        If (SA2 < 80) Then
                            NTopAdd2 = 3
                            DrmActLevel = 21
                        End If
                    End If
                Case 19
                    If (SA2 < HeSig / 8) Then
                        NTopAdd2 = TopSpeed2 / 32
                        DrmActLevel = 20
                        If (SA2 < 80) Then
                            NTopAdd2 = 3
                            DrmActLevel = 21
                        End If
                    End If
                Case 20
                    If (SA2 < 80) Then
                        NTopAdd2 = 3
                        DrmActLevel = 21
                    End If
                Case 21
                    If (SA2 < 30) Then
                        NTopAdd2 = 2
                        DrmActLevel = 22
                    End If
                Case 22
                    If (SA2 < 10) Then
                        NTopAdd2 = 1
                        DrmActLevel = 23
                    End If
                Case 23
                    If (NTop2 = Vdat(SD2)) Then
                        NTopAdd2 = 0
                        DrmActLevel = 24
                    End If

                ' After drum 2 is at rest, drum 3 follows the same approach measured by SA3,
                ' ending in phase 32.
                Case 24
                    If (HeSig < SA3) And (SA3 < 2 * HeSig) Then
                        NTopAdd3 = TopSpeed3 / 2
                        DrmActLevel = 25
                    End If
                Case 25
                    If (SA3 < HeSig) Then
                        NTopAdd3 = TopSpeed3 / 4
                        DrmActLevel = 26
                        If (SA3 < 80) Then
                            NTopAdd3 = 3
                            DrmActLevel = 30
                        End If
                    End If
                Case 26
                    If (SA3 < HeSig / 2) Then
                        NTopAdd3 = TopSpeed3 / 8
                        DrmActLevel = 27
                        If (SA3 < 80) Then
                            NTopAdd3 = 3
                            DrmActLevel = 30
                        End If
                    End If
                Case 27
                    If (SA3 < HeSig / 4) Then
                        NTopAdd3 = TopSpeed3 / 16
                        If (SA3 < 80) Then
                            NTopAdd3 = 3
                            DrmActLevel = 30
                        End If
                    End If
                Case 28
                    If (SA3 < HeSig / 8) Then
                        NTopAdd3 = TopSpeed3 / 32
                        DrmActLevel = 29
                        If (SA3 < 80) Then
                            NTopAdd3 = 3
                            DrmActLevel = 30
                        End If
                    End If
                Case 29
                    If (SA3 < 80) Then
                        NTopAdd3 = 3
                        DrmActLevel = 30
                    End If
                Case 30
                    If (SA3 < 30) Then
                        NTopAdd3 = 2
                        DrmActLevel = 31
                    End If
                Case 31
                    If (SA3 < 10) Then
                        NTopAdd3 = 1
                        DrmActLevel = 32
                    End If
                Case 32
                    If (NTop3 = Vdat(SD3)) Then
                        DrmActLevel = 33
                        NTopAdd3 = 0
                        Exit Do
                    End If

            End Select
            NTop1 = NTop1 - NTopAdd1
            If NTop1 < -(HeGK) Then
                NTop1 = NTop1 + HeGK
                RollCnt = RollCnt + 1
                ' This loop keeps full speed longer: DRMSTP is set only after more than twice
                ' RollMax wraps of drum 1.
                If RollCnt > (2 * RollMax) Then DRMSTP = True
            End If
            NTop2 = NTop2 - NTopAdd2
            If NTop2 < -(HeGK) Then
                NTop2 = NTop2 + HeGK
            End If
            NTop3 = NTop3 - NTopAdd3
            If NTop3 < -(HeGK) Then
                NTop3 = NTop3 + HeGK
            End If
            DRMG(0).Top = NTop1
            DRMG(1).Top = NTop2
            DRMG(2).Top = NTop3

            Application.DoEvents()

        Loop
        ' RollOk marks the test as finished, so MainRoll stops and DRM_Stop closes the form.
        If DrmActLevel = 33 Then
            RollOk = True
        End If

    End Sub
    ''' <summary>
    ''' Returns how many pixels drum position N1 must still move up before it reaches the rest
    ''' position of symbol P1, wrapped into 0 to HeGK. FL1 = 0 measures in the spin direction, and
    ''' any other value measures the opposite way.
    ''' </summary>
    Private Function DrmSabun(ByVal N1 As Long, ByVal P1 As Integer, ByVal FL1 As Integer) As Long
        Dim DL1 As Long
        Dim SABUN As Long
        ' Removing the quarter-symbol rest offset makes the result 0 exactly at Top = Vdat(P1).
        ' With DRM_H = 100 and 10 symbols, N1 = -975 gives DL1 = -1000 and SABUN = -1000 + 1000 =
        ' 0.
        DL1 = N1 - HeSig / 4
        If DL1 < -(HeGK) Then DL1 = DL1 + HeGK
        If FL1 = 0 Then
            ' For example, N1 = -300 and P1 = 1 give DL1 = -325 and SABUN = -325 + 1000 = 675
            ' pixels still to go.
            SABUN = -Hdat(P1) + DL1
            If SABUN < 0 Then SABUN = SABUN + HeGK
        Else
            SABUN = -(DL1 - Hdat(P1))
            If SABUN < 0 Then SABUN = SABUN + HeGK

        End If
        DrmSabun = SABUN

    End Function
    ''' <summary>
    ''' Every run targets symbol 1 on all three drums, the same symbol on which ImgSetInit places
    ''' them.
    ''' </summary>
    Private Sub Data_cr()
        SD1 = 1
        SD2 = 1
        SD3 = 1
        Dim EndFlg As Boolean
        EndFlg = True
        StopPT = 1

    End Sub
    ''' <summary>
    ''' Finishes a run: paints the stopped state, saves an accepted speed level, and closes the form
    ''' once nothing is left to run.
    ''' </summary>
    Private Sub DRM_Stop()
        Dim NTopS As Long

        If FcEnd Then

        Else

            Call BOTHYO("停止")
            ' Equal targets on all three drums set WIN_NO, hold the display for a time scaled by
            ' アタリ静止時間, and stop the frame animation.
            If SD1 = SD2 And SD2 = SD3 Then
                WIN_NO = SD1
                NTopS = TMwaitMM(300 * アタリ静止時間)
                Call Waku_STP()

            End If

            ' Clearing these flags lets the next DRM_Start begin a new run.
            DRMACT = False
            DRMSTP = False
            REACH_STP = False
            DRMSTP2 = False
            DRMSTP3 = False
            WaitCnt = 0

            ' Only an accepted level (RollOk) is stored. A changed level is measured by the next
            ' run first, so a search that Escape or 範囲外 ends leaves the stored level as it was.
            If (DrmTstMode = 0 Or DrmTstMode = 1) And RollOk Then
                ' The settings are read with KanReadH, the six speed values replaced and written
                ' back with KanSetH. Drums 2 and 3 get ticks 1 and 3 longer and speed values 1.15
                ' and 1.3 times larger. For example, level 5 gives ticks 13, 14 and 16 and speed
                ' values 36, 41.4 and 46.8.
                KanReadH()
                '回転間隔--最高速度１－３
                回転間隔1 = RollWait(RollLV)
                回転間隔2 = RollWait(RollLV) + 1
                回転間隔3 = RollWait(RollLV) + 3
                最高速度1 = TopSp(RollLV)
                最高速度2 = 1.15 * TopSp(RollLV)
                最高速度3 = 1.3 * TopSp(RollLV)
                KanSetH()
            End If
            If DrmTstMode = 1 And RollOk Then

                ' Mode 1 also puts the same six values into the S_spa input controls.
                S_spa.NUN1.Value = RollWait(RollLV)
                S_spa.NUN2.Value = RollWait(RollLV) + 1
                S_spa.NUN3.Value = RollWait(RollLV) + 3
                S_spa.NUN4.Value = TopSp(RollLV)
                S_spa.NUN5.Value = 1.15 * TopSp(RollLV)
                S_spa.NUN6.Value = 1.3 * TopSp(RollLV)

            End If

            ' Test modes wait here so that the final drum position stays on screen before the form
            ' closes.
            If DrmTstMode >= 2 Then
                TMwaitMM(2000)
            End If

            ' After a level change RollOk stays False and MainRoll measures again on this screen,
            ' so it closes only after the last run; a Close followed by more runs' DoEvents would
            ' dispose of it under Mono while they still use it.
            If RollOk Then Me.Close()

        End If
    End Sub
    ''' <summary>
    ''' Sets BOT1's text and colours for a run state and records the text in BotNow. The start and
    ''' stop states also repaint the frame in the matching colour.
    ''' </summary>
    Private Sub BOTHYO(ByVal BotDM As String)
        Me.Cursor = Cursors.No
        Select Case BotDM
            Case "ストップ"
                'ストップボタン内容
                'ストップボタン文字
                BOT1.Text = ストップ文字
                'ストップボタン文字色
                BOT1.ForeColor = ColorTranslator.FromWin32(ストップ文字色)
                'ストップボタン背景色
                BOT1.BackColor = ColorTranslator.FromWin32(ストップ背景色)
                BotNow = ストップ文字
            Case "加速"
                BOT1.Text = 加速文字
                BOT1.ForeColor = ColorTranslator.FromWin32(加速文字色)
                BOT1.BackColor = ColorTranslator.FromWin32(加速背景色)
                BotNow = 加速文字
            Case "スタート"
                BOT1.Text = スタート文字
                BOT1.ForeColor = ColorTranslator.FromWin32(スタート文字色)
                BOT1.BackColor = ColorTranslator.FromWin32(スタート背景色)

                ' Painting the frame here restores ドラム枠色 after an earlier stop colour.
                WakuPaintStart()
                BotNow = スタート文字

            Case "減速"
                BOT1.Text = 減速文字
                BOT1.ForeColor = ColorTranslator.FromWin32(減速文字色)
                BOT1.BackColor = ColorTranslator.FromWin32(減速背景色)
                BotNow = 減速文字

            Case "停止"
                BOT1.Text = 停止文字
                BOT1.ForeColor = ColorTranslator.FromWin32(停止文字色)
                BOT1.BackColor = ColorTranslator.FromWin32(停止背景色)
                WakuPaintStop()
                BotNow = 停止文字
        End Select

    End Sub
    ''---------------------------------------------------------------------------------
    Private Sub Waku_GO(ByVal NM As Integer)
        ' NM selects the colour group and the tick: WakuInt1–3 times 10 ms, so WakuInt1 = 5 gives
        ' a 50 ms tick.
        If Not (WakuUse) Then Exit Sub
        '  '枠色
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
    Private Sub Waku_STP()
        '  stop.


        If Not (WakuUse) Then Exit Sub

        ' The timer is stopped before painting, so that no later tick paints over the stop colour.
        WakuTmr.Enabled = False

        WakuPaintStop()

    End Sub
    ''' <summary>
    ''' Draws the frame once on the form in 停止枠色. The next repaint replaces it with ドラム枠色 through
    ''' the Paint handler.
    ''' </summary>
    Private Sub WakuPaintStop()
        Dim WakuPaint As Graphics
        Dim WakuPen As System.Drawing.Pen
        WakuPaint = CreateGraphics()
        '（1）描画する枠の色を選択.色を選択するときは、Pen コンストラクタを使用.
        WakuPen = New Pen(ColorTranslator.FromWin32(停止枠色))

        '（2）枠の幅を指定（10ピクセル）.
        WakuPen.Width = WakuW

        '（3）四角形を描画.
        WakuPaint.DrawRectangle(WakuPen, wkx1, wky1, _
            wkx2, wky2)
        '（4）後始末.
        WakuPen.Dispose()
        WakuPaint.Dispose()
    End Sub
    ''' <summary>
    ''' Draws the frame once on the form in ドラム枠色, using the same rectangle as the other frame
    ''' painters.
    ''' </summary>
    Private Sub WakuPaintStart()
        Dim WakuPaint As Graphics
        Dim WakuPen As System.Drawing.Pen
        WakuPaint = Me.CreateGraphics()
        '（1）描画する枠の色を選択.色を選択するときは、Pen コンストラクタを使用.
        WakuPen = New Pen(ColorTranslator.FromWin32(ドラム枠色))

        '（2）枠の幅を指定（10ピクセル）.
        WakuPen.Width = WakuW

        '（3）四角形を描画.
        WakuPaint.DrawRectangle(WakuPen, wkx1, wky1, _
            wkx2, wky2)
        '（4）後始末.
        WakuPen.Dispose()
        WakuPaint.Dispose()

    End Sub

    ''' <summary>
    ''' Redraws the frame in ドラム枠色 on every repaint, because drawing done through CreateGraphics is
    ''' not kept.
    ''' </summary>
    Private Sub SltDrmSp_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim WakuPen As System.Drawing.Pen


        '（1）描画する枠の色を選択.色を選択するときは、Pen コンストラクタを使用.
        WakuPen = New Pen(ColorTranslator.FromWin32(ドラム枠色))
        '（2）枠の幅を指定（10ピクセル）.
        WakuPen.Width = WakuW

        '（3）四角形を描画.
        e.Graphics.DrawRectangle(WakuPen, wkx1, wky1, _
            wkx2, wky2)
        '（4）後始末.
        WakuPen.Dispose()

    End Sub

    ''' <summary>
    ''' Animates the frame by stepping through three colours. For example, with WakuFLG = 1,
    ''' successive ticks use WakuCol(4), WakuCol(5) and WakuCol(3).
    ''' </summary>
    Private Sub WakuTmr_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WakuTmr.Tick

        Dim WakuPaint As Graphics
        Dim WakuPen As System.Drawing.Pen
        WakuPaint = CreateGraphics()

        If WakuCnt < 2 Then
            WakuCnt = WakuCnt + 1

        Else
            WakuCnt = 0

        End If
        For i As Integer = 0 To 3
            WakuPen = New Pen(ColorTranslator.FromWin32(WakuCol(3 * WakuFLG + WakuCnt)))
            WakuPen.Width = WakuW
            WakuPaint.DrawRectangle(WakuPen, wkx1, wky1, _
          wkx2, wky2)
            WakuPen.Dispose()
        Next
        WakuPaint.Dispose()
    End Sub

    ''' <summary>
    ''' Repeats runs until a level is accepted (RollOk), or the user aborts or no level is left
    ''' (FcEnd). DoEvents lets Escape be handled between runs.
    ''' </summary>
    Private Sub MainRoll()
        Do
            ' Each pass shows the acceleration state before starting the next measured run.
            BOTHYO("加速")
            DRM_Start()
            If RollOk Then
                Exit Sub
            End If
            If FcEnd Then
                Exit Sub
            End If
            Application.DoEvents()
        Loop
    End Sub

    ''' <summary>
    ''' DispTmr is disabled first so that the tick fires only once. MainRoll then runs every
    ''' measurement inside this handler, and the loops' DoEvents calls keep the form responsive.
    ''' </summary>
    Private Sub DispTmr_Tick(sender As Object, e As EventArgs) Handles DispTmr.Tick
        DispTmr.Enabled = False
        MainRoll()

    End Sub
End Class

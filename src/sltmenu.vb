''' <summary>
''' Runs the application's menu form: the Load handler performs a series of startup stages that
''' check the machine, refuse a second instance, load settings and event data, and then either reset
''' the data to factory settings or run first-time setup. Each menu item opens one dialog form
''' modally. Most of these handlers stop TM1 first so the clock label LBTM stops updating, and the
''' Activated/EnabledChanged handler turns it back on by following the form's Enabled state. The
''' shared flag InitEndFLg carries the result of the S_tr5 dialog back so the menu can close itself.
''' </summary>
Public Class Sltmenu

    ''' <summary>
    ''' Every menu handler that opens a dialog turns TM1 off first, and this turns it back on when
    ''' the menu regains focus, so the clock resumes after each dialog closes. Mono raises no
    ''' Activated when a dialog closes, but it disables and enables the menu around it.
    ''' </summary>
    Private Sub Sltmenu_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.EnabledChanged
        'タイマースタート
        TM1.Enabled = Me.Enabled

    End Sub

    ''' <summary>
    ''' Disposing here releases the form after it closes; MN004 and the startup checks reach this
    ''' point through Close.
    ''' </summary>
    Private Sub Sltmenu_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        'メインフォームの後処理
        Me.Dispose()

    End Sub

    Private Sub Sltmenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim RtCod As Long
        Dim PreWrk As String
        Dim RtnCV As Boolean
        Dim HSMSG1 As String '問い合わせ文字列
        Dim HSMSG2 As String '問い合わせ文字列

        ' PreWrk holds the name of the current startup stage, and each stage sets it before its
        ' calls, so the catch can report where loading failed; for example, an exception thrown by
        ' EveRead shows the caption LOAD ERR (ファイル読込).
        PreWrk = ""                     'プレスタート用
        WmiReadST = ""                  '処理状態初期化

        Me.DoubleBuffered = True

        Try

            PreWrk = "(WMI読込)"

            Call Get_WMI()

            PreWrk = "(識別コードセット)"
            'WMIから適合チェック
            RtnCV = SikiSet()

            If RtnCV = False Then
                RtnCV = MsgBox("本製品はこのパソコンではご利用できません！", vbInformation, "制限")
                Close()
            End If

            PreWrk = "(ボリューム設定)"
            RtnCV = VolSet()

            ' アプリケーションが複数起動していないか確認する  
            If PrevInstance() Then
                ' 既に起動されていた場合は、それ以上処理を進めない 
                RtCod = MsgBox("すろろっとライトは既に起動されています！", vbCritical, "二重起動の禁止")
                ' Exit Sub skips every remaining stage, so a second instance loads no settings and
                ' performs no reset.
                Me.Close()
                Exit Sub
            End If

            'ドラム画像の大きさ変更の有無
            DrmSizeCHG = False

            ' Filling the label here shows the time before TM1's first tick. The hh format gives a
            ' 12-hour clock, so 14:05:09 appears as <02:05:09>.
            LBTM.Text = "<" + Format(Now, "hh:mm:ss") + ">"

            'ネット接続情報　を　レジストリから読込
            KanriRead()

            'ファイルデータ　をユーザ環境設定　にセット (特殊処理中)
            Call KanRead1()
            Call KanReadB()

            PreWrk = "(ファイル読込)"

            'イベント抽選設定ファイル　を　レジストリから読み込み
            Call EveRead()

            ' When IDnum is False, LB5 shows the trial-mode text; otherwise the label is blanked.
            If IDnum = False Then
                LB5.Text = "試用モード"
            Else
                LB5.Text = ""
            End If
            Me.Text = "すろろっとライト"


            PreWrk = "(起動時設定)"

            ' Each data set is initialised and then written: the event draw data first, then the
            ' user data, and finally the management data after InitPlay has been cleared.
            If InitPlay = True Then
                RtCod = MsgBox("抽選データを出荷時設定にします。", vbApplicationModal + vbInformation, "初期設定")
                Call RndSetInit() 'イベント抽選設定データ　を　出荷時設定にセット
                Call RndSetWrite() 'イベント抽選設定データ　を　レジストリにセット
                Call UsrRndInit() 'ユーザー設定データ　を　出荷時設定にセット
                Call UsrRndWrite()
                InitPlay = False
                Call KanriDataInit()
                Call KanriWrite()
            End If

            ' 初回登録 chooses between first-time setup through KanriInit and the GamenHWChek check
            ' that runs on later starts.
            If 初回登録 = True Then
                '設定引継ぎ


                HSMSG1 = "<< インストール / 初期設定要求 >>"
                HSMSG2 = "パソコンの環境にソフトウェアの設定を合わせます。"
                RtCod = MsgBox(HSMSG1 + vbCrLf + HSMSG2, vbApplicationModal + vbInformation, "初期設定")
                Call KanriInit()

            Else

                Call GamenHWChek()

            End If


        Catch ex As Exception

            ' The stage name from PreWrk is appended to the caption. Once an exception is caught,
            ' none of the later stages run for this load.
            MsgBox(ex.Message, vbCritical, "LOAD ERR " + PreWrk)

        End Try

    End Sub


    Private Sub TM1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TM1.Tick

        ' This runs only while TM1 is enabled, so the time freezes while a dialog opened from this
        ' menu is showing.
        LBTM.Text = "<" + Format(Now, "hh:mm:ss") + ">"

    End Sub

    ''' <summary>
    ''' 設定２枚目
    ''' </summary>
    Private Sub MN102_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN102.Click

        TM1.Enabled = False

        ' ShowDialog blocks until S_rnd2 closes, and TM1 stays off for that whole time.
        S_rnd2.ShowDialog()

    End Sub
    ''' <summary>
    ''' ドラム画像選択
    ''' </summary>
    Private Sub MMB01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MMB01.Click

        TM1.Enabled = False

        S_rnd3.ShowDialog()

    End Sub
    ''' <summary>
    ''' 設定４枚目
    ''' </summary>
    Private Sub MN106_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN106.Click

        TM1.Enabled = False

        S_rnd4.ShowDialog()

    End Sub
    ''' <summary>
    ''' 設定５枚目
    ''' </summary>
    Private Sub MN107_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN107.Click

        TM1.Enabled = False

        S_rnd5.ShowDialog()

    End Sub
    ''' <summary>
    ''' 設定６枚目
    ''' </summary>
    Private Sub MN108_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN108.Click

        TM1.Enabled = False

        S_rnd6.ShowDialog()

    End Sub
    ''' <summary>
    ''' 初期化　→　終了
    ''' </summary>
    Private Sub MN305_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN305.Click

        TM1.Enabled = False

        ' The flag is cleared before the dialog opens, so a True value seen after ShowDialog
        ' returns was set while S_tr5 was open; in that case the menu closes itself.
        InitEndFLg = False  '初期化後　終了処理フラグ初期化

        S_tr5.ShowDialog()

        If InitEndFLg = True Then   'セットアップで、初期化終了の場合、本人終了の旨を伝える

            Close()

        End If

    End Sub

    Private Sub MN101_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN101.Click

        TM1.Enabled = False

        S_rnd1.ShowDialog()

    End Sub

    Private Sub MN402_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN402.Click

        TM1.Enabled = False

        S_ver.ShowDialog()

    End Sub

    Private Sub MN201_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN201.Click

        TM1.Enabled = False

        S_sp1.ShowDialog()

    End Sub

    Private Sub MN202_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN202.Click

        TM1.Enabled = False

        S_sp2.ShowDialog()

    End Sub

    Private Sub MN203_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN203.Click

        TM1.Enabled = False

        S_sp3.ShowDialog()

    End Sub

    Private Sub MN206_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN206.Click

        TM1.Enabled = False

        S_sp6.ShowDialog()

    End Sub

    Private Sub MN003_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN003.Click

        TM1.Enabled = False


        Evset03.ShowDialog()

    End Sub

    Private Sub MN002_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN002.Click

        TM1.Enabled = False
        Ata_hyo.ShowDialog()

    End Sub

    ''' <summary>
    ''' No dialog opens here, so TM1 is left running; Close then leads to FormClosed and Dispose.
    ''' </summary>
    Private Sub MN004_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN004.Click
        Close()
    End Sub

    Private Sub MN301_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN301.Click

        TM1.Enabled = False
        S_tr1.ShowDialog()

    End Sub

    Private Sub MN302_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN302.Click

        TM1.Enabled = False
        S_tr2.ShowDialog()
    End Sub

    Private Sub MN401_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN401.Click

        'ブロテキスト呼出起動

        Dim strParam As String
        ' The help file is looked for in the application's own directory.
        strParam = My.Application.Info.DirectoryPath & "\sltlthlp.pdf"

        ' When Shell fails, control jumps to StartError; Resume Next then continues at the line
        ' after Shell, which is Exit Sub, so the message appears once and the handler ends.
        On Error GoTo StartError
        Dim strArg As String
        strArg = strParam
        ' The start command receives an empty quoted title first, so the quoted path is taken as
        ' the file to open with its associated program; for a directory X:\app the command becomes
        ' /c start "" "X:\app\sltlthlp.pdf". Passing False means Shell does not wait for the
        ' command to finish.
        Shell(Environ("ComSpec") & " /c start """" """ & strArg & """", vbNormalFocus, False)

        Exit Sub

StartError:
        MsgBox("ヘルプファイルが見つかりません！")
        Resume Next


    End Sub

    Private Sub MN001_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN001.Click

        TM1.Enabled = False


        ' Sltmain opens modally; when it closes and the menu is active again, the Activated
        ' handler restarts TM1.
        Sltmain.ShowDialog()

    End Sub

    Private Sub MB00_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MB00.Click

    End Sub

    Private Sub MN209_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN209.Click

        S_sp9.ShowDialog()

    End Sub

    Private Sub MN210_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN210.Click

        S_spa.ShowDialog()

    End Sub

    Private Sub MN403_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN403.Click
        'ＩＤ登録
        S_rnd7.ShowDialog()

    End Sub
End Class

' A Windows Forms dialog that registers a user ID against the serial held in DemSet and records
' the outcome in KANRI.REC in the application directory. On load, IDnum decides whether the form
' shows a purchase prompt with empty ID boxes or a thank-you with IDST2 and IDST3 filled in.
' CmdSSS reverses TXT3 into TXT2, checks both with wakuwaku1 and wakuwaku2, then writes five lines
' and sets IDnum and Sltmenu.LB5 to match. CmdCK and TXT7 only display environment, A_wmi and
' WmiReadST values.
Imports Microsoft.VisualBasic
Public Class S_rnd7

    ''' <summary>
    ''' Releases the form's resources once it has closed.
    ''' </summary>
    Private Sub S_id_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Shows two information boxes, first four environment values and then the A_wmi values;
    ''' nothing is written or changed.
    ''' </summary>
    Private Sub CmdCK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCK.Click
        'CmdSSSで書き出した注意点
        'デバッグ中は識別コードとユーザーID自体をダミーの物に書き変えないと起動しなくなる
        'セットアップ時と異なる場合は起動しなくなるため

        '識別コード情報を書き出す
        Dim B1_wmi As String
        Dim B2_wmi As String
        Dim B3_wmi As String
        Dim B4_wmi As String
        Dim B5_wmi As String
        Dim B6_wmi As String
        Dim B7_wmi As String
        Dim B8_wmi As String
        Dim B9_wmi As String
        Dim C1_wmi As String
        Dim C2_wmi As String
        Dim C3_wmi As String
        Dim C4_wmi As String
        Dim C5_wmi As String
        Dim C6_wmi As String
        Dim RSP As Long

        B1_wmi = "OS Version : " + System.Environment.OSVersion.ToString
        B2_wmi = "My Path : " + System.Environment.CurrentDirectory.ToString()
        B3_wmi = "ﾏｼﾝ名 : " + System.Environment.MachineName.ToString()
        B4_wmi = "SYSTEM DIR : " + System.Environment.SystemDirectory.ToString()
        Dim XK As String = B1_wmi + vbCrLf + B2_wmi + vbCrLf + B3_wmi + vbCrLf + B4_wmi
        RSP = MsgBox(XK, MsgBoxStyle.Information)

        ' Every entry but the last ends in vbCrLf, so the concatenation below puts one entry on
        ' each line with no trailing break.
        B1_wmi = "DiskSize:" & A_wmi.SK_DiskSize & vbCrLf
        B2_wmi = "DiskSerial:" & A_wmi.SK_DiskSerial & vbCrLf
        B3_wmi = "Pname:" & A_wmi.SK_Pname & vbCrLf
        B4_wmi = "Pid:" & A_wmi.SK_Pid & vbCrLf
        B5_wmi = "BoadPrd:" & A_wmi.SK_BoadPrd & vbCrLf
        B6_wmi = "BoadVer:" & A_wmi.SK_BoadVer & vbCrLf
        B7_wmi = "OSVER:" & A_wmi.SK_OSVER & vbCrLf
        B8_wmi = "OSInstDate:" & A_wmi.SK_OSInstDate & vbCrLf
        B9_wmi = "Ositch1:" & A_wmi.CK_Ositch1 & vbCrLf '動作チェック用
        C1_wmi = "Ositch2:" & A_wmi.CK_Ositch2 & vbCrLf '動作チェック用
        C2_wmi = "Model:" & A_wmi.SK_Model & vbCrLf
        C3_wmi = "Memry:" & A_wmi.SK_Memry & vbCrLf
        C4_wmi = "CID1:" & A_wmi.SK_CID1 & vbCrLf
        C5_wmi = "CID2:" & A_wmi.SK_CID2 & vbCrLf
        C6_wmi = "Serial:" & A_wmi.SK_OSSerial
        RSP = MsgBox(B1_wmi & B2_wmi & B3_wmi & B4_wmi & B5_wmi & B6_wmi & B7_wmi & B8_wmi & B9_wmi & C1_wmi & C2_wmi & C3_wmi & C4_wmi & C5_wmi & C6_wmi, MsgBoxStyle.Information, "セットアップ情報")

    End Sub

    Private Sub CmdSSS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSSS.Click

        Dim WFileNo As Integer
        Dim KFilepath As String
        Dim KW_Demset As String
        Dim KW_IDST1 As String
        Dim KW_IDST2 As String
        Dim KW_IDST3 As String
        Dim KW_IDST4 As String
        Dim RPX As Integer

        ' The file number is taken before the handler is armed; the same number is closed both on
        ' the normal path and in ErrorHandler.
        WFileNo = FreeFile()

        '注意事項
        'デバッグ中はユーザーＩＤ部分をダミーの物に書き変えないと起動しなくなる
        'セットアップ時と異なる場合は起動しなくなるため

        On Error GoTo ErrorHandler
        ' Must run before the checks so that TXT2 holds TXT3 reversed, for example "12AB" becomes
        ' "BA21".
        Call RevMoji()

        ' A wakuwaku1 pass opens S_rnd8 modally and then falls through to the same registration
        ' steps as a wakuwaku2 pass.
        If wakuwaku1(DemSet, TXT3.Text, TXT2.Text) = True Then
            S_rnd8.ShowDialog()
        ElseIf wakuwaku2(DemSet, TXT3.Text, TXT2.Text) = True Then
        Else
            ' On failure, fixed values replace the typed ones and IDnum is cleared. The jump to
            ' L100 skips the success assignments, but KANRI.REC is still rewritten.
            KW_Demset = TXT1.Text
            KW_IDST2 = "SLLOTLIGHT"
            KW_IDST3 = "LS503688-1542122-152"
            KW_IDST4 = "製品版"
            KW_IDST1 = "リリース５"
            IDnum = False
            RPX = MsgBox("ＩＤが正しくありません！", MsgBoxStyle.Information, "ＩＤエラー")
            Sltmenu.LB5.Visible = True
            GoTo L100
        End If

        KW_Demset = TXT1.Text
        KW_IDST2 = TXT2.Text
        KW_IDST3 = TXT3.Text
        KW_IDST4 = "デモ版"
        KW_IDST1 = "リリース５"
        RPX = MsgBox("正しいＩＤが登録されました！", MsgBoxStyle.Information, "ＩＤ登録")
        Sltmenu.LB5.Visible = False
        IDnum = True

L100:
        On Error GoTo ErrorHandler

        ' Output mode replaces any existing KANRI.REC contents.
        KFilepath = My.Application.Info.DirectoryPath + "\KANRI.REC"

        FileClose(WFileNo)
        FileOpen(WFileNo, KFilepath, OpenMode.Output)

        ' WriteLine writes each string as a quoted field on its own line. Any reader must expect
        ' this order: Demset, IDST2, IDST3, IDST4, IDST1.
        WriteLine(WFileNo, KW_Demset)
        WriteLine(WFileNo, KW_IDST2)
        WriteLine(WFileNo, KW_IDST3)
        WriteLine(WFileNo, KW_IDST4)
        WriteLine(WFileNo, KW_IDST1)

        FileClose(WFileNo)
        Me.Close()
        Exit Sub

' Any runtime error after the handler is armed lands here, including one from the checks, the open
' or the writes. IDnum is cleared, LB5 is hidden, and the form closes without a success message.
ErrorHandler:
        RPX = MsgBox("IDの登録に失敗しました！(KANRI.REC)", MsgBoxStyle.Critical, "ファイルエラー")
        IDnum = False
        Sltmenu.LB5.Visible = False
        FileClose(WFileNo)
        Me.Close()
        Exit Sub

    End Sub

    ''' <summary>
    ''' Reverses TXT3 character by character into TXT2, and an empty TXT3 gives an empty TXT2.
    ''' </summary>
    Private Sub RevMoji()
        'データを書き込む
        '画面向けのＩＤを暗号化したもの
        '記録はするが記録は暗号解除したものを使用すること（チェックは暗号のままでOK）
        Dim cha_2() As Char

        cha_2 = TXT3.Text.ToCharArray()
        Array.Reverse(cha_2)
        TXT2.Text = New String(cha_2)

    End Sub

    Private Sub S_rnd7_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim C_wmi As String

        TXT1.Text = DemSet 'シリアルナンバー表示

        ' When unregistered, both ID boxes are cleared and LB2 is shown. Otherwise the stored
        ' codes are shown and LB2 is hidden.
        If IDnum = False Then
            C_wmi = " 本ソフトウェアをご使用になりたい場合は、購入の手続きを行ってユーザーＩＤを取得してください。"
            Dim C2_wmi As String = " 購入の方法は、添付のREADME.TXT、およびヘルプをご参照してください。"
            TXT7.Text = C_wmi + vbCrLf + C2_wmi
            LB2.Visible = True
            TXT2.Text = ""
            TXT3.Text = ""
        Else '表示すべき情報があればここで処理
            C_wmi = " すろろっとをご使用いただきありがとうございます。"
            Dim C2_wmi As String = " 最新の情報は弊社ホームページをご覧ください。"
            Dim C3_wmi As String = " アドレスはオンラインヘルプに記載してあります。"

            TXT7.Text = C_wmi + vbCrLf + C2_wmi + vbCrLf + C3_wmi
            LB2.Visible = False
            TXT2.Text = IDST2 '弊社コード
            TXT3.Text = IDST3 '発行されたユーザーＩＤ
        End If
    End Sub

    ''' <summary>
    ''' A non-empty WmiReadST is appended directly after "UnRead Point"; an empty one gives the
    ''' success message.
    ''' </summary>
    Private Sub TXT7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT7.Click
        Dim RSP As Long

        If WmiReadST <> "" Then
            RSP = MsgBox("UnRead Point" & WmiReadST, MsgBoxStyle.Information, "識別コードについて")
        Else
            RSP = MsgBox("正常に作成されています。", MsgBoxStyle.Information, "識別コードについて")
        End If

    End Sub

    ''' <summary>
    ''' Empty handler; text changes trigger nothing.
    ''' </summary>
    Private Sub TXT7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT7.TextChanged
    End Sub


End Class

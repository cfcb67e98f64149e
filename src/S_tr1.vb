Imports System.IO

''' <summary>抽選ログ: the records that Sltmain's LogFileWrite puts in LogFlName, and the LogUse switch.</summary>
Public Class S_tr1

    Private Sub S_tr1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub

    Private Sub S_tr1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            A_kankyou.KanReadB()
            CHK1.Checked = A_main.LogUse
            LST1.Items.Clear()
            ' An error from LogList is caught below, so the form still opens with a message.
            LST1.Items.AddRange(LogList().ToArray())
            LB1.Text = If(LST1.Items.Count = 0, "抽選ログはありません。", "抽選ログ " & LST1.Items.Count & " 件")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "LOAD ERR")
        End Try
    End Sub

    ''' <summary>One line per used record: draw number, result (99 a miss), symbols, date and time, and R with the pattern of a reach.</summary>
    Public Function LogList() As List(Of String)
        Dim lines As New List(Of String)
        Dim rec As RTDATA
        ' With no log file, the list is empty and the label says there is no log.
        If Not File.Exists(A_main.LogFlName) Then Return lines
        Dim fno As Integer = FreeFile()
        ' Random mode with record length Len(rec) makes record n start at byte (n-1) times that
        ' length.
        FileOpen(fno, A_main.LogFlName, OpenMode.Random, , , Len(rec))
        Try
            ' Integer division drops a trailing partial record. For example, 1050 bytes with
            ' 100-byte records gives 10.
            For n As Long = 1 To LOF(fno) \ Len(rec)
                FileGet(fno, rec, n)
                ' Only records whose DRX1 is "1" are listed; all others are skipped, but they keep
                ' their number, so No. matches the record position.
                If rec.DRX1 <> "1" Then Continue For
                ' Trim drops the padding of the fixed-length fields. The R part appears only when
                ' DR7 is "R".
                lines.Add("No." & n & "  結果 " & Trim(rec.DR2) & "  図柄 " & Trim(rec.DR3) & "-" & Trim(rec.DR4) & "-" & Trim(rec.DR5) &
                          "  " & rec.DR6 & If(Trim(rec.DR7) = "R", "  R" & Trim(rec.DR8), ""))
            Next
        Finally
            ' Finally closes the file even when FileGet throws, freeing the number from FreeFile.
            FileClose(fno)
        End Try
        Return lines
    End Function

    Private Sub CmdUpd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdUpd.Click
        If MsgBox("設定を登録しますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "確認") <> vbYes Then Exit Sub
        ' LogUse changes only on 登録; toggling the box alone stores nothing.
        A_main.LogUse = CHK1.Checked
        A_kankyou.KanSetB()
        MsgBox("登録しました。")
        Me.Close()
    End Sub

End Class

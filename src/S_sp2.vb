Imports System.IO

''' <summary>表示画像: a picture for each result, shown full screen in its place when switched on.</summary>
Public Class S_sp2

    ''' <summary>
    ''' Working copies of the picture path and the display switch for each of the 18 results,
    ''' written to A_main only by GamSet.
    ''' </summary>
    Private Gam(17) As String
    Private GamUse(17) As Boolean

    Private Sub S_sp2_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub

    Private Sub S_sp2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        A_kankyou.KanRead5()
        LST1.Items.Clear()
        For i As Integer = 0 To 17
            Gam(i) = A_main.AtaGam(i)
            GamUse(i) = A_main.AtaGamUse(i)
            ' An empty placeholder is added so LST_Set can replace the item by its index.
            LST1.Items.Add("")
            LST_Set(i)
        Next
        LST1.SelectedIndex = 0
    End Sub

    Private Sub LST_Set(ByVal idx As Integer)
        ' For example, a result switched on shows "name : [表示] path", and one switched off shows
        ' "[－]".
        LST1.Items(idx) = A_main.WinName(idx) & " : " & If(GamUse(idx), "[表示] ", "[－] ") & Gam(idx)
    End Sub

    Private Sub LST1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LST1.SelectedIndexChanged
        ' Setting CHK1 raises CheckedChanged, which finds the same value and exits.
        If LST1.SelectedIndex >= 0 Then CHK1.Checked = GamUse(LST1.SelectedIndex)
    End Sub

    Private Sub CHK1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CHK1.CheckedChanged
        Dim idx As Integer = LST1.SelectedIndex
        If idx < 0 OrElse GamUse(idx) = CHK1.Checked Then Exit Sub
        GamUse(idx) = CHK1.Checked
        LST_Set(idx)
    End Sub

    ''' <summary>Sets the picture of the selected result; a file that is no picture is refused, with why.</summary>
    Public Function GamSel(ByVal name As String) As String
        Try
            ' The file is read whole into memory and decoded, then the image is disposed at once.
            ' Only success matters here.
            Image.FromStream(New MemoryStream(File.ReadAllBytes(name))).Dispose()
        Catch ex As Exception
            ' A missing file, a denied read or data that is no image all give this one message,
            ' and Gam is left unchanged.
            Return "画像として読めないファイルです。(" & name & ")"
        End Try
        Gam(LST1.SelectedIndex) = name
        ' Choosing a picture switches it on. CheckedChanged updates GamUse, and the LST_Set after
        ' it still shows the new path when the box was already checked and the handler exited
        ' early.
        CHK1.Checked = True
        LST_Set(LST1.SelectedIndex)
        Return ""
    End Function

    Private Sub CmdSel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSel.Click
        If OFD1.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim msg As String = GamSel(OFD1.FileName)
        If msg <> "" Then MsgBox(msg, MsgBoxStyle.Exclamation, "表示画像")
    End Sub

    Private Sub CmdDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDel.Click
        Gam(LST1.SelectedIndex) = ""
        ' Clearing a picture also switches its display off.
        CHK1.Checked = False
        LST_Set(LST1.SelectedIndex)
    End Sub

    Public Sub GamSet()
        ' Both working arrays go into A_main before KanSet5 writes the group.
        Gam.CopyTo(A_main.AtaGam, 0)
        GamUse.CopyTo(A_main.AtaGamUse, 0)
        A_kankyou.KanSet5()
    End Sub

    Private Sub CmdUpd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdUpd.Click
        If MsgBox("設定を登録しますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "確認") <> vbYes Then Exit Sub
        GamSet()
        MsgBox("登録しました。")
        Me.Close()
    End Sub

End Class

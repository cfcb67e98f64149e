Imports System.IO

''' <summary>
''' ドラム画像: the number of symbols and a picture for each, made into the reel drmwork.bmp that
''' the draw screens read. Opened from S_sp9 with DrmSizeCHG set, it makes the reel again from the
''' stored pictures at the new size.
''' </summary>
Public Class S_rnd3

    Private Sub S_rnd3_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub

    Private Sub S_rnd3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            A_kankyou.KanReadA()
            A_kankyou.KanReadG()
            ' The cell size as the draw screen takes it.
            If A_main.DrmSizeA = False Then
                A_main.DRM_W = A_main.DrmSizeValue
                A_main.DRM_H = A_main.DrmSizeValue
            End If
            LB2.Text = "ドラムサイズ : " & A_main.DRM_W & "×" & A_main.DRM_H
            NUM1.Value = A_main.Drm_suu
            LST_Set(0)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "LOAD ERR")
        End Try
    End Sub

    Private Sub S_rnd3_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If A_main.DrmSizeCHG = False Then Exit Sub
        A_main.DrmSizeCHG = False
        ' Closed from the message loop: a form closed inside Shown is disposed before its modal
        ' loop has begun.
        If ReelUpd() Then Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
    End Sub

    Private Sub LST_Set(ByVal sel As Integer)
        LST1.Items.Clear()
        For i As Integer = 0 To A_main.Drm_suu - 1
            LST1.Items.Add((i + 1) & " : " & A_main.DrmFile(i))
        Next
        LST1.SelectedIndex = Math.Min(sel, LST1.Items.Count - 1)
    End Sub

    Private Sub NUM1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUM1.ValueChanged
        A_main.Drm_suu = NUM1.Value
        LST_Set(LST1.SelectedIndex)
    End Sub

    Private Sub CmdSel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSel.Click, LST1.DoubleClick
        Dim idx As Integer = Math.Max(LST1.SelectedIndex, 0)
        If OFD1.ShowDialog() <> DialogResult.OK Then Exit Sub
        A_main.DrmFile(idx) = OFD1.FileName
        LST_Set(idx + 1)
    End Sub

    Private Sub CmdUpd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdUpd.Click
        If MsgBox("リールを作成しますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "確認") <> vbYes Then Exit Sub
        If ReelUpd() Then Me.Close()
    End Sub

    ''' <summary>Checks the pictures, makes the reel and stores the group; says what it did.</summary>
    Private Function ReelUpd() As Boolean
        Dim msg As String = ReelCheck()
        If msg <> "" Then
            MsgBox(msg & vbCrLf & "リールは作成されませんでした。", MsgBoxStyle.Exclamation, "ドラム画像")
            Return False
        End If
        ReelMake()
        A_kankyou.KanSetA()
        MsgBox("リールを作成しました。(" & A_main.DRM_W & "×" & A_main.DRM_H & "DOT)", MsgBoxStyle.Information, "ドラム画像")
        Return True
    End Function

    ''' <summary>What keeps the reel from being made: a symbol without a picture, or a file that is no picture.</summary>
    Public Function ReelCheck() As String
        For i As Integer = 0 To A_main.Drm_suu - 1
            If Trim(A_main.DrmFile(i)) = "" Then Return "図柄" & (i + 1) & "の画像が選ばれていません。"
            Try
                ReelPic(A_main.DrmFile(i)).Dispose()
            Catch ex As Exception
                Return "図柄" & (i + 1) & "の画像が読めません。(" & A_main.DrmFile(i) & ")"
            End Try
        Next
        Return ""
    End Function

    Private Function ReelPic(ByVal name As String) As Image
        Return Image.FromStream(New MemoryStream(File.ReadAllBytes(name)))
    End Function

    ''' <summary>
    ''' Writes drmwork.bmp: DRM_W wide and Drm_suu + 2 cells of DRM_H high. Cell n holds symbol
    ''' n + 1, and the last two cells symbols 1 and 2 again, so that the strip wraps round.
    ''' </summary>
    Public Sub ReelMake()
        Using reel As New Bitmap(A_main.DRM_W, A_main.DRM_H * (A_main.Drm_suu + 2))
            Using g As Graphics = Graphics.FromImage(reel)
                For n As Integer = 0 To A_main.Drm_suu + 1
                    Using pic As Image = ReelPic(A_main.DrmFile(n Mod A_main.Drm_suu))
                        g.DrawImage(pic, 0, n * A_main.DRM_H, A_main.DRM_W, A_main.DRM_H)
                    End Using
                Next
            End Using
            reel.Save(Path.Combine(My.Application.Info.DirectoryPath, "drmwork.bmp"), Imaging.ImageFormat.Bmp)
        End Using
    End Sub

End Class

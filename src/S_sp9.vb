''' <summary>
''' Settings form for the size of a three-column drum block and the visibility of two banner labels,
''' with a scaled preview of the screen in PIC1. Load caps the size by the screen resolution, reads
''' stored settings through A_main and A_kankyou, lays out the preview labels and fills the
''' controls. The control handlers then write each choice straight into A_main fields and repaint.
''' Every size change passes through NUM1_ValueChanged, which keeps the drum width, height and size
''' value equal and recentres the block when DrmPlaceA is set. CmdUpd_Click commits the choices and,
''' if the drum height differs from the one seen at load, opens S_rnd3 before closing.
''' </summary>
Public Class S_sp9
    ''' <summary>
    ''' DRM_H as read at load; CmdUpd_Click compares against it to decide whether S_rnd3 must run.
    ''' </summary>
    Private PreDrm_H As Long
    ''' <summary>
    ''' Largest allowed drum size: the smaller of a third of the screen width and two thirds of its
    ''' height, so three columns fit across and 1.5 sizes fit down. Example: 1920×1080 gives
    ''' min(640, 720) = 640.
    ''' </summary>
    Private Nmax As Integer
    Private Sub S_sp9_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub

    Private Sub S_sp9_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Dim MaxW As Integer
        Dim MaxH As Integer
        ' Assigning the Double quotient to an Integer rounds to nearest with ties to even; it does
        ' not truncate.
        MaxW = A_main.GAM_W / 3
        MaxH = A_main.GAM_H / 1.5
        If MaxW < MaxH Then
            Nmax = MaxW
        Else
            Nmax = MaxH
        End If
        ' NUM1.Value must stay within these bounds, so a stored size below 128 makes the later
        ' Value assignment throw, which lands in the Catch below.
        NUM1.Minimum = 128
        NUM1.Maximum = Nmax
        Try
            A_main.KanriRead()
            A_kankyou.KanRead1()
            A_kankyou.KanRead2()
            A_kankyou.KanReadG()

            ' Snapshot taken before any handler changes DRM_H.
            PreDrm_H = A_main.DRM_H
            ' Gives the preview the screen's aspect ratio. Example: a 480-wide preview of
            ' 1920×1080 becomes 270 high.
            PIC1.Height = PIC1.Width * A_main.GAM_H / A_main.GAM_W
            ' Parenting the labels to PIC1 puts them in its coordinate space, which the positions
            ' set in Gamen_Set assume.
            LB7.Parent = PIC1
            LB8.Parent = PIC1
            LB9.Parent = PIC1

            LB101.Text = "画面解像度 : " & A_main.GAM_W & "×" & A_main.GAM_H

            PIC1.Image = Nothing

            ' Labels are placed and coloured first; DL_DATA then sets the controls, whose change
            ' events update the flags and repaint the preview.
            Gamen_Set()
            Gamen_LBL()
            DL_DATA()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "LOAD ERR")
        End Try
    End Sub
    Public Sub Cal_AutoDrm1() 'Resize2
        Dim Tmp1 As Integer
        Dim Tmp2 As Integer
        Dim Tmp3 As Single

        Tmp3 = A_main.GAM_H / A_main.GAM_W

        If Tmp3 < 0.7 Then '画面が横長
            A_main.DRM_W = Int(Tmp3 / 0.75 * (30 * A_main.GAM_W / 32) / 3)
            'サイズを1-30（0.75）から１画面の高さに合わせ比例計算
            '1023 768
            '0.75
            A_main.DRM_H = A_main.DRM_W
        Else '画面が縦長
            A_main.DRM_W = Int(30 * A_main.GAM_W / 32 / 3)
            '768 576
            '0.752 0.75
            A_main.DRM_H = A_main.DRM_W
        End If

        ' DRM_W is reassigned here, so the size ends as min(Int(GAM_W/4), Int(0.4*GAM_H)).
        ' Example: 1920×1080 gives min(480, 432) = 432, always under Nmax because W/4 < W/3 and
        ' 0.4H < H/1.5.
        Tmp1 = Int(A_main.GAM_W / 4)  '画面幅の1/4
        Tmp2 = Int(0.4 * A_main.GAM_H)
        If Tmp1 > Tmp2 Then
            A_main.DRM_W = Tmp2
        Else
            A_main.DRM_W = Tmp1
        End If
        'ドラムW=ドラムC=ドラムH  
        A_main.DRM_H = A_main.DRM_W
        A_main.DrmSizeValue = A_main.DRM_H
        ' Fires NUM1_ValueChanged only if the value differs, which copies it into DRM_W and DRM_H.
        NUM1.Value = A_main.DrmSizeValue
    End Sub
    Public Sub Cal_AutoDrm2() 'Resize2
        ' Centres a block 3 sizes wide and 1.5 sizes tall. Example: 1920×1080 with size 432 gives
        ' Y = (1080 - 648) / 2 = 216 and X = (1920 - 1296) / 2 = 312.
        A_main.DrmPlaceY = Convert.ToInt32((A_main.GAM_H - (3 * NUM1.Value) / 2) / 2)
        A_main.DrmPlaceX = Convert.ToInt32((A_main.GAM_W - (3 * NUM1.Value)) / 2)
    End Sub
    Private Sub Gamen_Set()
        Dim Hpx As Long
        Dim H_rate As Single
        Dim HW_rate As Single
        H_rate = PIC1.Height
        HW_rate = A_main.GAM_H / A_main.GAM_W '縦横幅比率
        ' Banner height depends on the aspect band: 16:9 (0.5625) gets a tenth of the preview
        ' height, 4:3 (0.75) a ninth and taller ratios an eighth. LB9 is a tenth in every band.
        If HW_rate < 0.7 Then
            LB7.Height = H_rate / 10
            LB9.Height = H_rate / 10
        End If
        If 0.7 <= HW_rate And HW_rate < 0.775 Then
            LB7.Height = H_rate / 9
            LB9.Height = H_rate / 10
        End If
        If 0.775 <= HW_rate Then
            LB7.Height = H_rate / 8
            LB9.Height = H_rate / 10
        End If
        LB9.ForeColor = System.Drawing.ColorTranslator.FromWin32(A_main.見出文字色)
        If A_main.KEY説明 = True Then
            LB9.Visible = True
        Else
            LB9.Visible = False
        End If
        Hpx = Int(A_main.GAM_W / 16 + A_main.GAM_W / 4)
        '---------------------------LB3
        LB7.Top = PIC1.Height / 36 '5
        LB7.Left = PIC1.Width / 24 '32
        LB7.Width = 22 * PIC1.Width / 24 '960
        '---------------------------
        LB8.Top = PIC1.Height - LB7.Top - LB7.Height
        LB8.Left = LB7.Left
        LB8.Width = LB7.Width
        LB8.Height = LB7.Height
        '---------------------------
        '単位
        LB9.Top = PIC1.Height - PIC1.Height / 12
        LB105.Text = "(設定範囲 64-" & Nmax & ")"
        If A_main.表題表示 = True Then
            LB7.Visible = True
        Else
            LB7.Visible = False
        End If
        If A_main.状態表示 = True Then
            LB8.Visible = True
        Else
            LB8.Visible = False
        End If
    End Sub
    Private Sub Gamen_LBL()
        LB7.Visible = True
        ' Stored colours are Win32 COLORREF integers, hence FromWin32.
        LB7.ForeColor = System.Drawing.ColorTranslator.FromWin32(A_main.見出文字色)
        LB7.BackColor = System.Drawing.ColorTranslator.FromWin32(A_main.見出背景色)
        LB7.BorderStyle = Windows.Forms.BorderStyle.Fixed3D
        LB7.BackColor = System.Drawing.ColorTranslator.FromWin32(A_main.見出背景色)

        LB8.ForeColor = System.Drawing.ColorTranslator.FromWin32(A_main.スタート文字色)
        LB8.BackColor = System.Drawing.ColorTranslator.FromWin32(A_main.スタート背景色)
        LB8.BorderStyle = Windows.Forms.BorderStyle.Fixed3D
        LB8.BackColor = System.Drawing.ColorTranslator.FromWin32(A_main.スタート背景色)
    End Sub
    Private Sub PIC1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PIC1.Paint
        Dim PicX As Single
        Dim PicY As Single
        Dim DrmX As Single
        Dim DrmY As Single

        ' Scale factors from screen pixels to preview pixels. Example: a 480-wide preview of 1920
        ' gives 0.25, so size 432 draws columns 108 wide and 162 high.
        PicY = PIC1.Height / A_main.GAM_H
        PicX = PIC1.Width / A_main.GAM_W
        DrmY = PicY * (A_main.DrmSizeValue + A_main.DrmSizeValue / 2)
        DrmX = PicX * A_main.DrmSizeValue

        Dim DrmNOLeft As Single
        Dim DrmNOTop As Single = PicY * A_main.DrmPlaceY
        DrmNOLeft = PicX * A_main.DrmPlaceX

        Dim My_Brush As System.Drawing.SolidBrush = New System.Drawing.SolidBrush(System.Drawing.ColorTranslator.FromWin32(A_main.抽選背景色))  '抽選中背景色A-D共通（80）
        e.Graphics.FillRectangle(My_Brush, 0, 0, PIC1.Width, PIC1.Height)
        My_Brush.Dispose()

        Dim Drm_line As Pen = New Pen(System.Drawing.ColorTranslator.FromWin32(A_main.ドラム枠色))
        Drm_line.Width = 1

        ' Outer frame, then dividers at one and two column widths split it into three columns.
        e.Graphics.DrawRectangle(Drm_line, DrmNOLeft, DrmNOTop, 3 * DrmX, DrmY)
        e.Graphics.DrawLine(Drm_line, DrmNOLeft + DrmX, DrmNOTop, DrmNOLeft + DrmX, DrmNOTop + DrmY)
        e.Graphics.DrawLine(Drm_line, DrmNOLeft + 2 * DrmX, DrmNOTop, DrmNOLeft + 2 * DrmX, DrmNOTop + DrmY)

        'ボールドラム枠
        Drm_line.Dispose()


    End Sub
    Private Sub DL_DATA()
        ' Checking OPA1 runs its handler if the state changes, and Cal_AutoDrm1 replaces
        ' DrmSizeValue with the automatic size before the NUM1 assignment below reads it.
        If A_main.DrmSizeA = True Then
            OPA1.Checked = True
        Else
            OPA2.Checked = True
        End If
        ' Set before NUM1.Value so that NUM1_ValueChanged recentres the drums. A size stored on a
        ' larger screen is brought down to this screen's maximum.
        A_main.DrmPlaceA = True
        NUM1.Value = Math.Min(A_main.DrmSizeValue, Nmax)

        ' ValueChanged fires only on a real change, so automatic sizing computes the centre
        ' explicitly here.
        If A_main.DrmSizeA = True Then
            Cal_AutoDrm2()
        End If

        If A_main.表題表示 = True Then
            OPB1.Checked = True
        Else
            OPB2.Checked = True
        End If
        If A_main.状態表示 = True Then
            OPC1.Checked = True
        Else
            OPC2.Checked = True
        End If

    End Sub
    Private Sub OPA1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OPA1.CheckedChanged
        ' The handler also runs when OPA1 is unchecked, so switching to OPA2 also sets NUM1 to the
        ' automatic size.
        If OPA1.Checked Then
            A_main.DrmSizeA = True
            NUM1.Enabled = False
        End If
        Cal_AutoDrm1()


    End Sub
    Private Sub NUM1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUM1.ValueChanged
        ' Every size change, from the user or from code, lands here. Refresh repaints immediately.
        A_main.DrmSizeValue = NUM1.Value
        A_main.DRM_H = NUM1.Value
        A_main.DRM_W = NUM1.Value
        If A_main.DrmPlaceA = True Then
            Cal_AutoDrm2()
        End If
        PIC1.Refresh()
    End Sub
    Private Sub CmdUpd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdUpd.Click

        Dim bResult As Long

        bResult = MsgBox("設定を登録しますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "確認")
        ' On any answer but Yes nothing is committed, though A_main fields already changed by the
        ' handlers keep their new values.
        If bResult <> vbYes Then Exit Sub
        '最後に画像の自動関連
        up_data()
        A_kankyou.KanSetG()

        ' DRM_H follows NUM1 live, so comparing with the load-time snapshot detects any net size
        ' change.
        If A_main.DRM_H <> PreDrm_H Then
            bResult = MsgBox("ドラムサイズが変更になりました。(" & PreDrm_H & "→" & A_main.DRM_H & "DOT)" + _
                             vbCrLf & "リールを再作成します。", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "リールの作成")
            A_main.DrmSizeCHG = True
            S_rnd3.ShowDialog()
        End If

        MsgBox("登録しました。")
        Me.Close()
    End Sub
    Private Sub up_data()
        If OPA1.Checked Then
            A_main.DrmSizeA = True
        Else
            A_main.DrmSizeA = False
        End If
        ' Placement is always reset to automatic centring on commit.
        A_main.DrmPlaceA = True
        A_main.DrmSizeValue = NUM1.Value
    End Sub

    Private Sub OPA2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OPA2.CheckedChanged
        If OPA2.Checked Then
            A_main.DrmSizeA = False
            NUM1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Each option handler acts only on the newly checked button, setting the flag and the preview
    ''' label together.
    ''' </summary>
    Private Sub OPB1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OPB1.CheckedChanged
        If OPB1.Checked Then
            A_main.表題表示 = True
            LB7.Visible = True
        End If
    End Sub

    Private Sub OPB2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OPB2.CheckedChanged
        If OPB2.Checked Then
            A_main.表題表示 = False
            LB7.Visible = False
        End If
    End Sub

    Private Sub OPC1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OPC1.CheckedChanged
        If OPC1.Checked Then
            A_main.状態表示 = True
            LB8.Visible = True
        End If
    End Sub

    Private Sub OPC2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OPC2.CheckedChanged
        If OPC2.Checked Then
            A_main.状態表示 = False
            LB8.Visible = False
        End If
    End Sub
End Class

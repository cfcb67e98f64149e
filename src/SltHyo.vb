''' <summary>
''' Shows a full-screen result window for the number read from A_main.WIN_NO, either as a stretched
''' picture or as a centred text label whose font is grown to nearly fill the screen. Load sizes the
''' form to A_main.GAM_W by GAM_H and lays out the help label LB2 and the LBMOUSE overlay. It then
''' takes the picture path when that number has an image enabled and a non-blank path, and the text
''' path otherwise; number 99 goes straight to the text path with the end label. The LmtTM timer
''' counts ticks in LMTcnt, and every close handler drops input until LMTcnt exceeds 1. After that,
''' Enter or Space closes the form, and a left or right click closes it only when mouse use is on
''' and A_main.StBack selects that button.
''' </summary>
Public Class SltHyo

    Dim HyoAtaNo As Integer
    ''' <summary>
    ''' One-based result number copied from A_main.WIN_NO; A_main arrays are indexed with W_no - 1,
    ''' and 99 marks the end screen.
    ''' </summary>
    Dim W_no As Integer

    ''' <summary>
    ''' Timer tick count: 0 at load, the cursor returns at 1, and closing is accepted from 2 on.
    ''' </summary>
    Dim LMTcnt As Long
    ''' <summary>
    ''' Full-width numeral for numbers 1 to 16, used only to build the default text label.
    ''' </summary>
    Dim WWHYO As String
    Private Sub SltHyo_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub SltHyo_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Ignores keys until the timer has ticked at least twice.
        If LMTcnt <= 1 Then
            Exit Sub
        End If

        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Space Then
            Me.Close()
        End If

    End Sub


    Private Sub SltHyo_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ' The blocked cursor stays until the first LmtTM tick restores the arrow.
            Me.Cursor = Cursors.No

            HyoAtaNo = 0
            Me.Top = 0
            Me.Left = 0
            Me.Height = A_main.GAM_H
            Me.Width = A_main.GAM_W
            ' Lets this form's KeyDown see Enter and Space even when a child control has focus.
            Me.KeyPreview = True
            W_no = A_main.WIN_NO
            Me.DoubleBuffered = True

            ' Runs before the picture or text branch, which may then hide or re-show LB2.
            Gamen_Set()

            '初状態
            If W_no = 99 Then
                ' The end screen skips Gamset_Sam, so LB2 keeps the state Gamen_Set gave it.
                Gamset_TXT()
                LMTcnt = 0
                Me.LmtTM.Enabled = True
                Exit Sub
            End If

            If A_main.AtaGamUse(W_no - 1) And Trim(A_main.AtaGam(W_no - 1)) <> "" Then
                Gamset_Img()
            Else
                Gamset_TXT()
            End If
            ' Re-shows LB2 when KEY説明 is on, since Gamset_Img hides it.
            Gamset_Sam()
            LMTcnt = 0
            Me.LmtTM.Enabled = True

        Catch ex As Exception
            ' The message shows the zero-based index W_no - 1 that the array lookups used.
            MsgBox(ex.Message & "(" & W_no - 1 & ")", MsgBoxStyle.Exclamation, "LOAD ERR")
        End Try

    End Sub


    Private Sub Gamen_Set()
        Dim b As Single

        If A_main.KEY説明 Then
            ' The help font is a fifth of the main button's size, e.g. 50 becomes 10.
            b = Sltmain.BOT1.Font.Size / 5
            Me.LB2.Font = New Font(Me.LB2.Font.Name, b, Me.LB2.Font.Style)
            Me.LB2.Visible = True
            Me.LB2.ForeColor = ColorTranslator.FromWin32(A_main.アタリ文字色)
            If A_main.マウス使用 Then
                If A_main.StBack = 0 Then Me.LB2.Text = "マウスの左ボタンで戻る！"
                If A_main.StBack = 1 Then Me.LB2.Text = "マウスの右ボタンで戻る！"
                If A_main.StBack = 2 Then Me.LB2.Text = "Enter or Spase で戻る！"
            Else
                Me.LB2.Text = "Enter or Spase で戻る！"
            End If

            ' Anchors LB2 to the bottom-right with a margin of a fifth of its height and a tenth
            ' of its width.
            Me.LB2.Top = Me.Height - LB2.Height * 1.2
            Me.LB2.Left = Me.Width - LB2.Width * 1.1

        Else
            Me.LB2.Visible = False

        End If

        ' Gives LBMOUSE the same bounds as BOT1 on Sltmain, so a click at the button's spot lands
        ' on LBMOUSE_MouseDown.
        Me.LBMOUSE.Left = Sltmain.BOT1.Left
        Me.LBMOUSE.Top = Sltmain.BOT1.Top
        Me.LBMOUSE.Height = Sltmain.BOT1.Height
        Me.LBMOUSE.Width = Sltmain.BOT1.Width
        Me.LBMOUSE.Text = ""

    End Sub


    Private Sub Gamset_Img()

        Me.LB1.Visible = False
        Me.LB2.Visible = False
        Me.BackgroundImageLayout = ImageLayout.Stretch
        ' Copying into a new Bitmap lets Pic be disposed, which releases the file that
        ' Image.FromFile keeps open.
        Using Pic As Image = Image.FromFile(A_main.AtaGam(W_no - 1))
            Me.BackgroundImage = New Bitmap(Pic)
        End Using

    End Sub

    Private Sub Gamset_Sam()
        If A_main.KEY説明 Then
            Me.LB2.Visible = True
            Me.LB2.ForeColor = ColorTranslator.FromWin32(A_main.アタリ文字色)
            If A_main.マウス使用 Then
                If A_main.StBack = 0 Then Me.LB2.Text = "マウスの左ボタンで戻る！"
                If A_main.StBack = 1 Then Me.LB2.Text = "マウスの右ボタンで戻る！"
                If A_main.StBack = 2 Then Me.LB2.Text = "Enter or Spase で戻る！"
            Else
                Me.LB2.Text = "Enter or Spase で戻る！"
            End If

            ' E.g. GAM_H 1080 and label height 20 give Top = 1080 - 20 - 4 = 1056.
            Me.LB2.Top = A_main.GAM_H - LB2.Height - LB2.Height / 5
            Me.LB2.Left = A_main.GAM_W - LB2.Width - LB2.Height / 5
        Else
            Me.LB2.Visible = False

        End If

    End Sub

    Private Sub Gamset_TXT()
        Me.LB1.Visible = False
        ' Each font starts from the regular style, and the bold and italic lines add their flags.
        Me.LB1.Font = New Font(A_main.アタリFONT, 10, FontStyle.Regular)
        If A_main.アタリBOLD Then
            Me.LB1.Font = New Font(A_main.アタリFONT, Me.LB1.Font.Size, Me.LB1.Font.Style Or FontStyle.Bold)
        End If

        If A_main.アタリITALIC Then
            Me.LB1.Font = New Font(A_main.アタリFONT, Me.LB1.Font.Size, Me.LB1.Font.Style Or FontStyle.Italic)
        End If

        Me.BackColor = ColorTranslator.FromWin32(A_main.アタリ背景色)
        Me.LB1.ForeColor = ColorTranslator.FromWin32(A_main.アタリ文字色)


        ' Numbers 17 and 18 replace the fonts and colours just set with the ハズレ settings.
        If 17 <= W_no And W_no <= 18 Then
            Me.LB1.Font = New Font(A_main.ハズレFONT, 10, FontStyle.Regular)
            If A_main.ハズレBOLD Then
                Me.LB1.Font = New Font(A_main.ハズレFONT, Me.LB1.Font.Size, Me.LB1.Font.Style Or FontStyle.Bold)
            End If
            If A_main.ハズレITALIC Then
                Me.LB1.Font = New Font(A_main.ハズレFONT, Me.LB1.Font.Size, Me.LB1.Font.Style Or FontStyle.Italic)
            End If
            Me.BackColor = ColorTranslator.FromWin32(A_main.ハズレ背景色)
            Me.LB1.ForeColor = ColorTranslator.FromWin32(A_main.ハズレ文字色)
        End If

        ' Only indexes 0 to 15 are mapped; for other numbers WWHYO is not used below.
        Select Case W_no - 1
            Case 0
                WWHYO = "１"
            Case 1
                WWHYO = "２"
            Case 2
                WWHYO = "３"
            Case 3
                WWHYO = "４"
            Case 4
                WWHYO = "５"
            Case 5
                WWHYO = "６"
            Case 6
                WWHYO = "７"
            Case 7
                WWHYO = "８"
            Case 8
                WWHYO = "９"
            Case 9
                WWHYO = "１０"
            Case 10
                WWHYO = "１１"
            Case 11
                WWHYO = "１２"
            Case 12
                WWHYO = "１３"
            Case 13
                WWHYO = "１４"
            Case 14
                WWHYO = "１５"
            Case 15
                WWHYO = "１６"

        End Select

        ' Keeps number 99 from indexing TONMX.
        If W_no <= 18 Then
            ' A non-empty custom text from TONMX takes priority over the default labels.
            If A_main.TONMX(W_no - 1) <> "" Then
                Me.LB1.Text = A_main.TONMX(W_no - 1)
            Else
                If W_no <= 16 Then
                    Me.LB1.Text = WWHYO & "等"
                End If
                If W_no = 17 Then
                    Me.LB1.Text = "残念"
                End If
                If W_no = 18 Then
                    Me.LB1.Text = "ハズレ"
                End If

            End If
        End If

        If W_no = 99 Then
            Me.LB1.Text = "終了"
        End If
        ' Grows the font in steps of 2 and stops at the first size past 90% of the screen in
        ' either direction, e.g. on a 1920-wide screen once the width exceeds 1728.
        For i As Integer = 20 To 400 Step +2

            Dim OldFont As Font = Me.LB1.Font
            Me.LB1.Font = New Font(Me.LB1.Font.Name, i, Me.LB1.Font.Style)
            ' Each replaced font is disposed so the loop does not leak up to 190 fonts.
            OldFont.Dispose()
            If Me.LB1.Width > 0.9 * A_main.GAM_W Then
                Exit For
            End If
            If Me.LB1.Height > 0.9 * A_main.GAM_H Then
                Exit For
            End If
        Next
        ' Centres the label using the size from the last font the loop set.
        Me.LB1.Left = (A_main.GAM_W - Me.LB1.Width) / 2
        Me.LB1.Top = (A_main.GAM_H - Me.LB1.Height) / 2
        Me.LB1.Visible = True
    End Sub

    Private Sub LmtTM_Tick(sender As System.Object, e As System.EventArgs) Handles LmtTM.Tick
        ' Keeps counting while the timer runs; handlers only test whether the count exceeds 1.
        LMTcnt = LMTcnt + 1
        If LMTcnt = 1 Then
            Me.Cursor = Cursors.Arrow
        End If

    End Sub


    Private Sub SltHyo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown

        If LMTcnt <= 1 Then
            Exit Sub
        End If
        If A_main.マウス使用 Then
            ' StBack 0 means left button and 1 means right; with 2 no click closes the form, only
            ' Enter or Space.
            If e.Button = Windows.Forms.MouseButtons.Left And A_main.StBack = 0 Then
                Me.Close()
            End If
            If e.Button = Windows.Forms.MouseButtons.Right And A_main.StBack = 1 Then
                Me.Close()
            End If
        End If

    End Sub

    Private Sub LB1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LB1.MouseDown
        ' Clicks on a child control do not raise the form's MouseDown, so each label repeats the
        ' same gate and button check.
        If LMTcnt <= 1 Then
            Exit Sub
        End If

        If A_main.マウス使用 Then
            If e.Button = Windows.Forms.MouseButtons.Left And A_main.StBack = 0 Then
                Me.Close()
            End If
            If e.Button = Windows.Forms.MouseButtons.Right And A_main.StBack = 1 Then
                Me.Close()
            End If
        End If

    End Sub

    Private Sub LB3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LB3.MouseDown
        ' Same gate and button rules as the form's MouseDown, applied to clicks on LB3.
        If LMTcnt <= 1 Then
            Exit Sub
        End If

        If A_main.マウス使用 Then
            If e.Button = Windows.Forms.MouseButtons.Left And A_main.StBack = 0 Then
                Me.Close()
            End If
            If e.Button = Windows.Forms.MouseButtons.Right And A_main.StBack = 1 Then
                Me.Close()
            End If
        End If


    End Sub

    Private Sub LBMOUSE_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LBMOUSE.MouseDown
        ' Same rules again for the overlay placed over BOT1's position.
        If LMTcnt <= 1 Then
            Exit Sub
        End If

        If A_main.マウス使用 Then
            If e.Button = Windows.Forms.MouseButtons.Left And A_main.StBack = 0 Then
                Me.Close()
            End If
            If e.Button = Windows.Forms.MouseButtons.Right And A_main.StBack = 1 Then
                Me.Close()
            End If
        End If


    End Sub

End Class

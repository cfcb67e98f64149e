Imports System.IO

''' <summary>
''' What the draw screens took from Windows (winmm, user32), written in .NET: the millisecond
''' clock, the cursor's show count, a wait that keeps the form alive, and the event sounds.
''' </summary>
Module A_uty

    Public ReadOnly SndName() As String = {"回転", "ドラム停止", "リーチ", "ハズレ", "当たり", "図柄1の当たり"}
    Private CursorCount As Integer
    Private Player As Media.SoundPlayer

    ''' <summary>Milliseconds since the system started.</summary>
    Public Function timeGetTime() As Long
        Return Environment.TickCount And Integer.MaxValue
    End Function

    ''' <summary>
    ''' Windows' show count: a true argument adds one and a false one takes one off; the cursor
    ''' shows while the count is 0 or more. Returns the new count.
    ''' </summary>
    Public Function ShowCursor(bShow As Integer) As Integer
        If bShow <> 0 Then
            CursorCount = CursorCount + 1
            If CursorCount = 0 Then Cursor.Show()
        Else
            CursorCount = CursorCount - 1
            If CursorCount = -1 Then Cursor.Hide()
        End If
        Return CursorCount
    End Function

    ''' <summary>Waits the given milliseconds while the forms go on handling their events.</summary>
    Public Function TMwaitMM(ms As Long) As Long
        Dim sw As Stopwatch = Stopwatch.StartNew()
        Do While sw.ElapsedMilliseconds < ms
            Application.DoEvents()
            Threading.Thread.Sleep(1)
        Loop
        Return sw.ElapsedMilliseconds
    End Function

    ''' <summary>
    ''' Plays the sound set for event n (0 spin, 1 drum stop, 2 reach, 3 miss, 4 win, 5 win on
    ''' symbol 1) when 音使用 is on. A missing or empty file plays nothing, since Mono's player
    ''' ends the whole process on a missing file.
    ''' </summary>
    Public Sub SndGO(n As Integer)
        If 音使用 Then SndPlay(SndFile(n))
    End Sub

    ''' <summary>Plays a sound file; a missing or empty one plays nothing.</summary>
    Public Sub SndPlay(name As String)
        If String.IsNullOrEmpty(name) OrElse Not File.Exists(name) OrElse New FileInfo(name).Length = 0 Then Exit Sub
        SndSTP()
        Player = New Media.SoundPlayer(name)
        Player.Play()
    End Sub

    Public Sub SndSTP()
        If Player Is Nothing Then Exit Sub
        Player.Stop()
        Player.Dispose()
        Player = Nothing
    End Sub

End Module

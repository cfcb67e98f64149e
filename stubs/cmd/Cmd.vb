' Stand-in for the Windows command interpreter that the program names in ComSpec, for Mono:
' it takes the one command the program gives it, /c start "" "path", turns the path's
' backslashes into slashes and opens the file with the desktop's opener (xdg-open), or, where
' there is none, prints the path it would open. A missing file is reported and fails.
Imports System.IO

Module Cmd
    Function Main(args As String()) As Integer
        If args.Length < 3 OrElse args(0).ToLower() <> "/c" OrElse args(1).ToLower() <> "start" Then
            Console.Error.WriteLine("usage: cmd /c start """" ""path""")
            Return 1
        End If
        Dim name As String = args(args.Length - 1).Replace("\"c, "/"c)
        If Not File.Exists(name) Then
            Console.Error.WriteLine(name & ": no such file")
            Return 1
        End If
        Try
            Process.Start(New ProcessStartInfo("xdg-open", """" & name & """") With {.UseShellExecute = False})
        Catch ex As ComponentModel.Win32Exception
            Console.WriteLine(name)
        End Try
        Return 0
    End Function
End Module

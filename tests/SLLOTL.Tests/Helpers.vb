<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>The program's folder as the code sees it, and a private call into a form.</summary>
Module Helpers
    Public ReadOnly Dir As String = Path.GetDirectoryName(A_main.LogFlName)

    Public Function AppPath(name As String) As String
        Return Path.Combine(Dir, name)
    End Function

    ''' <summary>Removes every file the program keeps in its folder.</summary>
    Public Sub ClearFiles()
        For Each f As String In Directory.GetFiles(Dir, "*.REC")
            File.Delete(f)
        Next
    End Sub

    Public Function CallPrivate(target As Object, name As String, ParamArray args As Object()) As Object
        Return target.GetType().GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, args)
    End Function
End Module

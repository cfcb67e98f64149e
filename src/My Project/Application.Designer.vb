Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            uxux5 = "32152187"
            Me.MainForm = Global.SLLOTL.Sltmenu
        End Sub
    End Class
End Namespace

Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            uxux5 = "32152187"
            ' Mono's GDI text path leaves out a line that does not fit its box whole, and Japanese
            ' glyphs there are taller than on Windows, so under Mono text is drawn through GDI+.
            If Type.GetType("Mono.Runtime") IsNot Nothing Then System.Windows.Forms.Application.SetCompatibleTextRenderingDefault(True)
            Me.MainForm = Global.SLLOTL.Sltmenu
        End Sub
    End Class
End Namespace

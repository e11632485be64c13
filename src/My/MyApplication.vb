Namespace My
    ' The start: My.Application opens Form1 as the main window.
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.ValvoRia.Form1
        End Sub
    End Class
End Namespace

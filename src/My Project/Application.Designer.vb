Namespace My
    'The start: makes the default instance Form1 the main window.
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.DrareNix.Form1
        End Sub
    End Class
End Namespace

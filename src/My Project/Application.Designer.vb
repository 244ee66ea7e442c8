Namespace My
    ' The VB application framework's start: Form1 is the main form as its default instance.
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.TasaseloW.Form1
        End Sub
    End Class
End Namespace

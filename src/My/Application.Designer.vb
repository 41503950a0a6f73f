Namespace My

    'The compiler's My template supplies Sub Main, which runs this application; the main window
    'is the default instance of Form1.
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.SydeVio.Form1
        End Sub
    End Class
End Namespace

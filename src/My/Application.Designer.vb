Namespace My

    'Starts the program with Form1 as its main window.
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.BelteTix.Form1
        End Sub
    End Class
End Namespace

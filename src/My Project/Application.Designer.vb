Namespace My

    'Starts the application framework with Welcome as the main form.
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.AutoEX.Welcome
        End Sub
    End Class
End Namespace

Namespace My

    'The program starts through My.Application, with Main's default instance as its main form,
    'so that the modules can reach the forms by their default instances.
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.SLX300.Main
        End Sub
    End Class

End Namespace

Namespace My

    Partial Friend Class MyApplication

        ' The program starts with Form1 as its main form.
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.BlogAutoUpdateToolForMovie.Form1
        End Sub

    End Class
End Namespace

Namespace My
    ' The application framework starts the program with Frmmain as its main form.
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.APV.Frmmain
        End Sub
    End Class
End Namespace

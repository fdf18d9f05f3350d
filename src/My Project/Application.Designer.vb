Namespace My

    'La parte de MyApplication que la plantilla My del compilador deja al proyecto.
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Text_To_Voice.Form1
        End Sub
    End Class
End Namespace

Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' The program starts on the main window, the default instance that the library reaches.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.MP3.JalviTix
        End Sub

    End Class

End Namespace

Namespace My

    ' The application framework's start: the Notepad default instance is the main form, and the
    ' find window reaches the editor through that same instance.
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Notepad.Notepad
        End Sub

    End Class

End Namespace

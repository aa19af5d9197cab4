Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            ' Sets the default instance of the Cylator form as the application's startup form.
            Me.MainForm = Global.Cylator.Cylator
        End Sub

    End Class

End Namespace

Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            ' Install is constructed here and becomes the form the application shows first.
            Me.MainForm = New Global.WinInstaller.Install()
        End Sub

    End Class

End Namespace

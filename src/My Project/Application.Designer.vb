Namespace My

    ' The start: the application framework of MyType WindowsForms runs frmMain as the main form.
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.SubDirectoryCleanUp.frmMain
        End Sub

    End Class

End Namespace

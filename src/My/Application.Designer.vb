Namespace My

    'Starts the program with the start screen as its main form
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Pyramid.frmStartup
        End Sub
    End Class
End Namespace

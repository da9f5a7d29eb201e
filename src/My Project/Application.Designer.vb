Namespace My

    'Names the form that the program opens at its start.
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.AutoUpdate.frmipawnservice
        End Sub
    End Class
End Namespace

Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.ExtEvent.ExtEvent
        End Sub
    End Class
End Namespace

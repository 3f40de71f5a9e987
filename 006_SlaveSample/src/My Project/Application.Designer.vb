Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.SlaveSample.SlaveSample
        End Sub
    End Class
End Namespace

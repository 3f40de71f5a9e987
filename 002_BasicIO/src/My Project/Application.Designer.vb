Namespace My
  Partial Friend Class MyApplication
    Protected Overrides Sub OnCreateMainForm()
      Me.MainForm = Global.BasicIO.BasicIO
    End Sub
  End Class
End Namespace

''' <summary>
''' What the tests share: the input pins of the adapter stand-ins, which read their levels from
''' the file named by REXUSB61MK2_DIO, a short message pump, the events a user's mouse and keys
''' raise, and answers to the modal forms (message boxes, file dialogs) that an action opens.
''' </summary>
Module Harness
  Private ReadOnly PinsFile As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "vbtests-pins-" & Process.GetCurrentProcess().Id)

  Sub SetPins(ByVal levels As String)
    System.IO.File.WriteAllText(PinsFile, levels)
    Environment.SetEnvironmentVariable("REXUSB61MK2_DIO", PinsFile)
  End Sub

  ''' <summary>
  ''' Pumps the form's messages until the condition holds or the time runs out.
  ''' </summary>
  Function PumpUntil(ByVal condition As Func(Of Boolean), ByVal milliseconds As Integer) As Boolean
    Dim watch As Stopwatch = Stopwatch.StartNew()
    Do Until condition() OrElse watch.ElapsedMilliseconds > milliseconds
      Application.DoEvents()
      Threading.Thread.Sleep(10)
    Loop
    Return condition()
  End Function

  Sub Raise(ByVal control As Control, ByVal handler As String, ByVal e As EventArgs)
    GetType(Control).GetMethod(handler, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(control, {e})
  End Sub

  ''' <summary>
  ''' Runs the action; each form it opens is handed to answer from a timer, so no test waits on it.
  ''' </summary>
  Function AnswerModals(ByVal action As Action, ByVal answer As Action(Of Form)) As List(Of Form)
    Dim before As New List(Of Form)(Application.OpenForms.Cast(Of Form)())
    Dim opened As New List(Of Form)
    Using timer As New Timer With {.Interval = 50}
      AddHandler timer.Tick, Sub()
                               For Each modal As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible AndAlso Not before.Contains(f) AndAlso Not opened.Contains(f)).ToArray()
                                 opened.Add(modal)
                                 answer(modal)
                               Next
                             End Sub
      timer.Start()
      action()
    End Using
    Return opened
  End Function

  ''' <summary>
  ''' Answers a file dialog as a user would: types the path as the file name and confirms.
  ''' </summary>
  Function ChooseFile(ByVal path As String) As Action(Of Form)
    Return Sub(dialog)
             Dim fileName As ComboBox = AllControls(dialog).OfType(Of ComboBox)().First(Function(box) box.DropDownStyle = ComboBoxStyle.DropDown)
             fileName.Text = path
             CType(dialog.AcceptButton, Button).PerformClick()
           End Sub
  End Function

  Private Iterator Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
    For Each child As Control In parent.Controls
      Yield child
      For Each grandchild As Control In AllControls(child)
        Yield grandchild
      Next
    Next
  End Function
End Module

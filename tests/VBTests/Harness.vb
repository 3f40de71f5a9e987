''' <summary>
''' What the tests share: the input pins of the adapter stand-ins, which read their levels from
''' the file named by REXUSB61MK2_DIO, and a short message pump.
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
End Module

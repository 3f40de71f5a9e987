''' <summary>
''' The adapter stand-ins read their input levels from the file named by REXUSB61MK2_DIO.
''' </summary>
Module Pins
  Private ReadOnly PinsFile As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "vbtests-pins-" & Process.GetCurrentProcess().Id)

  Sub SetPins(ByVal levels As String)
    System.IO.File.WriteAllText(PinsFile, levels)
    Environment.SetEnvironmentVariable("REXUSB61MK2_DIO", PinsFile)
  End Sub
End Module

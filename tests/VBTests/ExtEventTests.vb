''' <summary>
''' Tests the ExtEvent form, which watches one chosen input bit for a trigger and reports each
''' event. Started picks the source bit and trigger mode by list index and clicks start. The tests
''' then change the pins with SetPins and pump messages with PumpUntil until IDS_EVENTVAL leaves its
''' blank single-space value. Each test clicks stop before its form is disposed.
''' </summary>
Public Class ExtEventTests
  Private Shared Function Started(ByVal bit As Integer, ByVal trigger As Integer) As ExtEvent.ExtEvent
    Dim form As New ExtEvent.ExtEvent()
    form.Show()
    form.IDC_IRQBIT.SelectedIndex = bit
    form.IDC_TRGMODE.SelectedIndex = trigger
    form.IDB_START_EVENT.PerformClick()
    Return form
  End Function

  <Fact>
  Public Sub LoadShowsTheChatteringTimeThatStartWrote()
    ' The first form starts with a chattering time of 20. A fresh form then shows 20, so start
    ' stored it somewhere that outlives the form.
    Using form As New ExtEvent.ExtEvent()
      form.Show()
      form.Chattering.Text = "20"
      form.IDB_START_EVENT.PerformClick()
      form.IDB_STOP_EVENT.PerformClick()
    End Using
    Using form As New ExtEvent.ExtEvent()
      form.Show()
      Assert.Equal("20", form.Chattering.Text)
      ' The value is put back to 0 so later tests do not start with 20.
      form.Chattering.Text = "0"
      form.IDB_START_EVENT.PerformClick()
      form.IDB_STOP_EVENT.PerformClick()
    End Using
  End Sub

  <Fact>
  Public Sub StartAfterALoadThatFailedReportsTheEmptyLists()
    Using form As New ExtEvent.ExtEvent()
      ' UnitID is set before Show, so the load fails with -3 and leaves the bit and trigger lists
      ' empty. Start then reports that nothing is selected.
      form.UnitID.Text = "1"
      form.Show()
      Assert.Equal("Power control failed [CODE:-3]", form.IDS_STATUS.Text)
      form.UnitID.Text = "0"
      form.IDB_START_EVENT.PerformClick()
      Assert.Equal("Source bit or trigger not selected", form.IDS_STATUS.Text)
    End Using
  End Sub

  <Fact>
  Public Sub RisingEdgeOnTheChosenPinRaisesTheEvent()
    SetPins("00")
    ' Bit 3 with trigger index 2. Moving the pins from 00 to 08 sets only bit 3, so the event
    ' value shown is 8.
    Using form As ExtEvent.ExtEvent = Started(3, 2)
      SetPins("08")
      Assert.True(PumpUntil(Function() form.IDS_EVENTVAL.Text <> " ", 3000))
      Assert.Equal("8", form.IDS_EVENTVAL.Text)
      Assert.Equal("lParam : 10008", form.IDS_STATUS.Text)
      form.IDB_STOP_EVENT.PerformClick()
    End Using
  End Sub

  <Fact>
  Public Sub NoEventArrivesAfterStop()
    SetPins("00")
    Using form As ExtEvent.ExtEvent = Started(3, 2)
      form.IDB_STOP_EVENT.PerformClick()
      SetPins("08")
      ' After stop, even a 300 ms wait must not see the value change.
      Assert.False(PumpUntil(Function() form.IDS_EVENTVAL.Text <> " ", 300))
    End Using
  End Sub

  <Fact>
  Public Sub NoEventArrivesWhileTheLevelTriggerDoesNotHold()
    SetPins("00")
    Using form As ExtEvent.ExtEvent = Started(0, 1)
      Assert.False(PumpUntil(Function() form.IDS_EVENTVAL.Text <> " ", 300))
      form.IDB_STOP_EVENT.PerformClick()
    End Using
  End Sub
End Class

Public Class SlaveSampleTests
  Private Shared Function WithID() As SlaveSample.SlaveSample
    Dim form As New SlaveSample.SlaveSample()
    form.Show()
    form.btnSetID.PerformClick()
    Return form
  End Function

  Private Shared Function ByteColumn(ByVal form As SlaveSample.SlaveSample, ByVal rows As Integer) As String()
    ' SubItems(2) holds each row's byte as two upper-case hex digits. SubItems(1) holds the same
    ' byte as eight binary digits.
    Return Enumerable.Range(0, rows).Select(Function(i) form.ReadListview.Items(i).SubItems(2).Text).ToArray()
  End Function

  ''' <summary>
  ''' Clicks the byte cell of a row, as a user would, and types into the editor that opens.
  ''' </summary>
  Private Shared Sub TypeInto(ByVal form As SlaveSample.SlaveSample, ByVal row As Integer, ByVal digits As String, ByVal enter As Boolean)
    Dim item As ListViewItem = form.ReadListview.Items(row)
    ' Only the target row is left selected when the click handler runs.
    form.ReadListview.SelectedItems.Clear()
    item.Selected = True
    Dim cell As Rectangle = item.SubItems(2).Bounds
    ' Raise invokes the protected OnMouseClick at the middle of the byte cell, so the list view
    ' raises its MouseClick event as a real click would.
    Raise(form.ReadListview, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, cell.X + cell.Width \ 2, cell.Y + cell.Height \ 2, 0))
    Assert.True(form.DummyTextBox.Visible)
    For Each digit As Char In digits
      form.DummyTextBox.AppendText(digit)
    Next
    ' Without Enter the editor stays open. The next click on another row commits the pending
    ' digits, as the "3c" typed into row 1 shows.
    If enter Then
      Raise(form.DummyTextBox, "OnKeyDown", New KeyEventArgs(Keys.Return))
    End If
  End Sub

  <Fact>
  Public Sub SetIdEnablesTheDeviceButtons()
    Using form As New SlaveSample.SlaveSample()
      form.Show()
      Assert.False(form.btnReadData.Enabled)
      form.btnSetID.PerformClick()
      Assert.True({form.btnStart, form.btnStop, form.btnReadData, form.btnWriteData, form.btnReadConfig, form.btnWriteConfig, form.btnReadStatus, form.btnWriteStatus}.All(Function(button) button.Enabled))
    End Using
  End Sub

  <Fact>
  Public Sub DataEditedInTheListIsWrittenAndReadBack()
    Using form As SlaveSample.SlaveSample = WithID()
      form.CH1.Checked = True
      form.Offset.Text = "20"
      ' DataLength is read as hex: 10 gives 16 rows.
      form.DataLength.Text = "10"
      form.btnReadData.PerformClick()
      Assert.Equal(16, form.ReadListview.Items.Count)
      TypeInto(form, 1, "3c", False)
      TypeInto(form, 2, "7", True)
      ' Enter commits "7" to row 2, where it reads back as "07", and hides the editor.
      Assert.False(form.DummyTextBox.Visible)
      ' Row 1 now shows 3C as the bits 00111100.
      Assert.Equal("00111100", form.ReadListview.Items(1).SubItems(1).Text)
      form.btnWriteData.PerformClick()
      form.btnReadData.PerformClick()
      Assert.Equal({"00", "3C", "07", "00"}, ByteColumn(form, 4))
      ' Channel 0 still reads zeros, so the bytes written on channel 1 stayed on that channel.
      form.CH0.Checked = True
      form.btnReadData.PerformClick()
      Assert.Equal({"00", "00", "00", "00"}, ByteColumn(form, 4))
    End Using
  End Sub

  <Fact>
  Public Sub AClickOutsideTheByteColumnHidesTheEditor()
    Using form As SlaveSample.SlaveSample = WithID()
      form.btnReadData.PerformClick()
      Dim bits As Rectangle = form.ReadListview.Items(1).SubItems(1).Bounds
      ' This click lands 2 pixels inside the bits cell, outside the byte column, so the editor
      ' must stay hidden.
      Raise(form.ReadListview, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, bits.X + 2, bits.Y + 2, 0))
      Assert.False(form.DummyTextBox.Visible)
    End Using
  End Sub

  <Fact>
  Public Sub AWriteLongerThanTheReadRowsIsRefused()
    Using form As SlaveSample.SlaveSample = WithID()
      ' No rows have been read, so the write is refused with exactly one message box, which the
      ' answer closes.
      Dim boxes As List(Of Form) = AnswerModals(Sub() form.btnWriteData.PerformClick(), Sub(box) box.Close())
      Assert.Equal("データ長入力エラー", boxes.Single().Text)
    End Using
  End Sub

  <Fact>
  Public Sub ConfigWrittenIsReadBackIntoTheControls()
    Using form As SlaveSample.SlaveSample = WithID()
      form.cmbRing.SelectedIndex = 1
      ' Index 4 is checked after reading back by its text, 16Byte.
      form.cmbPageSize.SelectedIndex = 4
      form.cmbSampTiming.SelectedIndex = 3
      form.cmbSubAdrsCount.SelectedIndex = 2
      form.cmbEraseValue.SelectedIndex = 0
      form.WREN.Text = "06"
      form.WriteCycle.Text = "5"
      form.btnWriteConfig.PerformClick()
    End Using
    Using form As SlaveSample.SlaveSample = WithID()
      form.btnReadConfig.PerformClick()
      Assert.Equal(1, form.cmbRing.SelectedIndex)
      Assert.Equal("16Byte", form.cmbPageSize.Text)
      Assert.Equal(3, form.cmbSampTiming.SelectedIndex)
      Assert.Equal(2, form.cmbSubAdrsCount.SelectedIndex)
      Assert.Equal(0, form.cmbEraseValue.SelectedIndex)
      Assert.Equal("06", form.WREN.Text)
      Assert.Equal("5", form.WriteCycle.Text)
    End Using
  End Sub

  <Fact>
  Public Sub StatusRegisterWrittenIsReadBack()
    Using form As SlaveSample.SlaveSample = WithID()
      form.CH1.Checked = True
      form.Reg.Text = "5A"
      form.btnWriteStatus.PerformClick()
      ' Reg is emptied so that only the read can put 5A back.
      form.Reg.Text = ""
      form.btnReadStatus.PerformClick()
      Assert.Equal("5A", form.Reg.Text)
      Assert.Equal("00", form.Inst.Text)
    End Using
  End Sub

  <Fact>
  Public Sub ConfigSavedToAFileIsLoadedBack()
    ' A unique temporary path keeps parallel runs apart, and the Finally block deletes the file.
    Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".dat")
    Try
      Using form As New SlaveSample.SlaveSample()
        form.Show()
        form.CH1.Checked = True
        form.cmbSampTiming.SelectedIndex = 2
        form.cmbWEL.SelectedIndex = 1
        form.READ.Text = "0B"
        Assert.Single(AnswerModals(Sub() form.btnWriteConfigFile.PerformClick(), ChooseFile(path)))
        ' The saved config file is expected to be 44 bytes long.
        Assert.Equal(44, New IO.FileInfo(path).Length)
        ' Every saved value is changed first, so the load must restore the channel, both lists and
        ' READ.
        form.CH0.Checked = True
        form.cmbSampTiming.SelectedIndex = 0
        form.cmbWEL.SelectedIndex = 0
        form.READ.Text = "00"
        Assert.Single(AnswerModals(Sub() form.btnReadConfigFile.PerformClick(), ChooseFile(path)))
        Assert.True(form.CH1.Checked)
        Assert.Equal(2, form.cmbSampTiming.SelectedIndex)
        Assert.Equal(1, form.cmbWEL.SelectedIndex)
        Assert.Equal("0B", form.READ.Text)
      End Using
    Finally
      IO.File.Delete(path)
    End Try
  End Sub
End Class

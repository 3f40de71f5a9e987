Public Class BasicIOTests
  Private Shared Function Lamps(ByVal form As BasicIO.BasicIO) As Label()
    Return {form._Lamp_0, form._Lamp_1, form._Lamp_2, form._Lamp_3, form._Lamp_4, form._Lamp_5, form._Lamp_6, form._Lamp_7}
  End Function

  Private Shared Sub AssertLampsShow(ByVal form As BasicIO.BasicIO, ByVal bits As Integer)
    Dim lamp() As Label = Lamps(form)
    For i As Integer = 0 To 7
      ' In VB the shift binds tighter than And, so this tests bit i. For &HA5 (10100101) lamps 0,
      ' 2, 5 and 7 are red and the rest blue. ToArgb compares only the color value, not whether
      ' the Color is a named one.
      Dim expected As Color = If((bits >> i And 1) = 1, Color.Red, Color.Blue)
      Assert.Equal(expected.ToArgb(), lamp(i).BackColor.ToArgb())
    Next
  End Sub

  <Fact>
  Public Sub OutWritesTheHexByteAndPaintsItsBits()
    Using form As New BasicIO.BasicIO()
      form.Show()
      form.IDR_P0_OUT.Checked = True
      form.IDE_OUT_PORT0.Text = "A5"
      form.IDB_PORT0.PerformClick()
      AssertLampsShow(form, &HA5)
      Assert.Equal("", form.IDS_STATUS.Text)
    End Using
  End Sub

  <Fact>
  Public Sub OutReportsAValuePastFFAndWritesNothing()
    Using form As New BasicIO.BasicIO()
      form.Show()
      form.IDR_P0_OUT.Checked = True
      form.IDE_OUT_PORT0.Text = "1A5"
      form.IDB_PORT0.PerformClick()
      Assert.Equal("Out value must be 00-FF", form.IDS_STATUS.Text)
      ' A value with three hex digits is refused before anything is written, so every lamp keeps
      ' the desktop color.
      Assert.All(Lamps(form), Sub(lamp) Assert.Equal(SystemColors.Desktop, lamp.BackColor))
    End Using
  End Sub

  <Fact>
  Public Sub InReadsThePinsAndPaintsThem()
    SetPins("5A")
    Using form As New BasicIO.BasicIO()
      form.Show()
      form.IDR_P0_IN.Checked = True
      form.IDB_PORT0.PerformClick()
      Assert.Equal("5A", form.IDS_IN_PORT0.Text)
      AssertLampsShow(form, &H5A)
    End Using
  End Sub

  <Fact>
  Public Sub AnotherUnitFailsPowerControlAndPaintsNothing()
    Using form As New BasicIO.BasicIO()
      form.Show()
      ' Unit 1 makes power control fail with code -3, and the form stops before painting any lamp.
      form.UnitID.Text = "1"
      form.IDR_P0_OUT.Checked = True
      form.IDE_OUT_PORT0.Text = "FF"
      form.IDB_PORT0.PerformClick()
      Assert.Equal("Power control failed [CODE:-3]", form.IDS_STATUS.Text)
      Assert.All(Lamps(form), Sub(lamp) Assert.Equal(SystemColors.Desktop, lamp.BackColor))
    End Using
  End Sub
End Class

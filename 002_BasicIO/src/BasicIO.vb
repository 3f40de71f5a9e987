' Drives one 8-bit port of a USB I/O unit from a Windows form, reading the unit ID from the UnitID
' text box on every call. Load fills the voltage list, switches the supply off and reads the port
' direction into DirBitmap, and the radio buttons then set DirBitmap to all-input (0) or
' all-output (FF). The port button applies power and direction, then either reads the port or
' writes the typed hex value. Either way the byte is kept in OnOffBit, and Dlg_OnPaint colours
' eight lamp labels from its bits.
Option Explicit On
Imports System
Imports System.Math
Imports System.Drawing
Imports Microsoft.VisualBasic
Imports System.Runtime.InteropServices

Public Class BasicIO

  ' LED表示用ラベル定義
  '' 8 port
  Private LedLabel() As Label

  '' 入出力ビットマップ
  Public DirBitmap As Byte

  '' 入出力切替ビットマップ
  Public OnOffBit As Byte

  Private Sub BasicIO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Dim ret As Integer

    '' LED表示用ラベル定義
    ReDim LedLabel(8)
    ' The array has nine slots (0-8), but only 0-7 are filled and Dlg_OnPaint touches only those.
    LedLabel(0) = _Lamp_0
    LedLabel(1) = _Lamp_1
    LedLabel(2) = _Lamp_2
    LedLabel(3) = _Lamp_3
    LedLabel(4) = _Lamp_4
    LedLabel(5) = _Lamp_5
    LedLabel(6) = _Lamp_6
    LedLabel(7) = _Lamp_7

    '' 電源接続
    cmbPower.Items.Add("電源供給なし")
    cmbPower.Items.Add("出力電圧1.8V")
    cmbPower.Items.Add("出力電圧2.5V")
    cmbPower.Items.Add("出力電圧3.3V")
    cmbPower.Items.Add("出力電圧5.0V")
    cmbPower.SelectedIndex = 0
    ' Code 0 is the same value that list index 0 ("no supply") maps to, so the unit starts
    ' unpowered, matching the selected entry.
    ret = usb61mk2_power_control(CByte(Val(UnitID.Text)), 0)
    If ret <> 0 Then
      IDS_STATUS.Text = "Power control failed [CODE:" & Str(ret) & "]"
      Exit Sub
    End If

    '' 入出力の方向
    ret = usb61mk2_get_dio_mode(CByte(Val(UnitID.Text)), DirBitmap, 0, 0, 0)
    If ret <> 0 Then
      IDS_STATUS.Text = "Get direction failed [CODE:" & Str(ret) & "]"
      Exit Sub
    End If
    ' Only zero selects Input; any nonzero value read from the unit selects Output.
    If DirBitmap = &H0 Then
      IDR_P0_IN.Checked = True
    Else
      IDR_P0_OUT.Checked = True
    End If
    '' 出力すべきビットマップ
    OnOffBit = &H0
  End Sub

  Private Sub IDB_PORT0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IDB_PORT0.Click
    Dim ret As Integer

    Dim PowerVal As Integer
    Dim InValHex As Byte
    Dim OutValHex As Byte
    Dim OutVal As Double

    '' 出力電圧設定
    PowerVal = 0
    ' The list index is mapped to the code for the power call, e.g. index 3 ("3.3V") sends 7.
    Select Case cmbPower.SelectedIndex
      Case 0
        PowerVal = &H0
      Case 1
        PowerVal = &H3
      Case 2
        PowerVal = &H5
      Case 3
        PowerVal = &H7
      Case 4
        PowerVal = &H9
    End Select
    ret = usb61mk2_power_control(CByte(Val(UnitID.Text)), PowerVal)
    If ret <> 0 Then
      IDS_STATUS.Text = "Power control failed [CODE:" & Str(ret) & "]"
      Exit Sub
    End If

    '' 入出力方向設定
    ret = usb61mk2_set_dio_mode(CByte(Val(UnitID.Text)), DirBitmap, 0, 0, 0)
    ' Direction is sent on every click, so a radio-button change reaches the unit only here.
    If ret <> 0 Then
      IDS_STATUS.Text = "Set direction failed [CODE:" & Str(ret) & "]"
      Exit Sub
    End If

    ' Any value other than 0 or FF matches no case, so the port is not accessed and the lamps
    ' repaint from the previous OnOffBit.
    Select Case DirBitmap
      Case &H0 '' in port
        ret = usb61mk2_get_dio(CByte(Val(UnitID.Text)), InValHex)
        If ret <> 0 Then
          IDS_STATUS.Text = "In port failed [CODE:" & Str(ret) & "]"
          Exit Sub
        End If
        OnOffBit = InValHex
        IDS_IN_PORT0.Text = Hex(InValHex)
      Case &HFF '' out port
        ' The text is read as hex, so "A5" gives 165; a value outside 00-FF is reported, not written.
        OutVal = Val("&H" & IDE_OUT_PORT0.Text)
        If OutVal < 0 Or OutVal > &HFF Then
          IDS_STATUS.Text = "Out value must be 00-FF"
          Exit Sub
        End If
        OutValHex = CByte(OutVal)
        ret = usb61mk2_set_dio(CByte(Val(UnitID.Text)), OutValHex)
        If ret <> 0 Then
          IDS_STATUS.Text = "Out port failed [CODE:" & Str(ret) & "]"
          Exit Sub
        End If
        OnOffBit = OutValHex
    End Select
    Call Dlg_OnPaint()
  End Sub

  Private Sub IDCANCEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IDCANCEL.Click
    Call usb61mk2_power_control(CByte(Val(UnitID.Text)), &H0)
    Me.Close()
  End Sub

  Private Sub IDR_P0_IN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IDR_P0_IN.CheckedChanged
    If IDR_P0_IN.Checked Then
      DirBitmap = &H0
    End If
  End Sub

  Private Sub IDR_P0_OUT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IDR_P0_OUT.CheckedChanged
    If IDR_P0_OUT.Checked Then
      DirBitmap = &HFF
    End If
  End Sub

  Private Sub Dlg_OnPaint()
    Dim i As Byte

    i = &H0
    Do
      ' Each bit lights its lamp red when set and blue when clear, e.g. OnOffBit = &H05 makes
      ' lamps 0 and 2 red.
      If (OnOffBit And CLng(1 * 2 ^ i)) = (1 * 2 ^ i) Then
        LedLabel(i).BackColor = ColorTranslator.FromOle(RGB(255, 0, 0))
      Else
        LedLabel(i).BackColor = ColorTranslator.FromOle(RGB(0, 0, 255))
      End If
      i = CByte(i + 1)
    Loop While i <= &H7
  End Sub

  Private Sub BasicIO_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
            ' Runs on every close, including the one started by Cancel, so the supply is switched
            ' off twice in that path.
            Call usb61mk2_power_control(CByte(Val(UnitID.Text)), &H0)
  End Sub

End Class

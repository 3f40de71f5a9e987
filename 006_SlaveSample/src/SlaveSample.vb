' Windows Forms front end that drives a USB device control as an SPI slave. It applies a target
' supply voltage, starts and stops slave mode, reads and writes slave data, status and
' configuration, and saves or loads the configuration as a .dat file. Every device handler first
' calls PowerCtrl, which re-applies the supply chosen in cmbPower, then passes the unit number
' parsed from UnitID and, where needed, channel 0 or 1 taken from the CH0 radio button. The device
' buttons start disabled and are enabled only after btnSetID succeeds in switching the unit's mode
' through ChangeDevMode. Configuration travels through one marshaled RS_SPI_SLAVE_INFO structure
' whose byte image is shared by the device calls and the file, and four handlers translate between
' it and the combo boxes with matching value tables. Read data fills a three-column list view
' whose byte cells can be edited in place through a floating text box and then written back.
Option Strict Off

Imports System.Runtime.InteropServices

Namespace SlaveSample
''' <summary>
''' The form depends on Option Strict Off: Val returns Double and is assigned straight into Byte and
''' UInt16 fields, and ChangeDevMode and PowerCtrl have no declared return type, so they return
''' Object and are compared with False.
''' </summary>
Public Class SlaveSample

    ''' <summary>
    ''' Shared text buffer for error messages; every failing device call overwrites it just before
    ''' showing it in a message box, so it only ever holds the most recent failure text.
    ''' </summary>
    Public MsgData As String

    ''' <summary>
    ''' The order in which items are added here fixes each combo's index, and the read and write
    ''' handlers translate those indexes to and from structure values. Inserting or reordering items
    ''' therefore shifts every mapping in all four configuration handlers.
    ''' </summary>
    Private Sub SlaveSample_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Powerコントロール
        cmbPower.Items.Add("電源供給なし")
        cmbPower.Items.Add("出力電圧1.8V")
        cmbPower.Items.Add("出力電圧2.5V")
        cmbPower.Items.Add("出力電圧3.3V")
        cmbPower.Items.Add("出力電圧5.0V")
        cmbPower.SelectedIndex = 0
        ' At load the supply index is 0, so this sends supply code 0 to the unit. If it fails,
        ' only a message box appears, because the return value is ignored and loading continues.
        PowerCtrl()

        'サブアドレスバイト数
        cmbSubAdrsCount.Items.Clear()
        cmbSubAdrsCount.Items.Add("1")
        cmbSubAdrsCount.Items.Add("2")
        cmbSubAdrsCount.Items.Add("3")
        cmbSubAdrsCount.Items.Add("4")
        ' Index 1 is the default, and the write handlers turn it into a SubAdrsSize of 2 (index
        ' plus one).
        cmbSubAdrsCount.SelectedIndex = 1

        'リングバッファ
        cmbRing.Items.Clear()
        cmbRing.Items.Add("無効")
        cmbRing.Items.Add("有効")
        cmbRing.SelectedIndex = 0

        cmbRingp.Items.Clear()
        cmbRingp.Items.Add("無効")
        cmbRingp.Items.Add("有効")
        cmbRingp.SelectedIndex = 0

        'コンフィグ
        cmbEN.Items.Clear()
        cmbEN.Items.Add("無効")
        cmbEN.Items.Add("有効")
        cmbEN.SelectedIndex = 0

        cmbSampTiming.Items.Clear()
        ' These four modes do not map to ascending values. The handlers send index 0 as &H10, 1 as
        ' &H00, 2 as &H30 and 3 as &H20, so the order here must stay in step with those tables.
        cmbSampTiming.Items.Add("モード0")
        cmbSampTiming.Items.Add("モード1")
        cmbSampTiming.Items.Add("モード2")
        cmbSampTiming.Items.Add("モード3")
        cmbSampTiming.SelectedIndex = 0
        cmbSampTiming.DropDownWidth = 150

        cmbFB.Items.Clear()
        cmbFB.Items.Add("MSBから送信")
        cmbFB.Items.Add("LSBから送信")
        cmbFB.SelectedIndex = 0
        cmbFB.DropDownWidth = 70

        cmbBitWidth.Items.Clear()
        cmbBitWidth.Items.Add("Single")
        cmbBitWidth.Items.Add("Dual")
        cmbBitWidth.Items.Add("Quad")
        cmbBitWidth.SelectedIndex = 0
        cmbBitWidth.DropDownWidth = 80

        cmbSS_A.Items.Clear()
        cmbSS_A.Items.Add("アクティブLOW")
        cmbSS_A.Items.Add("アクティブHIGH")
        cmbSS_A.SelectedIndex = 0
        cmbSS_A.DropDownWidth = 80

        cmbWIP.Items.Clear()
        cmbWIP.Items.Add("無効")
        cmbWIP.Items.Add("有効")
        cmbWIP.SelectedIndex = 0
        cmbWIP.DropDownWidth = 70
        cmbWEL.Items.Clear()
        cmbWEL.Items.Add("無効")
        cmbWEL.Items.Add("有効")
        cmbWEL.SelectedIndex = 0
        cmbWEL.DropDownWidth = 70
        cmbWPEN.Items.Clear()
        cmbWPEN.Items.Add("無効")
        cmbWPEN.Items.Add("有効")
        cmbWPEN.SelectedIndex = 0
        cmbWPEN.DropDownWidth = 70
        cmbST.Items.Clear()
        cmbST.Items.Add("無効")
        cmbST.Items.Add("有効")
        cmbST.SelectedIndex = 0
        cmbST.DropDownWidth = 70

        'ページサイズ
        cmbPageSize.Items.Clear()
        ' The selected index is stored as PageSize without translation, and a read sets the index
        ' back from PageSize directly. Entries double in size, so index n means 2 to the power n
        ' bytes: index 4 is 16Byte and index 8 is 256Byte.
        cmbPageSize.Items.Add("1Byte")
        cmbPageSize.Items.Add("2Byte")
        cmbPageSize.Items.Add("4Byte")
        cmbPageSize.Items.Add("8Byte")
        cmbPageSize.Items.Add("16Byte")
        cmbPageSize.Items.Add("32Byte")
        cmbPageSize.Items.Add("64Byte")
        cmbPageSize.Items.Add("128Byte")
        cmbPageSize.Items.Add("256Byte")
        cmbPageSize.SelectedIndex = 0

        'Erase
        cmbEraseValue.Items.Clear()
        ' Index 0 is stored as EraseValue 0 and index 1 as EraseValue 1. On reading, any nonzero
        ' EraseValue selects index 1.
        cmbEraseValue.Items.Add("0x00")
        cmbEraseValue.Items.Add("0xFF")
        cmbEraseValue.SelectedIndex = 1

        'リストビューヘッダー作成
        ReadListview.Columns.Add("sub adrs")
        ReadListview.Columns.Add("bit data")
        ReadListview.Columns.Add("byte data")

        'ボタンコントロール
        btnWriteData.Enabled = False
        btnWriteStatus.Enabled = False
        btnWriteConfig.Enabled = False

        btnReadData.Enabled = False
        btnReadStatus.Enabled = False
        btnReadConfig.Enabled = False
        btnStart.Enabled = False
        btnStop.Enabled = False

        ' The channel defaults to 0. Every handler treats any state other than CH0 checked as
        ' channel 1.
        CH0.Checked = True

    End Sub

    '読込データ欄（インライン編集）
    Private Sub ReadListview_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ReadListview.MouseClick
        ' Places the floating text box over the byte-data cell that was clicked. The edit itself
        ' is completed in DummyTextBox_TextChanged, which relies on the clicked row now being the
        ' selected item.
        Dim LVHitInfo As ListViewHitTestInfo

        ReadListview.Visible = True
        LVHitInfo = ReadListview.HitTest(e.X, e.Y)
        ' The editor is shown and focused before the hit test is checked, and the Else branch
        ' below hides it again for misses and for other columns.
        DummyTextBox.Visible = True
        DummyTextBox.Focus()

        ' Only clicks on the third column, byte data, place the editor over the cell; any other
        ' click hides it again.
        If LVHitInfo.Item IsNot Nothing AndAlso LVHitInfo.Item.SubItems.IndexOf(LVHitInfo.SubItem) = 2 Then
            ' The editor opens empty: two typed digits commit, and the cell's own two would commit at once.
            DummyTextBox.Text = ""
            ' SubItem bounds are relative to the list view's client area, so the list view's own
            ' location is added to place the text box in the parent's coordinates.
            DummyTextBox.Left = ReadListview.Location.X + LVHitInfo.SubItem.Bounds.X
            DummyTextBox.Width = LVHitInfo.SubItem.Bounds.Width
            DummyTextBox.Top = ReadListview.Location.Y + LVHitInfo.SubItem.Bounds.Y
            DummyTextBox.Height = LVHitInfo.SubItem.Bounds.Height
            DummyTextBox.BringToFront()
        Else
            DummyTextBox.Visible = False
            ReadListview.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Keeps the write-cycle field at 255 or below, which the configuration writers copy into the
    ''' structure as a decimal number.
    ''' </summary>
    Private Sub WriteCycle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WriteCycle.TextChanged
        Dim ByteData As UInt16 = 0

        If WriteCycle.Text.Length > 0 Then
            ' Val reads the leading decimal digits and stops at the first character it cannot use,
            ' so "300x" gives 300 and "abc" gives 0; an empty box is skipped by the length check.
            ByteData = Val(WriteCycle.Text)
            If ByteData > 255 Then
                ' Assigning the text raises TextChanged again with "255", which passes the check,
                ' so the handler does not loop.
                WriteCycle.Text = "255"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Validates the editor's text one hex digit at a time and commits the byte once two digits are
    ''' present. The row written is the list view's selected item, so a row must be selected when
    ''' the second digit arrives.
    ''' </summary>
    Private Sub DummyTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DummyTextBox.TextChanged
        Dim HexChr As String
        Dim ByteData As Byte
        Dim LVSelItem As ListViewItem

        HexChr = DummyTextBox.Text
        ' A first character that is not 0 to 9, A to F or a to f is replaced with "0". That
        ' assignment re-enters this handler, which then sees a valid one-character text and does
        ' nothing more.
        If DummyTextBox.Text.Length = 1 Then
            If Asc(HexChr.Chars(0)) >= Asc("0"c) And Asc(HexChr.Chars(0)) <= Asc("9"c) Then
            ElseIf Asc(HexChr.Chars(0)) >= Asc("A"c) And Asc(HexChr.Chars(0)) <= Asc("F"c) Then
            ElseIf Asc(HexChr.Chars(0)) >= Asc("a"c) And Asc(HexChr.Chars(0)) <= Asc("f"c) Then
            Else : DummyTextBox.Text = "0"
            End If
        End If
        HexChr = DummyTextBox.Text
        ' With two characters, each position is checked on its own and a bad character is replaced
        ' with '0' while the other is kept. For example, "z3" becomes "03" and "3z" becomes "30".
        If DummyTextBox.Text.Length = 2 Then
            If Asc(HexChr.Chars(0)) >= Asc("0"c) And Asc(HexChr.Chars(0)) <= Asc("9"c) Then
            ElseIf Asc(HexChr.Chars(0)) >= Asc("A"c) And Asc(HexChr.Chars(0)) <= Asc("F"c) Then
            ElseIf Asc(HexChr.Chars(0)) >= Asc("a"c) And Asc(HexChr.Chars(0)) <= Asc("f"c) Then
            Else : DummyTextBox.Text = "0" & HexChr.Chars(1)
            End If
            ' The text is read again so that the second check works on the text after any
            ' correction to the first character.
            HexChr = DummyTextBox.Text
            If Asc(HexChr.Chars(1)) >= Asc("0"c) And Asc(HexChr.Chars(1)) <= Asc("9"c) Then
            ElseIf Asc(HexChr.Chars(1)) >= Asc("A"c) And Asc(HexChr.Chars(1)) <= Asc("F"c) Then
            ElseIf Asc(HexChr.Chars(1)) >= Asc("a"c) And Asc(HexChr.Chars(1)) <= Asc("f"c) Then
            Else : DummyTextBox.Text = HexChr.Chars(0) & "0"
            End If
        End If

        ' Commits the edit: the two digits are parsed as hex and both display columns of the
        ' selected row are rewritten. For example, "3A" gives 58, shown as "00111010" and "3A".
        If DummyTextBox.Text.Length = 2 Then
            ByteData = Val("&H" & DummyTextBox.Text)
            LVSelItem = ReadListview.Items.Item(ReadListview.SelectedItems(0).Index)

            ' Convert.ToString in base 2 drops leading zeros, and PadLeft restores them so every
            ' byte shows eight digits; 5 becomes "00000101".
            LVSelItem.SubItems(1).Text = Convert.ToString(ByteData, 2).PadLeft(8, "0"c)
            LVSelItem.SubItems(2).Text = String.Format("{0:X2}", ByteData)
            ' Hiding the editor ends the edit. The next click on a byte cell clears the text
            ' before reopening it.
            DummyTextBox.Visible = False
        End If
        ' Widths are recalculated after every keystroke, so the columns fit their headers whether
        ' or not a value was committed.
        ReadListview.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)

    End Sub

    ''' <summary>
    ''' Enter after a single digit pads it with a leading zero. For example, "7" becomes "07", which
    ''' raises TextChanged with two characters and commits 0x07. Enter on an empty box or a
    ''' two-character box changes nothing.
    ''' </summary>
    Private Sub DummyTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DummyTextBox.KeyDown
        If e.KeyData = Keys.Return Then
            If DummyTextBox.Text.Length = 1 Then
                DummyTextBox.Text = "0" + DummyTextBox.Text
            End If
        End If
    End Sub

    '
    'スレーブ制御
    '
    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        ' Applies the selected supply and then puts the unit into SPI slave mode. UnitID is parsed
        ' with Val, so non-numeric text becomes unit 0.
        Dim RetCode As Integer

        'パワーコントロール
        If PowerCtrl() = False Then Exit Sub

        'SPI Slave Modeの設定
        RetCode = AxREXUSB61MK2.Usb61mk2SpiSlaveStart(Val(UnitID.Text))
        ' Any result other than RS_SUCCESS is shown with its numeric code, and the handler returns
        ' before the status label changes. Str puts a leading space before non-negative numbers.
        If RetCode <> RexUsb61mk2.RS_SUCCESS Then
            MsgData = "SPI Slave開始に失敗しました。(" & Str(RetCode) & ")"
            MsgBox(MsgData, MsgBoxStyle.OkOnly, "usb61mk2_spi_slave_start() Failure")
            Exit Sub
        End If
        ' The status label changes only when the call succeeds, so after a failure it still shows
        ' the previous state.
        Msg.Text = "動作中"
    End Sub

    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        ' Mirrors btnStart_Click: it applies the supply first, then leaves slave mode, and updates
        ' the status label only on success.
        Dim RetCode As Integer

        'パワーコントロール
        If PowerCtrl() = False Then Exit Sub


        'SPI Slave Modeの解除
        RetCode = AxREXUSB61MK2.Usb61mk2SpiSlaveEnd(Val(UnitID.Text))
        If RetCode <> RexUsb61mk2.RS_SUCCESS Then
            MsgData = "SPI Slave停止に失敗しました。(" & Str(RetCode) & ")"
            MsgBox(MsgData, MsgBoxStyle.OkOnly, "usb61mk2_spi_slave_end() Failure")
            Exit Sub
        End If
        Msg.Text = "停止中"
    End Sub


    '
    'スレーブデータ
    '
    Private Sub btnReadData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadData.Click
        ' Reads Length bytes of slave data starting at Offset on the chosen channel and lists them
        ' one per row as index, binary and hex.
        Dim RetCode As Integer
        Dim Channel As Byte
        Dim Offset As UInt16
        Dim Length As UInt16
        Dim i As UInt16
        Dim ReadData() As Byte 'データ読込

        'パワーコントロール
        If PowerCtrl() = False Then Exit Sub

        'データリードバッファをクリア
        Offset = Val("&H" & Me.Offset.Text)
        Length = Val("&H" & DataLength.Text)
        ' ReDim takes the upper bound, so the buffer holds Length + 1 bytes. Offset and
        ' length are read as hex, so the default length "10" means 16 bytes.
        ReDim ReadData(Length)

        ' The list is cleared before the device call, so a failed read leaves it empty, and
        ' btnWriteData_Click then refuses to write until a read succeeds.
        ReadListview.Items.Clear()

        ' CH0 selects channel 0. Any other radio state, including neither checked, selects channel
        ' 1.
        If CH0.Checked = True Then
            Channel = 0
        Else
            Channel = 1
        End If

        'データの読み込み（スレーブデータ）
        RetCode = AxREXUSB61MK2.Usb61mk2SpiReadSlaveData(Val(UnitID.Text), Channel, Offset, Length, ReadData)
        ' ReadData is passed as the destination, and the loop below reads only its first Length
        ' entries.
        If RetCode <> RexUsb61mk2.RS_SUCCESS Then
            MsgData = "SPI Slave Data Readに失敗しました。(" & Str(RetCode) & ")"
            MsgBox(MsgData, MsgBoxStyle.OkOnly, "usb61mk2_spi_read_slave_data() Failure")
            Exit Sub
        End If

        'データリストビューへ書き込み
        For i = 0 To Length - 1
            ' The first column shows the row index in eight hex digits, counting from 0 rather
            ' than from Offset. With Offset "100" and length "2", the rows are labeled 00000000
            ' and 00000001 and hold ReadData(0) and ReadData(1). Items.Item(i) finds each new row
            ' because the list was cleared and rows are added in order.
            ReadListview.Items.Add(String.Format("{0:X8}", i))
            ReadListview.Items.Item(i).SubItems.Add(Convert.ToString(ReadData(i), 2).PadLeft(8, "0"c))
            ReadListview.Items.Item(i).SubItems.Add(String.Format("{0:X2}", ReadData(i)))
        Next i

    End Sub

    ''' <summary>
    ''' Gathers Length bytes from the list view's hex column and writes them to slave data at Offset
    ''' on the chosen channel. Offset and length are read again from the text boxes, so they can
    ''' differ from those of the read that filled the list.
    ''' </summary>
    Private Sub btnWriteData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWriteData.Click
        Dim RetCode As Integer
        Dim LVSelItem As ListViewItem
        Dim Channel As Byte
        Dim Offset As UInt16
        Dim Length As UInt16
        Dim i As UInt16
        Dim WriteData() As Byte 'データ書込

        'パワーコントロール
        If PowerCtrl() = False Then Exit Sub

        'データライトバッファを確保
        Offset = Val("&H" & Me.Offset.Text)
        Length = Val("&H" & DataLength.Text)
        ReDim WriteData(Length)
        ' Stops with a message when the list has fewer rows than the requested length, since rows
        ' 0 to Length - 1 are read unconditionally below.
        If ReadListview.Items.Count < Length Then
            MsgBox("データ長が読込データの行数を越えています。" & vbCrLf & "先にデータを読み込んでください。", MsgBoxStyle.OkOnly, "データ長入力エラー")
            Exit Sub
        End If

        'データライトバッファへの書込み
        For i = 0 To Length - 1
            ' The list view must already hold at least Length rows, as a read with the same
            ' length leaves it. Each byte comes from the row's hex column.
            LVSelItem = ReadListview.Items.Item(i)
            ' The hex column always holds two hex digits, whether written by the read loop or by
            ' the inline editor, so Val with the "&H" prefix yields a value from 0 to 255.
            WriteData(i) = Val("&H" & LVSelItem.SubItems.Item(2).Text)

        Next i

        If CH0.Checked = True Then
            Channel = 0
        Else
            Channel = 1
        End If

        'データの書き込み（スレーブデータ）
        RetCode = AxREXUSB61MK2.Usb61mk2SpiWriteSlaveData(Val(UnitID.Text), Channel, Offset, Length, WriteData)
        ' A failed write is reported with its code. On success no message appears and the list
        ' view is left as it is.
        If RetCode <> RexUsb61mk2.RS_SUCCESS Then
            MsgData = "SPI Slave Data Writeに失敗しました。(" & Str(RetCode) & ")"
            MsgBox(MsgData, MsgBoxStyle.OkOnly, "usb61mk2_spi_write_slave_data() Failure")
            Exit Sub
        End If

    End Sub

    '
    'スレーブコンフィグ
    '
    Private Sub btnReadConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadConfig.Click
        ' Reads the chosen channel's configuration as raw bytes, rebuilds the structure from them
        ' through an unmanaged buffer, and pushes each field into its combo box or text box.
        Dim RetCode As Integer
        Dim Channel As Byte
        Dim udtSpiSlaveInfo As RexUsb61mk2.RS_SPI_SLAVE_INFO
        Dim StructSIZ As UInt16
        Dim ptr As IntPtr
        Dim ReadConfig() As Byte 'コンフィグ読込

        'パワーコントロール
        If PowerCtrl() = False Then Exit Sub

        If CH0.Checked = True Then
            Channel = 0
        Else
            Channel = 1
        End If


        'あらかじめデータ用バッファを確保しておく
        StructSIZ = Marshal.SizeOf(udtSpiSlaveInfo)
        'データ読み込み用バッファとしてポインタをallocする
        ptr = Marshal.AllocHGlobal(StructSIZ)
        ' ReDim takes the upper bound, so the array has StructSIZ + 1 elements; only the first
        ' StructSIZ bytes are copied into the structure.
        ReDim ReadConfig(StructSIZ)

        'コンフィグの読み込み（スレーブコンフィグ）
        RetCode = AxREXUSB61MK2.Usb61mk2SpiReadSlaveConfig(Val(UnitID.Text), Channel, ReadConfig)
        If RetCode <> RexUsb61mk2.RS_SUCCESS Then
            MsgData = "SPI Slave Config Readに失敗しました。(" & Str(RetCode) & ")"
            MsgBox(MsgData, MsgBoxStyle.OkOnly, "usb61mk2_spi_read_slave_config() Failure")
            ' The unmanaged buffer is freed on this early exit as well as after the copy below, so
            ' each path frees it exactly once.
            Marshal.FreeHGlobal(ptr)
            Exit Sub
        End If

        '読み込んだデータをポインタの領域へコピーする
        Marshal.Copy(ReadConfig, 0, ptr, StructSIZ)
        '構造体へ変換する
        udtSpiSlaveInfo = Marshal.PtrToStructure(ptr, GetType(RexUsb61mk2.RS_SPI_SLAVE_INFO))
        ' PtrToStructure produces a managed copy of the structure, so the buffer can be freed
        ' before the fields are used.
        Marshal.FreeHGlobal(ptr)

        ' Values outside the table leave the combo selection as it was. The same pairs appear in
        ' reverse in btnWriteConfig_Click and btnWriteConfigFile_Click, and all of them must
        ' change together.
        If udtSpiSlaveInfo.Ring = &H0 Then
            cmbRing.SelectedIndex = 0
        ElseIf udtSpiSlaveInfo.Ring = &H40 Then
            cmbRing.SelectedIndex = 1
        End If
        If udtSpiSlaveInfo.Ringp = &H0 Then
            cmbRingp.SelectedIndex = 0
        ElseIf udtSpiSlaveInfo.Ringp = &H20 Then
            cmbRingp.SelectedIndex = 1
        End If

        If udtSpiSlaveInfo.EN = &H0 Then
            cmbEN.SelectedIndex = 0
        ElseIf udtSpiSlaveInfo.EN = &H80 Then
            cmbEN.SelectedIndex = 1
        End If
        ' PageSize is used directly as the combo index, matching the write side, which stores
        ' SelectedIndex.
        cmbPageSize.SelectedIndex = udtSpiSlaveInfo.PageSize

        ' WriteCycle, EraseTime and DummyCycle are shown in decimal and the code fields in two hex
        ' digits. These match how the write handlers parse them back: plain Val for the decimal
        ' fields and Val with "&H" for the others.
        WriteCycle.Text = String.Format("{0:D}", udtSpiSlaveInfo.WriteCycle)
        READ.Text = String.Format("{0:X2}", udtSpiSlaveInfo.ReadCode)
        WRITE.Text = String.Format("{0:X2}", udtSpiSlaveInfo.WriteCode)
        WREN.Text = String.Format("{0:X2}", udtSpiSlaveInfo.WriteEnabelCode)
        WRDI.Text = String.Format("{0:X2}", udtSpiSlaveInfo.WriteDisabelCode)
        RDSR.Text = String.Format("{0:X2}", udtSpiSlaveInfo.ReadStatusReg)
        WRSR.Text = String.Format("{0:X2}", udtSpiSlaveInfo.WriteStatusReg)
        PE.Text = String.Format("{0:X2}", udtSpiSlaveInfo.PE)
        CE.Text = String.Format("{0:X2}", udtSpiSlaveInfo.CE)
        DOR.Text = String.Format("{0:X2}", udtSpiSlaveInfo.DOR)
        QOR.Text = String.Format("{0:X2}", udtSpiSlaveInfo.QOR)
        DFOR.Text = String.Format("{0:X2}", udtSpiSlaveInfo.DFOR)
        QFOR.Text = String.Format("{0:X2}", udtSpiSlaveInfo.QFOR)
        DPP.Text = String.Format("{0:X2}", udtSpiSlaveInfo.DPP)
        QPP.Text = String.Format("{0:X2}", udtSpiSlaveInfo.QPP)
        DFPP.Text = String.Format("{0:X2}", udtSpiSlaveInfo.DFPP)
        QFPP.Text = String.Format("{0:X2}", udtSpiSlaveInfo.QFPP)

        ' Zero selects index 0, and any other EraseValue selects index 1.
        If udtSpiSlaveInfo.EraseValue = 0 Then
            cmbEraseValue.SelectedIndex = 0
        Else
            cmbEraseValue.SelectedIndex = 1
        End If
        EraseTime.Text = String.Format("{0:D}", udtSpiSlaveInfo.EraseTime)
        DummyCycle.Text = String.Format("{0:D}", udtSpiSlaveInfo.DummyCycle)

        ' SubAdrsSize 1 to 4 selects index 0 to 3. Any other size leaves the selection unchanged.
        If udtSpiSlaveInfo.SubAdrsSize = 1 Then
            cmbSubAdrsCount.SelectedIndex = 0
        ElseIf udtSpiSlaveInfo.SubAdrsSize = 2 Then
            cmbSubAdrsCount.SelectedIndex = 1
        ElseIf udtSpiSlaveInfo.SubAdrsSize = 3 Then
            cmbSubAdrsCount.SelectedIndex = 2
        ElseIf udtSpiSlaveInfo.SubAdrsSize = 4 Then
            cmbSubAdrsCount.SelectedIndex = 3
        End If

        ' This is the reverse of the non-monotonic table used when writing: &H10 gives index 0,
        ' &H00 index 1, &H30 index 2 and &H20 index 3.
        If udtSpiSlaveInfo.SampTiming = &H10 Then
            cmbSampTiming.SelectedIndex = 0
        ElseIf udtSpiSlaveInfo.SampTiming = &H0 Then
            cmbSampTiming.SelectedIndex = 1
        ElseIf udtSpiSlaveInfo.SampTiming = &H30 Then
            cmbSampTiming.SelectedIndex = 2
        ElseIf udtSpiSlaveInfo.SampTiming = &H20 Then
            cmbSampTiming.SelectedIndex = 3
        End If

        If udtSpiSlaveInfo.FB = &H0 Then
            cmbFB.SelectedIndex = 0
        ElseIf udtSpiSlaveInfo.FB = &H40 Then
            cmbFB.SelectedIndex = 1
        End If

        ' BitWidth &H00, &H40 and &H80 select indexes 0, 1 and 2.
        If udtSpiSlaveInfo.BitWidth = &H0 Then
            cmbBitWidth.SelectedIndex = 0
        ElseIf udtSpiSlaveInfo.BitWidth = &H40 Then
            cmbBitWidth.SelectedIndex = 1
        ElseIf udtSpiSlaveInfo.BitWidth = &H80 Then
            cmbBitWidth.SelectedIndex = 2
        End If

        If udtSpiSlaveInfo.SS_A = &H0 Then
            cmbSS_A.SelectedIndex = 0
        ElseIf udtSpiSlaveInfo.SS_A = &H80 Then
            cmbSS_A.SelectedIndex = 1
        End If

        ' Each of these four combos pairs index 0 with zero and index 1 with one fixed value:
        ' &H01, &H02, &H80 and &H04 in that order.
        If udtSpiSlaveInfo.WIP = &H0 Then
            cmbWIP.SelectedIndex = 0
        ElseIf udtSpiSlaveInfo.WIP = &H1 Then
            cmbWIP.SelectedIndex = 1
        End If
        If udtSpiSlaveInfo.WEL = &H0 Then
            cmbWEL.SelectedIndex = 0
        ElseIf udtSpiSlaveInfo.WEL = &H2 Then
            cmbWEL.SelectedIndex = 1
        End If
        If udtSpiSlaveInfo.WPEN = &H0 Then
            cmbWPEN.SelectedIndex = 0
        ElseIf udtSpiSlaveInfo.WPEN = &H80 Then
            cmbWPEN.SelectedIndex = 1
        End If
        If udtSpiSlaveInfo.ST = &H0 Then
            cmbST.SelectedIndex = 0
        ElseIf udtSpiSlaveInfo.ST = &H4 Then
            cmbST.SelectedIndex = 1
        End If

    End Sub

    ''' <summary>
    ''' Builds a configuration structure from the form's controls, marshals it into a byte array,
    ''' and sends the array to the chosen channel. The field tables match btnWriteConfigFile_Click,
    ''' so the device and a saved file receive the same byte image.
    ''' </summary>
    Private Sub btnWriteConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWriteConfig.Click
        Dim RetCode As Integer
        Dim udtSpiSlaveInfo As RexUsb61mk2.RS_SPI_SLAVE_INFO
        Dim WriteConfig() As Byte 'コンフィグ書込
        Dim StructSIZ As UInt16
        Dim ptr As IntPtr
        Dim Channel As Byte

        'パワーコントロール
        If PowerCtrl() = False Then Exit Sub

        If CH0.Checked = True Then
            Channel = 0
        Else
            Channel = 1
        End If
        ' The channel is stored inside the structure and is also passed as its own argument to the
        ' write call.
        udtSpiSlaveInfo.Channel = Channel


        If cmbRing.SelectedIndex = 0 Then
            udtSpiSlaveInfo.Ring = &H0
        ElseIf cmbRing.SelectedIndex = 1 Then
            udtSpiSlaveInfo.Ring = &H40
        End If

        If cmbRingp.SelectedIndex = 0 Then
            udtSpiSlaveInfo.Ringp = &H0
        ElseIf cmbRingp.SelectedIndex = 1 Then
            udtSpiSlaveInfo.Ringp = &H20
        End If
        If cmbEN.SelectedIndex = 0 Then
            udtSpiSlaveInfo.EN = &H0
        ElseIf cmbEN.SelectedIndex = 1 Then
            udtSpiSlaveInfo.EN = &H80
        End If
        ' The page size index 0 to 8 is stored unchanged, as the read side expects.
        udtSpiSlaveInfo.PageSize = cmbPageSize.SelectedIndex

        ' WriteCycle is parsed as decimal and is at most 255 after the text-box clamp. The code
        ' fields below are parsed as hex, and empty text gives 0.
        udtSpiSlaveInfo.WriteCycle = Val(WriteCycle.Text)
        udtSpiSlaveInfo.ReadCode = Val("&H" & READ.Text)
        udtSpiSlaveInfo.WriteCode = Val("&H" & WRITE.Text)
        udtSpiSlaveInfo.WriteEnabelCode = Val("&H" & WREN.Text)
        udtSpiSlaveInfo.WriteDisabelCode = Val("&H" & WRDI.Text)
        udtSpiSlaveInfo.ReadStatusReg = Val("&H" & RDSR.Text)
        udtSpiSlaveInfo.WriteStatusReg = Val("&H" & WRSR.Text)
        udtSpiSlaveInfo.PE = Val("&H" & PE.Text)
        udtSpiSlaveInfo.CE = Val("&H" & CE.Text)
        udtSpiSlaveInfo.DOR = Val("&H" & DOR.Text)
        udtSpiSlaveInfo.QOR = Val("&H" & QOR.Text)
        udtSpiSlaveInfo.DFOR = Val("&H" & DFOR.Text)
        udtSpiSlaveInfo.QFOR = Val("&H" & QFOR.Text)
        udtSpiSlaveInfo.DPP = Val("&H" & DPP.Text)
        udtSpiSlaveInfo.QPP = Val("&H" & QPP.Text)
        udtSpiSlaveInfo.DFPP = Val("&H" & DFPP.Text)
        udtSpiSlaveInfo.QFPP = Val("&H" & QFPP.Text)

        ' Index 0 stores 0, and any other index stores 1.
        If cmbEraseValue.SelectedIndex = 0 Then
            udtSpiSlaveInfo.EraseValue = 0
        Else
            udtSpiSlaveInfo.EraseValue = 1
        End If
        udtSpiSlaveInfo.EraseTime = Val(EraseTime.Text)
        udtSpiSlaveInfo.DummyCycle = Val(DummyCycle.Text)

        ' Each index 0 to 3 stores SubAdrsSize index plus one; with the default index 1 the size
        ' is 2.
        If cmbSubAdrsCount.SelectedIndex = 0 Then
            udtSpiSlaveInfo.SubAdrsSize = 1
        ElseIf cmbSubAdrsCount.SelectedIndex = 1 Then
            udtSpiSlaveInfo.SubAdrsSize = 2
        ElseIf cmbSubAdrsCount.SelectedIndex = 2 Then
            udtSpiSlaveInfo.SubAdrsSize = 3
        ElseIf cmbSubAdrsCount.SelectedIndex = 3 Then
            udtSpiSlaveInfo.SubAdrsSize = 4
        End If

        ' The same non-monotonic table that the read handlers reverse: index 0 gives &H10, 1 gives
        ' &H00, 2 gives &H30 and 3 gives &H20.
        If cmbSampTiming.SelectedIndex = 0 Then
            udtSpiSlaveInfo.SampTiming = &H10
        ElseIf cmbSampTiming.SelectedIndex = 1 Then
            udtSpiSlaveInfo.SampTiming = &H0
        ElseIf cmbSampTiming.SelectedIndex = 2 Then
            udtSpiSlaveInfo.SampTiming = &H30
        ElseIf cmbSampTiming.SelectedIndex = 3 Then
            udtSpiSlaveInfo.SampTiming = &H20
        End If

        If cmbFB.SelectedIndex = 0 Then
            udtSpiSlaveInfo.FB = &H0
        ElseIf cmbFB.SelectedIndex = 1 Then
            udtSpiSlaveInfo.FB = &H40
        End If

        If cmbBitWidth.SelectedIndex = 0 Then
            udtSpiSlaveInfo.BitWidth = &H0
        ElseIf cmbBitWidth.SelectedIndex = 1 Then
            udtSpiSlaveInfo.BitWidth = &H40
        ElseIf cmbBitWidth.SelectedIndex = 2 Then
            udtSpiSlaveInfo.BitWidth = &H80
        End If

        If cmbSS_A.SelectedIndex = 0 Then
            udtSpiSlaveInfo.SS_A = &H0
        ElseIf cmbSS_A.SelectedIndex = 1 Then
            udtSpiSlaveInfo.SS_A = &H80
        End If

        If cmbWIP.SelectedIndex = 0 Then
            udtSpiSlaveInfo.WIP = &H0
        ElseIf cmbWIP.SelectedIndex = 1 Then
            udtSpiSlaveInfo.WIP = &H1
        End If
        If cmbWEL.SelectedIndex = 0 Then
            udtSpiSlaveInfo.WEL = &H0
        ElseIf cmbWEL.SelectedIndex = 1 Then
            udtSpiSlaveInfo.WEL = &H2
        End If
        If cmbWPEN.SelectedIndex = 0 Then
            udtSpiSlaveInfo.WPEN = &H0
        ElseIf cmbWPEN.SelectedIndex = 1 Then
            udtSpiSlaveInfo.WPEN = &H80
        End If
        If cmbST.SelectedIndex = 0 Then
            udtSpiSlaveInfo.ST = &H0
        ElseIf cmbST.SelectedIndex = 1 Then
            udtSpiSlaveInfo.ST = &H4
        End If
        ' These two fields have no control on the form and are always sent as zero.
        udtSpiSlaveInfo.MemoryAddress = &H0
        udtSpiSlaveInfo.MemoryAddressMask = &H0

        'データ書き込み用のバッファを確保しておく
        StructSIZ = Marshal.SizeOf(udtSpiSlaveInfo)
        ' The structure is converted to bytes by way of an unmanaged buffer: StructureToPtr fills
        ' it and Marshal.Copy moves the bytes into the managed array.
        ptr = Marshal.AllocHGlobal(StructSIZ)
        ' The array has StructSIZ + 1 elements because ReDim takes an upper bound, and the whole
        ' array is passed to the write call.
        ReDim WriteConfig(StructSIZ)
        'データ書き込み用バッファのポインタptrへ構造体のデータをコピーする
        Marshal.StructureToPtr(udtSpiSlaveInfo, ptr, False)
        'コピーされたバッファを送信用の配列にコピーする
        Marshal.Copy(ptr, WriteConfig, 0, StructSIZ)
        ' The buffer is freed once its bytes have been copied, before the device call, so a failed
        ' write does not need to free it.
        Marshal.FreeHGlobal(ptr)

        'コンフィグの書き込み（スレーブコンフィグ）
        RetCode = AxREXUSB61MK2.Usb61mk2SpiWriteSlaveConfig(Val(UnitID.Text), Channel, WriteConfig)
        If RetCode <> RexUsb61mk2.RS_SUCCESS Then
            MsgData = "SPI Slave Config Writeに失敗しました。(" & Str(RetCode) & ")"
            MsgBox(MsgData, MsgBoxStyle.OkOnly, "usb61mk2_spi_write_slave_config() Failure")
            Exit Sub
        End If

    End Sub

    '
    'スレーブステータス
    '
    Private Sub btnReadStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadStatus.Click
        ' One call returns two bytes for each channel. Only the pair for the channel chosen by CH0
        ' is shown.
        Dim RetCode As Integer
        Dim InstructionCh0 As Byte
        Dim InstructionCh1 As Byte
        Dim RegisterCh0 As Byte
        Dim RegisterCh1 As Byte

        'パワーコントロール
        If PowerCtrl() = False Then Exit Sub

        'スレーブのステータス読込
        RetCode = AxREXUSB61MK2.Usb61mk2SpiReadSlaveStatus(Val(UnitID.Text), InstructionCh0, RegisterCh0, InstructionCh1, RegisterCh1)
        If RetCode <> RexUsb61mk2.RS_SUCCESS Then
            MsgData = "SPI Slave Status Readに失敗しました。(" & Str(RetCode) & ")"
            MsgBox(MsgData, MsgBoxStyle.OkOnly, "usb61mk2_spi_read_slave_status() Failure")
            Exit Sub
        End If

        ' Both values are shown as two hex digits. Reg.Text is also the input that
        ' btnWriteStatus_Click parses.
        If CH0.Checked = True Then
            Inst.Text = String.Format("{0:X2}", InstructionCh0)
            Reg.Text = String.Format("{0:X2}", RegisterCh0)
        Else
            Inst.Text = String.Format("{0:X2}", InstructionCh1)
            Reg.Text = String.Format("{0:X2}", RegisterCh1)
        End If

    End Sub

    Private Sub btnWriteStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWriteStatus.Click
        ' Sends flag and register bytes for both channels in one call, and only the chosen channel
        ' carries data.
        Dim RetCode As Integer
        Dim st_ch0 As Byte
        Dim st_ch1 As Byte
        Dim rg_ch0 As Byte
        Dim rg_ch1 As Byte

        'パワーコントロール
        If PowerCtrl() = False Then Exit Sub

        If CH0.Checked = True Then
            ' The chosen channel gets flag 1 and the hex value from Reg.Text. The other channel
            ' gets 0 for both.
            st_ch0 = 1
            st_ch1 = 0
            rg_ch0 = Val("&H" & Reg.Text)
            rg_ch1 = 0
        Else
            st_ch0 = 0
            st_ch1 = 1
            rg_ch0 = 0
            rg_ch1 = Val("&H" & Reg.Text)
        End If

        'スレーブのステータス書込
        RetCode = AxREXUSB61MK2.Usb61mk2SpiWriteSlaveStatus(Val(UnitID.Text), st_ch0, rg_ch0, st_ch1, rg_ch1)
        If RetCode <> RexUsb61mk2.RS_SUCCESS Then
            MsgData = "SPI Slave Status Writeに失敗しました。(" & Str(RetCode) & ")"
            MsgBox(MsgData, MsgBoxStyle.OkOnly, "usb61mk2_spi_write_slave_status() Failure")
            Exit Sub
        End If
    End Sub

    '
    ' ターゲットのモードチェンジ
    '
    Private Function ChangeDevMode(ByVal fDevMode As Integer)
        ' Returns True only when both device calls succeed. Each failure shows its own message and
        ' returns False, which btnSetID_Click uses to keep the device buttons disabled.
        Dim fRet As Object
        Dim RetCode As Integer

        fRet = False

        ' The mode is set to 0 first, and ModeChange is tried only when that succeeds, so a
        ' failure at the first step stops the second.
        RetCode = AxREXUSB61MK2.Usb61mk2SetMode(Val(UnitID.Text), 0)
        If RetCode <> RexUsb61mk2.RS_SUCCESS Then
            MsgData = "実行モードの変更に失敗しました。(" & Str(RetCode) & ")"
            MsgBox(MsgData, MsgBoxStyle.OkOnly, "usb61mk2_set_mode() Failure")
        Else
            RetCode = AxREXUSB61MK2.Usb61mk2ModeChange(Val(UnitID.Text), fDevMode)
            If RetCode <> RexUsb61mk2.RS_SUCCESS Then
                MsgData = "動作モードの変更に失敗しました。(" & Str(RetCode) & ")"
                MsgBox(MsgData, MsgBoxStyle.OkOnly, "usb61mk2_mode_change() Failure")
            Else
                fRet = True
            End If
        End If

        Return fRet
    End Function

    '
    ' 電源制御
    '
    Private Function PowerCtrl()
        ' Sends the supply code for cmbPower's selection to the unit and returns True on success.
        ' Every device handler calls it first and stops when it returns False, so the chosen
        ' voltage is applied again before each operation.
        Dim RetCode As Integer
        Dim Ret As Object
        Dim SubPower As Integer

        Ret = False

        '  電源制御の取得
        ' Combo index maps to supply code as follows: none gives 0, 1.8V gives 3, 2.5V gives 5,
        ' 3.3V gives 7 and 5.0V gives 9. An index outside 0 to 4 leaves SubPower at 0.
        Select Case cmbPower.SelectedIndex
            Case 0 : SubPower = 0
            Case 1 : SubPower = 3
            Case 2 : SubPower = 5
            Case 3 : SubPower = 7
            Case 4 : SubPower = 9
        End Select

        ' パワーコントロールによるターゲットへの電源供給
        RetCode = AxREXUSB61MK2.Usb61mk2PowerControl(Val(UnitID.Text), SubPower)
        ' A failure shows the code in a message box and leaves Ret False, so the calling handler
        ' returns without touching the device further.
        If RetCode <> RexUsb61mk2.RS_SUCCESS Then
            MsgData = "ターゲットの電源制御に失敗しました。(" & Str(RetCode) & ")"
            MsgBox(MsgData, MsgBoxStyle.OkOnly, "usb61mk2_power_control() Failure")
        Else
            Ret = True
        End If

        ' Returned as Object holding a Boolean, and callers compare it with False.
        Return Ret

    End Function

    '
    ' コンフィグ読込
    '
    Private Sub btnReadConfigFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadConfigFile.Click
        ' Loads a .dat file holding the raw byte image of RS_SPI_SLAVE_INFO and fills the controls
        ' from it, the same way btnReadConfig_Click does. It also sets the channel radio buttons
        ' from the stored Channel.
        Dim udtSpiSlaveInfo As RexUsb61mk2.RS_SPI_SLAVE_INFO
        Dim StructSIZ As Integer
        Dim ptr As IntPtr
        Dim ReadFile() As Byte 'コンフィグ読込
        Dim stream As System.IO.Stream

        'あらかじめデータ用バッファを確保しておく
        StructSIZ = Marshal.SizeOf(udtSpiSlaveInfo)
        'データ読み込み用バッファとしてポインタをallocする
        ptr = Marshal.AllocHGlobal(StructSIZ)
        ' The array has StructSIZ + 1 elements, and only StructSIZ bytes are read and copied.
        ReDim ReadFile(StructSIZ)

        '設定用ファイル読み込みタブの生成
        OpenFileDialog.Filter = "Dat files{*.dat}|*.dat"
        OpenFileDialog.InitialDirectory = Application.StartupPath
        ' Cancelling frees the unmanaged buffer before returning. The check on the stream below
        ' does the same.
        If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Marshal.FreeHGlobal(ptr) : Exit Sub
        'OpenFileStream
        stream = OpenFileDialog.OpenFile()
        If stream Is Nothing Then Marshal.FreeHGlobal(ptr) : Exit Sub
        'Fileの読み込み
        stream.Read(ReadFile, 0, StructSIZ)

        '構造体への移し替え
        Marshal.Copy(ReadFile, 0, ptr, StructSIZ)
        ' The file is expected to hold the layout written by btnWriteConfigFile_Click: StructSIZ
        ' bytes marshaled from the same structure type.
        udtSpiSlaveInfo = Marshal.PtrToStructure(ptr, GetType(RexUsb61mk2.RS_SPI_SLAVE_INFO))
        Marshal.FreeHGlobal(ptr)

        If udtSpiSlaveInfo.Ring = &H0 Then
            cmbRing.SelectedIndex = 0
        ElseIf udtSpiSlaveInfo.Ring = &H40 Then
            cmbRing.SelectedIndex = 1
        End If
        If udtSpiSlaveInfo.Ringp = &H0 Then
            cmbRingp.SelectedIndex = 0
        ElseIf udtSpiSlaveInfo.Ringp = &H20 Then
            cmbRingp.SelectedIndex = 1
        End If

        If udtSpiSlaveInfo.EN = &H0 Then
            cmbEN.SelectedIndex = 0
        ElseIf udtSpiSlaveInfo.EN = &H80 Then
            cmbEN.SelectedIndex = 1
        End If
        cmbPageSize.SelectedIndex = udtSpiSlaveInfo.PageSize

        WriteCycle.Text = String.Format("{0:D}", udtSpiSlaveInfo.WriteCycle)
        READ.Text = String.Format("{0:X2}", udtSpiSlaveInfo.ReadCode)
        WRITE.Text = String.Format("{0:X2}", udtSpiSlaveInfo.WriteCode)
        WREN.Text = String.Format("{0:X2}", udtSpiSlaveInfo.WriteEnabelCode)
        WRDI.Text = String.Format("{0:X2}", udtSpiSlaveInfo.WriteDisabelCode)
        RDSR.Text = String.Format("{0:X2}", udtSpiSlaveInfo.ReadStatusReg)
        WRSR.Text = String.Format("{0:X2}", udtSpiSlaveInfo.WriteStatusReg)
        PE.Text = String.Format("{0:X2}", udtSpiSlaveInfo.PE)
        CE.Text = String.Format("{0:X2}", udtSpiSlaveInfo.CE)
        DOR.Text = String.Format("{0:X2}", udtSpiSlaveInfo.DOR)
        QOR.Text = String.Format("{0:X2}", udtSpiSlaveInfo.QOR)
        DFOR.Text = String.Format("{0:X2}", udtSpiSlaveInfo.DFOR)
        QFOR.Text = String.Format("{0:X2}", udtSpiSlaveInfo.QFOR)
        DPP.Text = String.Format("{0:X2}", udtSpiSlaveInfo.DPP)
        QPP.Text = String.Format("{0:X2}", udtSpiSlaveInfo.QPP)
        DFPP.Text = String.Format("{0:X2}", udtSpiSlaveInfo.DFPP)
        QFPP.Text = String.Format("{0:X2}", udtSpiSlaveInfo.QFPP)

        If udtSpiSlaveInfo.EraseValue = 0 Then
            cmbEraseValue.SelectedIndex = 0
        Else
            cmbEraseValue.SelectedIndex = 1
        End If
        EraseTime.Text = String.Format("{0:D}", udtSpiSlaveInfo.EraseTime)
        DummyCycle.Text = String.Format("{0:D}", udtSpiSlaveInfo.DummyCycle)

        If udtSpiSlaveInfo.SubAdrsSize = 1 Then
            cmbSubAdrsCount.SelectedIndex = 0
        ElseIf udtSpiSlaveInfo.SubAdrsSize = 2 Then
            cmbSubAdrsCount.SelectedIndex = 1
        ElseIf udtSpiSlaveInfo.SubAdrsSize = 3 Then
            cmbSubAdrsCount.SelectedIndex = 2
        ElseIf udtSpiSlaveInfo.SubAdrsSize = 4 Then
            cmbSubAdrsCount.SelectedIndex = 3
        End If

        If udtSpiSlaveInfo.SampTiming = &H10 Then
            cmbSampTiming.SelectedIndex = 0
        ElseIf udtSpiSlaveInfo.SampTiming = &H0 Then
            cmbSampTiming.SelectedIndex = 1
        ElseIf udtSpiSlaveInfo.SampTiming = &H30 Then
            cmbSampTiming.SelectedIndex = 2
        ElseIf udtSpiSlaveInfo.SampTiming = &H20 Then
            cmbSampTiming.SelectedIndex = 3
        End If

        If udtSpiSlaveInfo.FB = &H0 Then
            cmbFB.SelectedIndex = 0
        ElseIf udtSpiSlaveInfo.FB = &H40 Then
            cmbFB.SelectedIndex = 1
        End If

        If udtSpiSlaveInfo.BitWidth = &H0 Then
            cmbBitWidth.SelectedIndex = 0
        ElseIf udtSpiSlaveInfo.BitWidth = &H40 Then
            cmbBitWidth.SelectedIndex = 1
        ElseIf udtSpiSlaveInfo.BitWidth = &H80 Then
            cmbBitWidth.SelectedIndex = 2
        End If

        If udtSpiSlaveInfo.SS_A = &H0 Then
            cmbSS_A.SelectedIndex = 0
        ElseIf udtSpiSlaveInfo.SS_A = &H80 Then
            cmbSS_A.SelectedIndex = 1
        End If

        If udtSpiSlaveInfo.WIP = &H0 Then
            cmbWIP.SelectedIndex = 0
        ElseIf udtSpiSlaveInfo.WIP = &H1 Then
            cmbWIP.SelectedIndex = 1
        End If
        If udtSpiSlaveInfo.WEL = &H0 Then
            cmbWEL.SelectedIndex = 0
        ElseIf udtSpiSlaveInfo.WEL = &H2 Then
            cmbWEL.SelectedIndex = 1
        End If
        If udtSpiSlaveInfo.WPEN = &H0 Then
            cmbWPEN.SelectedIndex = 0
        ElseIf udtSpiSlaveInfo.WPEN = &H80 Then
            cmbWPEN.SelectedIndex = 1
        End If
        If udtSpiSlaveInfo.ST = &H0 Then
            cmbST.SelectedIndex = 0
        ElseIf udtSpiSlaveInfo.ST = &H4 Then
            cmbST.SelectedIndex = 1
        End If

        ' Channel 0 selects CH0, and any other stored value selects CH1. Reading from the device
        ' does not change these buttons.
        If udtSpiSlaveInfo.Channel = 0 Then
            CH0.Checked = True
            CH1.Checked = False
        Else
            CH0.Checked = False
            CH1.Checked = True
        End If

        ' The stream is closed only here, after all the controls have been filled.
        stream.Close()
    End Sub

    '
    ' コンフィグ書込
    '
    Private Sub btnWriteConfigFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWriteConfigFile.Click
        ' Saves the current controls as the raw byte image of RS_SPI_SLAVE_INFO, using the same
        ' field tables as btnWriteConfig_Click, so btnReadConfigFile_Click can restore them.
        Dim Channel As Byte
        Dim udtSpiSlaveInfo As RexUsb61mk2.RS_SPI_SLAVE_INFO
        Dim StructSIZ As Integer
        Dim ptr As IntPtr
        Dim WriteFile() As Byte 'コンフィグ書込
        Dim stream As System.IO.Stream


        'あらかじめデータ用バッファを確保しておく
        StructSIZ = Marshal.SizeOf(udtSpiSlaveInfo)
        'データ書き込み用バッファとしてポインタをallocする
        ptr = Marshal.AllocHGlobal(StructSIZ)
        ReDim WriteFile(StructSIZ)


        '設定用ファイル書込タブの生成
        SaveFileDialog.Filter = "Dat files{*.dat}|*.dat"
        SaveFileDialog.InitialDirectory = Application.StartupPath
        ' Cancelling frees the unmanaged buffer before returning, and so does a missing stream
        ' below.
        If SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Marshal.FreeHGlobal(ptr) : Exit Sub
        'OpenFileStream
        stream = SaveFileDialog.OpenFile()
        If stream Is Nothing Then Marshal.FreeHGlobal(ptr) : Exit Sub

        If CH0.Checked = True Then
            Channel = 0
        Else
            Channel = 1
        End If
        ' The chosen channel is saved in the file, and loading the file sets the radio buttons
        ' from it.
        udtSpiSlaveInfo.Channel = Channel


        If cmbRing.SelectedIndex = 0 Then
            udtSpiSlaveInfo.Ring = &H0
        ElseIf cmbRing.SelectedIndex = 1 Then
            udtSpiSlaveInfo.Ring = &H40
        End If

        If cmbRingp.SelectedIndex = 0 Then
            udtSpiSlaveInfo.Ringp = &H0
        ElseIf cmbRingp.SelectedIndex = 1 Then
            udtSpiSlaveInfo.Ringp = &H20
        End If
        If cmbEN.SelectedIndex = 0 Then
            udtSpiSlaveInfo.EN = &H0
        ElseIf cmbEN.SelectedIndex = 1 Then
            udtSpiSlaveInfo.EN = &H80
        End If
        udtSpiSlaveInfo.PageSize = cmbPageSize.SelectedIndex

        udtSpiSlaveInfo.WriteCycle = Val(WriteCycle.Text)
        udtSpiSlaveInfo.ReadCode = Val("&H" & READ.Text)
        udtSpiSlaveInfo.WriteCode = Val("&H" & WRITE.Text)
        udtSpiSlaveInfo.WriteEnabelCode = Val("&H" & WREN.Text)
        udtSpiSlaveInfo.WriteDisabelCode = Val("&H" & WRDI.Text)
        udtSpiSlaveInfo.ReadStatusReg = Val("&H" & RDSR.Text)
        udtSpiSlaveInfo.WriteStatusReg = Val("&H" & WRSR.Text)
        udtSpiSlaveInfo.PE = Val("&H" & PE.Text)
        udtSpiSlaveInfo.CE = Val("&H" & CE.Text)
        udtSpiSlaveInfo.DOR = Val("&H" & DOR.Text)
        udtSpiSlaveInfo.QOR = Val("&H" & QOR.Text)
        udtSpiSlaveInfo.DFOR = Val("&H" & DFOR.Text)
        udtSpiSlaveInfo.QFOR = Val("&H" & QFOR.Text)
        udtSpiSlaveInfo.DPP = Val("&H" & DPP.Text)
        udtSpiSlaveInfo.QPP = Val("&H" & QPP.Text)
        udtSpiSlaveInfo.DFPP = Val("&H" & DFPP.Text)
        udtSpiSlaveInfo.QFPP = Val("&H" & QFPP.Text)

        If cmbEraseValue.SelectedIndex = 0 Then
            udtSpiSlaveInfo.EraseValue = 0
        Else
            udtSpiSlaveInfo.EraseValue = 1
        End If
        udtSpiSlaveInfo.EraseTime = Val(EraseTime.Text)
        udtSpiSlaveInfo.DummyCycle = Val(DummyCycle.Text)

        If cmbSubAdrsCount.SelectedIndex = 0 Then
            udtSpiSlaveInfo.SubAdrsSize = 1
        ElseIf cmbSubAdrsCount.SelectedIndex = 1 Then
            udtSpiSlaveInfo.SubAdrsSize = 2
        ElseIf cmbSubAdrsCount.SelectedIndex = 2 Then
            udtSpiSlaveInfo.SubAdrsSize = 3
        ElseIf cmbSubAdrsCount.SelectedIndex = 3 Then
            udtSpiSlaveInfo.SubAdrsSize = 4
        End If

        If cmbSampTiming.SelectedIndex = 0 Then
            udtSpiSlaveInfo.SampTiming = &H10
        ElseIf cmbSampTiming.SelectedIndex = 1 Then
            udtSpiSlaveInfo.SampTiming = &H0
        ElseIf cmbSampTiming.SelectedIndex = 2 Then
            udtSpiSlaveInfo.SampTiming = &H30
        ElseIf cmbSampTiming.SelectedIndex = 3 Then
            udtSpiSlaveInfo.SampTiming = &H20
        End If

        If cmbFB.SelectedIndex = 0 Then
            udtSpiSlaveInfo.FB = &H0
        ElseIf cmbFB.SelectedIndex = 1 Then
            udtSpiSlaveInfo.FB = &H40
        End If

        If cmbBitWidth.SelectedIndex = 0 Then
            udtSpiSlaveInfo.BitWidth = &H0
        ElseIf cmbBitWidth.SelectedIndex = 1 Then
            udtSpiSlaveInfo.BitWidth = &H40
        ElseIf cmbBitWidth.SelectedIndex = 2 Then
            udtSpiSlaveInfo.BitWidth = &H80
        End If

        If cmbSS_A.SelectedIndex = 0 Then
            udtSpiSlaveInfo.SS_A = &H0
        ElseIf cmbSS_A.SelectedIndex = 1 Then
            udtSpiSlaveInfo.SS_A = &H80
        End If

        If cmbWIP.SelectedIndex = 0 Then
            udtSpiSlaveInfo.WIP = &H0
        ElseIf cmbWIP.SelectedIndex = 1 Then
            udtSpiSlaveInfo.WIP = &H1
        End If
        If cmbWEL.SelectedIndex = 0 Then
            udtSpiSlaveInfo.WEL = &H0
        ElseIf cmbWEL.SelectedIndex = 1 Then
            udtSpiSlaveInfo.WEL = &H2
        End If
        If cmbWPEN.SelectedIndex = 0 Then
            udtSpiSlaveInfo.WPEN = &H0
        ElseIf cmbWPEN.SelectedIndex = 1 Then
            udtSpiSlaveInfo.WPEN = &H80
        End If
        If cmbST.SelectedIndex = 0 Then
            udtSpiSlaveInfo.ST = &H0
        ElseIf cmbST.SelectedIndex = 1 Then
            udtSpiSlaveInfo.ST = &H4
        End If

        ' Always saved as zero, as in the device write.
        udtSpiSlaveInfo.MemoryAddress = &H0
        udtSpiSlaveInfo.MemoryAddressMask = &H0


        'データ書き込み用バッファのポインタptrへ構造体のデータをコピーする
        Marshal.StructureToPtr(udtSpiSlaveInfo, ptr, False)
        'コピーされたバッファをファイル書込用の配列にコピーする
        Marshal.Copy(ptr, WriteFile, 0, StructSIZ)
        Marshal.FreeHGlobal(ptr)
        ' Exactly StructSIZ bytes are written, leaving out the extra array element, so the file
        ' size equals the marshaled structure size that the loader reads back.
        stream.Write(WriteFile, 0, StructSIZ) 'Fileの書込

        stream.Close()
    End Sub

    '
    ' 終了時処理
    '
    Private Sub SlaveSample_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        'SPI Slave Modeの解除
        AxREXUSB61MK2.Usb61mk2SpiSlaveEnd(Val(UnitID.Text))

        '電源OFF
        cmbPower.SelectedIndex = 0
        ' When the form closes, the unit leaves slave mode (the result is ignored) and the supply
        ' index is set to 0, so PowerCtrl sends supply code 0. A failure still shows a message
        ' box, but the form closes anyway.
        PowerCtrl()
    End Sub

    '
    ' ダミーテキストボックスのリセット
    '
    Private Sub DummyTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles DummyTextBox.Leave
        ' Losing focus abandons a partial edit without writing it. A single typed digit is
        ' discarded unless Enter was pressed first.
        DummyTextBox.Visible = False
    End Sub

    '
    ' ユニットID設定
    '
    Private Sub btnSetID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetID.Click
        '動作モードを停止モードへ変更
        If ChangeDevMode(0) = False Then Exit Sub

        'ボタンコントロール
        btnWriteData.Enabled = True
        ' Reached only when ChangeDevMode(0) succeeds. This is the only place that enables the
        ' device buttons, and they stay enabled afterwards even if UnitID is changed.
        btnWriteStatus.Enabled = True
        btnWriteConfig.Enabled = True

        btnReadData.Enabled = True
        btnReadStatus.Enabled = True
        btnReadConfig.Enabled = True
        btnStart.Enabled = True
        btnStop.Enabled = True
    End Sub
End Class
End Namespace

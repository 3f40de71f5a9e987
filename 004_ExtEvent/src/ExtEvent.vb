''' <summary>
''' Runs one unit of the axREXUSB61MK2 control as a digital-input event monitor. Load cuts the
''' unit's power, fills the option lists, binds the control to this form's window, sets the port to
''' input and shows the current chattering time. Start applies the chosen power code and chattering
''' time, arms one source bit with the chosen trigger mode and starts interrupts. Stop reapplies
''' power, stops interrupts and resets the mode to all zeros. OnEventMsg handles interrupt
''' notifications and reads the port only for this unit's messages. Every call takes the unit number
''' from UnitID.Text, and a nonzero return code ends the handler and is shown in IDS_STATUS.
''' </summary>
Public Class ExtEvent

    ''' <summary>
    ''' The steps run in order, and a nonzero return ends the handler, so a failure leaves the later
    ''' lists empty and Chattering unfilled. cmbPower is filled before any call, so it always has
    ''' its five items.
    ''' </summary>
    Private Sub ExtEvent_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ret As Integer

        'コンボボックスの設定

        '電源制御設定
        cmbPower.Items.Add("電源供給なし")
        cmbPower.Items.Add("出力電圧1.8V")
        cmbPower.Items.Add("出力電圧2.5V")
        cmbPower.Items.Add("出力電圧3.3V")
        cmbPower.Items.Add("出力電圧5.0V")
        ' Index 0 ("電源供給なし") is the default, which matches the power code 0 sent by the next call
        ' and by Start for that index.
        cmbPower.SelectedIndex = 0

        '電源供給
        ret = Me.axREXUSB61MK2.Usb61mk2PowerControl(Val(UnitID.Text), 0)
        If ret <> 0 Then
            IDS_STATUS.Text = "Power control failed [CODE:" & Str(ret) & "]"
            Exit Sub
        End If

        'ソースビット設定
        IDC_IRQBIT.Items.Add("DIO00")
        IDC_IRQBIT.Items.Add("DIO01")
        IDC_IRQBIT.Items.Add("DIO02")
        IDC_IRQBIT.Items.Add("DIO03")
        IDC_IRQBIT.Items.Add("DIO04")
        IDC_IRQBIT.Items.Add("DIO05")
        IDC_IRQBIT.Items.Add("DIO06")
        IDC_IRQBIT.Items.Add("DIO07")
        IDC_IRQBIT.SelectedIndex = 0

        'トリガーモード設定
        IDC_TRGMODE.Items.Add("Lowレベル")
        IDC_TRGMODE.Items.Add("Highレベル")
        IDC_TRGMODE.Items.Add("立ち上がりｴｯｼﾞ")
        IDC_TRGMODE.Items.Add("立ち下がりｴｯｼﾞ")
        IDC_TRGMODE.SelectedIndex = 0

        'インタラプト with ウィンドウハンドル
        ' Reading Handle makes sure the form's window exists before the control's init is called.
        ret = Me.axREXUSB61MK2.Usb61mk2Init(Me.Handle.ToInt32)
        If ret <> 0 Then
            IDS_STATUS.Text = "Set init failed [CODE:" & Str(ret) & "]"
            Exit Sub
        End If

        '初期は入力
        ret = Me.axREXUSB61MK2.Usb61mk2SetDioMode(Val(UnitID.Text), 0, 0, 0, 0)
        If ret <> 0 Then
            IDS_STATUS.Text = "Set direction failed [CODE:" & Str(ret) & "]"
            Exit Sub
        End If

        ' st receives the chattering value from the call and is shown in decimal in Chattering,
        ' which Start later sends back through Val.
        Dim st As Short
        'チャタリング時間取得
        ret = Me.axREXUSB61MK2.Usb61mk2GetDioChattering(Val(UnitID.Text), st)
        If ret <> 0 Then
            IDS_STATUS.Text = "Get Chattering failed [CODE:" & Str(ret) & "]"
            Exit Sub
        End If

        Chattering.Text = CStr(st)

    End Sub

    Private Sub IDB_START_EVENT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IDB_START_EVENT.Click
        ' Maps the power list index to the code passed to PowerControl: index 4 ("出力電圧5.0V") gives
        ' 9 and index 0 gives 0. With no selection (index -1), no case matches and po stays 0.
        Dim po As Integer = 0
        Select Case cmbPower.SelectedIndex
            Case 0
                po = 0
            Case 1
                po = 3
            Case 2
                po = 5
            Case 3
                po = 7
            Case 4
                po = 9
        End Select

        Dim ret As Integer

        '電源供給
        ret = Me.axREXUSB61MK2.Usb61mk2PowerControl(Val(UnitID.Text), po)
        If ret <> 0 Then
            IDS_STATUS.Text = "Power control failed [CODE:" & Str(ret) & "]"
            Exit Sub
        End If

        'チャタリング時間設定
        ret = Me.axREXUSB61MK2.Usb61mk2SetDioChattering(Val(UnitID.Text), Val(Chattering.Text))
        If ret <> 0 Then
            IDS_STATUS.Text = "Set Chattering failed [CODE:" & Str(ret) & "]"
            Exit Sub
        End If

        ' The labels are cleared only after the power and chattering calls succeed, so an error
        ' from either call stays on screen.
        IDS_EVENTVAL.Text = " "
        IDS_STATUS.Text = " "

        Dim irq As Byte
        Dim trg As Byte
        ' The list index 0 to 7 is the DIO bit number, and 2 ^ irq makes the one-bit source mask:
        ' DIO03 gives 8, DIO07 gives 128. The lists stay empty when Load stopped early.
        If IDC_IRQBIT.SelectedIndex < 0 Or IDC_TRGMODE.SelectedIndex < 0 Then
            IDS_STATUS.Text = "Source bit or trigger not selected"
            Exit Sub
        End If
        ' For example, choosing DIO05 and 立ち下がりｴｯｼﾞ gives irq 5 and trg 3, so the mode call gets
        ' mask 32 and trigger 3.
        irq = Val(IDC_IRQBIT.SelectedIndex) '割り込み対象ソースビット
        trg = Val(IDC_TRGMODE.SelectedIndex) 'トリガーモード

        '初期は入力
        ret = Me.axREXUSB61MK2.Usb61mk2SetDioMode(Val(UnitID.Text), 0, 2 ^ irq, 0, trg)
        If ret <> 0 Then
            IDS_STATUS.Text = "Set direction failed [CODE:" & Str(ret) & "]"
            Exit Sub
        End If

        'インタラプト
        ret = Me.axREXUSB61MK2.Usb61mk2StartInterrupt(Val(UnitID.Text))
        If ret <> 0 Then
            IDS_STATUS.Text = "Set Interrupt failed [CODE:" & Str(ret) & "]"
            Exit Sub
        End If

    End Sub

    Private Sub IDB_STOP_EVENT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IDB_STOP_EVENT.Click
        ' Uses the same index-to-code mapping as Start, so power stays at the selected level while
        ' interrupts are stopped.
        Dim po As Integer = 0
        Select Case cmbPower.SelectedIndex
            Case 0
                po = 0
            Case 1
                po = 3
            Case 2
                po = 5
            Case 3
                po = 7
            Case 4
                po = 9
        End Select

        Dim ret As Integer

        '電源供給
        ret = Me.axREXUSB61MK2.Usb61mk2PowerControl(Val(UnitID.Text), po)
        If ret <> 0 Then
            IDS_STATUS.Text = "Power control failed [CODE:" & Str(ret) & "]"
            Exit Sub
        End If

        IDS_EVENTVAL.Text = " "
        IDS_STATUS.Text = " "

        'インタラプトを止める
        ret = Me.axREXUSB61MK2.Usb61mk2StopInterrupt(Val(UnitID.Text))
        If ret <> 0 Then
            IDS_STATUS.Text = "Set Interrupt failed [CODE:" & Str(ret) & "]"
            Exit Sub
        End If

        '初期は入力
        ret = Me.axREXUSB61MK2.Usb61mk2SetDioMode(Val(UnitID.Text), 0, 0, 0, 0)
        If ret <> 0 Then
            IDS_STATUS.Text = "Set direction failed [CODE:" & Str(ret) & "]"
            Exit Sub
        End If

    End Sub

    Private Sub IDCANCEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IDCANCEL.Click
        '電源供給停止
        Me.axREXUSB61MK2.Usb61mk2PowerControl(Val(UnitID.Text), 0)
        Me.Close()
    End Sub

    Private Sub axREXUSB61MK2_OnEventMsg(ByVal sender As System.Object, ByVal e As AxREXUSB61MK2Lib._DREXUSB61MK2Events_OnEventMsgEvent) Handles axREXUSB61MK2.OnEventMsg
        Dim ret As Integer
        Dim dio As Byte

        IDS_EVENTVAL.Text = " "
        IDS_STATUS.Text = " "

        ' wParam carries the unit number. A message for another unit only shows that number in
        ' hex; for example, unit 10 shows "A".
        If (e.wParam = Val(UnitID.Text)) Then
            ' Tests bit 16 of lParam: &H10003 passes and reads the port, while &H3 only shows
            ' lParam.
            If (e.lParam And 65536) = 65536 Then
                ret = Me.axREXUSB61MK2.Usb61mk2GetDio(Val(UnitID.Text), dio)
                If ret <> 0 Then
                    IDS_STATUS.Text = "In port failed [CODE:" & Str(ret) & "]"
                    Exit Sub
                End If
                ' dio is shown in hex, so a port byte of 200 appears as "C8".
                IDS_EVENTVAL.Text = Hex(dio)
                IDS_STATUS.Text = "lParam : " & Hex(e.lParam)
            Else
                IDS_STATUS.Text = "lParam : " & Hex(e.lParam)
            End If
        Else
            IDS_STATUS.Text = "wParam : " & Hex(e.wParam)
        End If

    End Sub

    ''' <summary>
    ''' Runs on each close, including the one started by IDCANCEL, so power code 0 is sent however
    ''' the form is closed.
    ''' </summary>
    Private Sub ExtEvent_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        '電源供給停止
        Me.axREXUSB61MK2.Usb61mk2PowerControl(Val(UnitID.Text), 0)
    End Sub
End Class

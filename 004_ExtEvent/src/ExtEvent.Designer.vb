<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ExtEvent
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub
    'Form は Dispose をオーバーライドしてコンポーネント一覧をクリーンアップします。
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        Try
            If Disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
    End Sub
    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer
    Public WithEvents IDB_START_EVENT As System.Windows.Forms.Button
    Public WithEvents axREXUSB61MK2 As AxREXUSB61MK2Lib.AxREXUSB61MK2
    Public WithEvents IDB_STOP_EVENT As System.Windows.Forms.Button
    Public WithEvents IDC_TRGMODE As System.Windows.Forms.ComboBox
    Public WithEvents IDC_IRQBIT As System.Windows.Forms.ComboBox
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents IDS_EVENTVAL As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents IDCANCEL As System.Windows.Forms.Button
    Public WithEvents IDS_STATUS As System.Windows.Forms.Label
#End Region 
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ExtEvent))
        Me.IDB_START_EVENT = New System.Windows.Forms.Button
        Me.IDB_STOP_EVENT = New System.Windows.Forms.Button
        Me.IDC_TRGMODE = New System.Windows.Forms.ComboBox
        Me.IDC_IRQBIT = New System.Windows.Forms.ComboBox
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.IDS_EVENTVAL = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.IDCANCEL = New System.Windows.Forms.Button
        Me.IDS_STATUS = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbPower = New System.Windows.Forms.ComboBox
        Me.axREXUSB61MK2 = New AxREXUSB61MK2Lib.AxREXUSB61MK2
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.UnitID = New System.Windows.Forms.TextBox
        Me.Chattering = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me.axREXUSB61MK2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'IDB_START_EVENT
        '
        Me.IDB_START_EVENT.BackColor = System.Drawing.SystemColors.Control
        Me.IDB_START_EVENT.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDB_START_EVENT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDB_START_EVENT.Location = New System.Drawing.Point(224, 16)
        Me.IDB_START_EVENT.Name = "IDB_START_EVENT"
        Me.IDB_START_EVENT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDB_START_EVENT.Size = New System.Drawing.Size(73, 20)
        Me.IDB_START_EVENT.TabIndex = 0
        Me.IDB_START_EVENT.Text = "イベント検出"
        Me.IDB_START_EVENT.UseVisualStyleBackColor = False
        '
        'IDB_STOP_EVENT
        '
        Me.IDB_STOP_EVENT.BackColor = System.Drawing.SystemColors.Control
        Me.IDB_STOP_EVENT.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDB_STOP_EVENT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDB_STOP_EVENT.Location = New System.Drawing.Point(304, 16)
        Me.IDB_STOP_EVENT.Name = "IDB_STOP_EVENT"
        Me.IDB_STOP_EVENT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDB_STOP_EVENT.Size = New System.Drawing.Size(73, 20)
        Me.IDB_STOP_EVENT.TabIndex = 1
        Me.IDB_STOP_EVENT.Text = "イベント停止"
        Me.IDB_STOP_EVENT.UseVisualStyleBackColor = False
        '
        'IDC_TRGMODE
        '
        Me.IDC_TRGMODE.BackColor = System.Drawing.SystemColors.Window
        Me.IDC_TRGMODE.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDC_TRGMODE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.IDC_TRGMODE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IDC_TRGMODE.Location = New System.Drawing.Point(264, 21)
        Me.IDC_TRGMODE.Name = "IDC_TRGMODE"
        Me.IDC_TRGMODE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDC_TRGMODE.Size = New System.Drawing.Size(113, 20)
        Me.IDC_TRGMODE.TabIndex = 1
        '
        'IDC_IRQBIT
        '
        Me.IDC_IRQBIT.BackColor = System.Drawing.SystemColors.Window
        Me.IDC_IRQBIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDC_IRQBIT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.IDC_IRQBIT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IDC_IRQBIT.Location = New System.Drawing.Point(80, 21)
        Me.IDC_IRQBIT.Name = "IDC_IRQBIT"
        Me.IDC_IRQBIT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDC_IRQBIT.Size = New System.Drawing.Size(113, 20)
        Me.IDC_IRQBIT.TabIndex = 0
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.Chattering)
        Me.Frame1.Controls.Add(Me.Label6)
        Me.Frame1.Controls.Add(Me.Label8)
        Me.Frame1.Controls.Add(Me.IDC_TRGMODE)
        Me.Frame1.Controls.Add(Me.IDC_IRQBIT)
        Me.Frame1.Controls.Add(Me.Label7)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(12, 57)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(385, 81)
        Me.Frame1.TabIndex = 2
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "各種設定"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(200, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(58, 17)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "トリガモード"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(16, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(58, 17)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "ソースビット"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.IDB_STOP_EVENT)
        Me.Frame2.Controls.Add(Me.IDB_START_EVENT)
        Me.Frame2.Controls.Add(Me.IDS_EVENTVAL)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(12, 148)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(385, 49)
        Me.Frame2.TabIndex = 3
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "外部イベント検出"
        '
        'IDS_EVENTVAL
        '
        Me.IDS_EVENTVAL.BackColor = System.Drawing.SystemColors.Control
        Me.IDS_EVENTVAL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.IDS_EVENTVAL.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDS_EVENTVAL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDS_EVENTVAL.Location = New System.Drawing.Point(125, 19)
        Me.IDS_EVENTVAL.Name = "IDS_EVENTVAL"
        Me.IDS_EVENTVAL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDS_EVENTVAL.Size = New System.Drawing.Size(81, 17)
        Me.IDS_EVENTVAL.TabIndex = 2
        Me.IDS_EVENTVAL.Text = "        "
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(63, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(50, 17)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "リード値"
        '
        'IDCANCEL
        '
        Me.IDCANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.IDCANCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDCANCEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDCANCEL.Location = New System.Drawing.Point(316, 204)
        Me.IDCANCEL.Name = "IDCANCEL"
        Me.IDCANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDCANCEL.Size = New System.Drawing.Size(73, 23)
        Me.IDCANCEL.TabIndex = 4
        Me.IDCANCEL.Text = "終了"
        Me.IDCANCEL.UseVisualStyleBackColor = False
        '
        'IDS_STATUS
        '
        Me.IDS_STATUS.BackColor = System.Drawing.SystemColors.Control
        Me.IDS_STATUS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.IDS_STATUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDS_STATUS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDS_STATUS.Location = New System.Drawing.Point(188, 204)
        Me.IDS_STATUS.Name = "IDS_STATUS"
        Me.IDS_STATUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDS_STATUS.Size = New System.Drawing.Size(121, 17)
        Me.IDS_STATUS.TabIndex = 14
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(109, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "電源制御"
        '
        'cmbPower
        '
        Me.cmbPower.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPower.FormattingEnabled = True
        Me.cmbPower.Location = New System.Drawing.Point(178, 16)
        Me.cmbPower.Name = "cmbPower"
        Me.cmbPower.Size = New System.Drawing.Size(98, 20)
        Me.cmbPower.TabIndex = 1
        '
        'axREXUSB61MK2
        '
        Me.axREXUSB61MK2.Enabled = True
        Me.axREXUSB61MK2.Location = New System.Drawing.Point(12, 204)
        Me.axREXUSB61MK2.Name = "axREXUSB61MK2"
        Me.axREXUSB61MK2.OcxState = CType(resources.GetObject("axREXUSB61MK2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.axREXUSB61MK2.Size = New System.Drawing.Size(41, 25)
        Me.axREXUSB61MK2.TabIndex = 17
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(282, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 12)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "(イベントボタンで反映)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(0, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 12)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "UnitID"
        '
        'UnitID
        '
        Me.UnitID.Location = New System.Drawing.Point(49, 18)
        Me.UnitID.Name = "UnitID"
        Me.UnitID.Size = New System.Drawing.Size(43, 19)
        Me.UnitID.TabIndex = 0
        Me.UnitID.Text = "00"
        '
        'Chattering
        '
        Me.Chattering.Location = New System.Drawing.Point(299, 56)
        Me.Chattering.Name = "Chattering"
        Me.Chattering.Size = New System.Drawing.Size(43, 19)
        Me.Chattering.TabIndex = 19
        Me.Chattering.Text = "00"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(213, 57)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(79, 12)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "チャタリング時間"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(348, 57)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(20, 12)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "ms"
        '
        'ExtEvent
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(413, 241)
        Me.Controls.Add(Me.UnitID)
        Me.Controls.Add(Me.cmbPower)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.axREXUSB61MK2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.IDCANCEL)
        Me.Controls.Add(Me.IDS_STATUS)
        Me.Name = "ExtEvent"
        Me.Text = "外部イベント監視プログラム"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        CType(Me.axREXUSB61MK2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbPower As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents UnitID As System.Windows.Forms.TextBox
    Friend WithEvents Chattering As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BasicIO
	Inherits System.Windows.Forms.Form

	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		Try
			If disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub

	'Windows フォーム デザイナーで必要です。
	Private components As System.ComponentModel.IContainer

	'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
	'Windows フォーム デザイナーを使用して変更できます。  
	'コード エディターを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.Frame5 = New System.Windows.Forms.GroupBox
    Me.IDR_P0_OUT = New System.Windows.Forms.RadioButton
    Me.IDR_P0_IN = New System.Windows.Forms.RadioButton
    Me.IDCANCEL = New System.Windows.Forms.Button
    Me.IDB_PORT0 = New System.Windows.Forms.Button
    Me.IDE_OUT_PORT0 = New System.Windows.Forms.TextBox
    Me.IDS_STATUS = New System.Windows.Forms.Label
    Me.Label59 = New System.Windows.Forms.Label
    Me.Label55 = New System.Windows.Forms.Label
    Me.IDS_IN_PORT0 = New System.Windows.Forms.Label
    Me._Lamp_0 = New System.Windows.Forms.Label
    Me._Lamp_1 = New System.Windows.Forms.Label
    Me._Lamp_2 = New System.Windows.Forms.Label
    Me._Lamp_4 = New System.Windows.Forms.Label
    Me._Lamp_3 = New System.Windows.Forms.Label
    Me._Lamp_5 = New System.Windows.Forms.Label
    Me._Lamp_6 = New System.Windows.Forms.Label
    Me._Lamp_7 = New System.Windows.Forms.Label
    Me.Label15 = New System.Windows.Forms.Label
    Me.Label11 = New System.Windows.Forms.Label
    Me.Label10 = New System.Windows.Forms.Label
    Me.Label9 = New System.Windows.Forms.Label
    Me.Label8 = New System.Windows.Forms.Label
    Me.Label1 = New System.Windows.Forms.Label
    Me.cmbPower = New System.Windows.Forms.ComboBox
    Me.Label2 = New System.Windows.Forms.Label
    Me.Label3 = New System.Windows.Forms.Label
    Me.UnitID = New System.Windows.Forms.TextBox
    Me.Frame5.SuspendLayout()
    Me.SuspendLayout()
    '
    'Frame5
    '
    Me.Frame5.BackColor = System.Drawing.SystemColors.Control
    Me.Frame5.Controls.Add(Me.IDR_P0_OUT)
    Me.Frame5.Controls.Add(Me.IDR_P0_IN)
    Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Frame5.Location = New System.Drawing.Point(74, 74)
    Me.Frame5.Name = "Frame5"
    Me.Frame5.Padding = New System.Windows.Forms.Padding(0)
    Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Frame5.Size = New System.Drawing.Size(105, 28)
    Me.Frame5.TabIndex = 1
    Me.Frame5.TabStop = False
    '
    'IDR_P0_OUT
    '
    Me.IDR_P0_OUT.BackColor = System.Drawing.SystemColors.Control
    Me.IDR_P0_OUT.Cursor = System.Windows.Forms.Cursors.Default
    Me.IDR_P0_OUT.ForeColor = System.Drawing.SystemColors.ControlText
    Me.IDR_P0_OUT.Location = New System.Drawing.Point(48, 8)
    Me.IDR_P0_OUT.Name = "IDR_P0_OUT"
    Me.IDR_P0_OUT.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.IDR_P0_OUT.Size = New System.Drawing.Size(49, 17)
    Me.IDR_P0_OUT.TabIndex = 1
    Me.IDR_P0_OUT.TabStop = True
    Me.IDR_P0_OUT.Text = "OUT"
    Me.IDR_P0_OUT.UseVisualStyleBackColor = False
    '
    'IDR_P0_IN
    '
    Me.IDR_P0_IN.BackColor = System.Drawing.SystemColors.Control
    Me.IDR_P0_IN.Cursor = System.Windows.Forms.Cursors.Default
    Me.IDR_P0_IN.ForeColor = System.Drawing.SystemColors.ControlText
    Me.IDR_P0_IN.Location = New System.Drawing.Point(8, 8)
    Me.IDR_P0_IN.Name = "IDR_P0_IN"
    Me.IDR_P0_IN.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.IDR_P0_IN.Size = New System.Drawing.Size(34, 17)
    Me.IDR_P0_IN.TabIndex = 0
    Me.IDR_P0_IN.TabStop = True
    Me.IDR_P0_IN.Text = "IN"
    Me.IDR_P0_IN.UseVisualStyleBackColor = False
    '
    'IDCANCEL
    '
    Me.IDCANCEL.BackColor = System.Drawing.SystemColors.Control
    Me.IDCANCEL.Cursor = System.Windows.Forms.Cursors.Default
    Me.IDCANCEL.ForeColor = System.Drawing.SystemColors.ControlText
    Me.IDCANCEL.Location = New System.Drawing.Point(410, 122)
    Me.IDCANCEL.Name = "IDCANCEL"
    Me.IDCANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.IDCANCEL.Size = New System.Drawing.Size(81, 25)
    Me.IDCANCEL.TabIndex = 4
    Me.IDCANCEL.Text = "終了"
    Me.IDCANCEL.UseVisualStyleBackColor = False
    '
    'IDB_PORT0
    '
    Me.IDB_PORT0.BackColor = System.Drawing.SystemColors.Control
    Me.IDB_PORT0.Cursor = System.Windows.Forms.Cursors.Default
    Me.IDB_PORT0.ForeColor = System.Drawing.SystemColors.ControlText
    Me.IDB_PORT0.Location = New System.Drawing.Point(426, 82)
    Me.IDB_PORT0.Name = "IDB_PORT0"
    Me.IDB_PORT0.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.IDB_PORT0.Size = New System.Drawing.Size(65, 20)
    Me.IDB_PORT0.TabIndex = 3
    Me.IDB_PORT0.Text = "入出力"
    Me.IDB_PORT0.UseVisualStyleBackColor = False
    '
    'IDE_OUT_PORT0
    '
    Me.IDE_OUT_PORT0.AcceptsReturn = True
    Me.IDE_OUT_PORT0.BackColor = System.Drawing.SystemColors.Window
    Me.IDE_OUT_PORT0.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.IDE_OUT_PORT0.ForeColor = System.Drawing.SystemColors.WindowText
    Me.IDE_OUT_PORT0.Location = New System.Drawing.Point(370, 82)
    Me.IDE_OUT_PORT0.MaxLength = 0
    Me.IDE_OUT_PORT0.Name = "IDE_OUT_PORT0"
    Me.IDE_OUT_PORT0.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.IDE_OUT_PORT0.Size = New System.Drawing.Size(25, 19)
    Me.IDE_OUT_PORT0.TabIndex = 2
    Me.IDE_OUT_PORT0.Text = "00"
    '
    'IDS_STATUS
    '
    Me.IDS_STATUS.BackColor = System.Drawing.SystemColors.Control
    Me.IDS_STATUS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.IDS_STATUS.Cursor = System.Windows.Forms.Cursors.Default
    Me.IDS_STATUS.ForeColor = System.Drawing.SystemColors.ControlText
    Me.IDS_STATUS.Location = New System.Drawing.Point(18, 130)
    Me.IDS_STATUS.Name = "IDS_STATUS"
    Me.IDS_STATUS.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.IDS_STATUS.Size = New System.Drawing.Size(361, 17)
    Me.IDS_STATUS.TabIndex = 40
    '
    'Label59
    '
    Me.Label59.BackColor = System.Drawing.SystemColors.Control
    Me.Label59.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label59.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label59.Location = New System.Drawing.Point(402, 84)
    Me.Label59.Name = "Label59"
    Me.Label59.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label59.Size = New System.Drawing.Size(9, 17)
    Me.Label59.TabIndex = 2
    Me.Label59.Text = "H"
    '
    'Label55
    '
    Me.Label55.BackColor = System.Drawing.SystemColors.Control
    Me.Label55.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label55.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label55.Location = New System.Drawing.Point(354, 84)
    Me.Label55.Name = "Label55"
    Me.Label55.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label55.Size = New System.Drawing.Size(9, 17)
    Me.Label55.TabIndex = 35
    Me.Label55.Text = "H"
    '
    'IDS_IN_PORT0
    '
    Me.IDS_IN_PORT0.BackColor = System.Drawing.SystemColors.Control
    Me.IDS_IN_PORT0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.IDS_IN_PORT0.Cursor = System.Windows.Forms.Cursors.Default
    Me.IDS_IN_PORT0.ForeColor = System.Drawing.SystemColors.ControlText
    Me.IDS_IN_PORT0.Location = New System.Drawing.Point(322, 82)
    Me.IDS_IN_PORT0.Name = "IDS_IN_PORT0"
    Me.IDS_IN_PORT0.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.IDS_IN_PORT0.Size = New System.Drawing.Size(25, 17)
    Me.IDS_IN_PORT0.TabIndex = 34
    Me.IDS_IN_PORT0.Text = "00"
    '
    '_Lamp_0
    '
    Me._Lamp_0.BackColor = System.Drawing.SystemColors.Desktop
    Me._Lamp_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me._Lamp_0.Cursor = System.Windows.Forms.Cursors.Default
    Me._Lamp_0.ForeColor = System.Drawing.SystemColors.ControlText
    Me._Lamp_0.Location = New System.Drawing.Point(298, 82)
    Me._Lamp_0.Name = "_Lamp_0"
    Me._Lamp_0.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Lamp_0.Size = New System.Drawing.Size(13, 17)
    Me._Lamp_0.TabIndex = 33
    '
    '_Lamp_1
    '
    Me._Lamp_1.BackColor = System.Drawing.SystemColors.Desktop
    Me._Lamp_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me._Lamp_1.Cursor = System.Windows.Forms.Cursors.Default
    Me._Lamp_1.ForeColor = System.Drawing.SystemColors.ControlText
    Me._Lamp_1.Location = New System.Drawing.Point(283, 82)
    Me._Lamp_1.Name = "_Lamp_1"
    Me._Lamp_1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Lamp_1.Size = New System.Drawing.Size(13, 17)
    Me._Lamp_1.TabIndex = 32
    '
    '_Lamp_2
    '
    Me._Lamp_2.BackColor = System.Drawing.SystemColors.Desktop
    Me._Lamp_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me._Lamp_2.Cursor = System.Windows.Forms.Cursors.Default
    Me._Lamp_2.ForeColor = System.Drawing.SystemColors.ControlText
    Me._Lamp_2.Location = New System.Drawing.Point(268, 82)
    Me._Lamp_2.Name = "_Lamp_2"
    Me._Lamp_2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Lamp_2.Size = New System.Drawing.Size(13, 17)
    Me._Lamp_2.TabIndex = 31
    '
    '_Lamp_4
    '
    Me._Lamp_4.BackColor = System.Drawing.SystemColors.Desktop
    Me._Lamp_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me._Lamp_4.Cursor = System.Windows.Forms.Cursors.Default
    Me._Lamp_4.ForeColor = System.Drawing.SystemColors.ControlText
    Me._Lamp_4.Location = New System.Drawing.Point(238, 82)
    Me._Lamp_4.Name = "_Lamp_4"
    Me._Lamp_4.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Lamp_4.Size = New System.Drawing.Size(13, 17)
    Me._Lamp_4.TabIndex = 29
    '
    '_Lamp_3
    '
    Me._Lamp_3.BackColor = System.Drawing.SystemColors.Desktop
    Me._Lamp_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me._Lamp_3.Cursor = System.Windows.Forms.Cursors.Default
    Me._Lamp_3.ForeColor = System.Drawing.SystemColors.ControlText
    Me._Lamp_3.Location = New System.Drawing.Point(253, 82)
    Me._Lamp_3.Name = "_Lamp_3"
    Me._Lamp_3.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Lamp_3.Size = New System.Drawing.Size(13, 17)
    Me._Lamp_3.TabIndex = 30
    '
    '_Lamp_5
    '
    Me._Lamp_5.BackColor = System.Drawing.SystemColors.Desktop
    Me._Lamp_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me._Lamp_5.Cursor = System.Windows.Forms.Cursors.Default
    Me._Lamp_5.ForeColor = System.Drawing.SystemColors.ControlText
    Me._Lamp_5.Location = New System.Drawing.Point(224, 82)
    Me._Lamp_5.Name = "_Lamp_5"
    Me._Lamp_5.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Lamp_5.Size = New System.Drawing.Size(13, 17)
    Me._Lamp_5.TabIndex = 28
    '
    '_Lamp_6
    '
    Me._Lamp_6.BackColor = System.Drawing.SystemColors.Desktop
    Me._Lamp_6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me._Lamp_6.Cursor = System.Windows.Forms.Cursors.Default
    Me._Lamp_6.ForeColor = System.Drawing.SystemColors.ControlText
    Me._Lamp_6.Location = New System.Drawing.Point(209, 82)
    Me._Lamp_6.Name = "_Lamp_6"
    Me._Lamp_6.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Lamp_6.Size = New System.Drawing.Size(13, 17)
    Me._Lamp_6.TabIndex = 27
    '
    '_Lamp_7
    '
    Me._Lamp_7.BackColor = System.Drawing.SystemColors.Desktop
    Me._Lamp_7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me._Lamp_7.Cursor = System.Windows.Forms.Cursors.Default
    Me._Lamp_7.ForeColor = System.Drawing.SystemColors.ControlText
    Me._Lamp_7.Location = New System.Drawing.Point(194, 82)
    Me._Lamp_7.Name = "_Lamp_7"
    Me._Lamp_7.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Lamp_7.Size = New System.Drawing.Size(13, 17)
    Me._Lamp_7.TabIndex = 26
    '
    'Label15
    '
    Me.Label15.BackColor = System.Drawing.SystemColors.Control
    Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label15.Location = New System.Drawing.Point(2, 85)
    Me.Label15.Name = "Label15"
    Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label15.Size = New System.Drawing.Size(74, 14)
    Me.Label15.TabIndex = 25
    Me.Label15.Text = "DIO 7-DIO 0"
    '
    'Label11
    '
    Me.Label11.BackColor = System.Drawing.SystemColors.Control
    Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label11.Location = New System.Drawing.Point(226, 42)
    Me.Label11.Name = "Label11"
    Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label11.Size = New System.Drawing.Size(65, 17)
    Me.Label11.TabIndex = 24
    Me.Label11.Text = "ビットマップ"
    '
    'Label10
    '
    Me.Label10.BackColor = System.Drawing.SystemColors.Control
    Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label10.Location = New System.Drawing.Point(378, 42)
    Me.Label10.Name = "Label10"
    Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label10.Size = New System.Drawing.Size(33, 17)
    Me.Label10.TabIndex = 23
    Me.Label10.Text = "出力"
    '
    'Label9
    '
    Me.Label9.BackColor = System.Drawing.SystemColors.Control
    Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label9.Location = New System.Drawing.Point(322, 42)
    Me.Label9.Name = "Label9"
    Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label9.Size = New System.Drawing.Size(33, 17)
    Me.Label9.TabIndex = 22
    Me.Label9.Text = "入力"
    '
    'Label8
    '
    Me.Label8.BackColor = System.Drawing.SystemColors.Control
    Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label8.Location = New System.Drawing.Point(82, 42)
    Me.Label8.Name = "Label8"
    Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label8.Size = New System.Drawing.Size(97, 17)
    Me.Label8.TabIndex = 21
    Me.Label8.Text = "入出力方向選択"
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(153, 9)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(53, 12)
    Me.Label1.TabIndex = 42
    Me.Label1.Text = "電源制御"
    '
    'cmbPower
    '
    Me.cmbPower.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cmbPower.FormattingEnabled = True
    Me.cmbPower.Location = New System.Drawing.Point(230, 6)
    Me.cmbPower.Name = "cmbPower"
    Me.cmbPower.Size = New System.Drawing.Size(115, 20)
    Me.cmbPower.TabIndex = 1
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Location = New System.Drawing.Point(354, 9)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(110, 12)
    Me.Label2.TabIndex = 42
    Me.Label2.Text = "(入出力ボタンで反映)"
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Location = New System.Drawing.Point(2, 9)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(37, 12)
    Me.Label3.TabIndex = 42
    Me.Label3.Text = "UnitID"
    '
    'UnitID
    '
    Me.UnitID.AcceptsReturn = True
    Me.UnitID.BackColor = System.Drawing.SystemColors.Window
    Me.UnitID.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.UnitID.ForeColor = System.Drawing.SystemColors.WindowText
    Me.UnitID.Location = New System.Drawing.Point(45, 6)
    Me.UnitID.MaxLength = 0
    Me.UnitID.Name = "UnitID"
    Me.UnitID.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.UnitID.Size = New System.Drawing.Size(41, 19)
    Me.UnitID.TabIndex = 0
    Me.UnitID.Text = "00"
    '
    'BasicIO
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(503, 166)
    Me.Controls.Add(Me.cmbPower)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.Label3)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.Frame5)
    Me.Controls.Add(Me.IDCANCEL)
    Me.Controls.Add(Me.IDB_PORT0)
    Me.Controls.Add(Me.UnitID)
    Me.Controls.Add(Me.IDE_OUT_PORT0)
    Me.Controls.Add(Me.IDS_STATUS)
    Me.Controls.Add(Me.Label59)
    Me.Controls.Add(Me.Label55)
    Me.Controls.Add(Me.IDS_IN_PORT0)
    Me.Controls.Add(Me._Lamp_0)
    Me.Controls.Add(Me._Lamp_1)
    Me.Controls.Add(Me._Lamp_2)
    Me.Controls.Add(Me._Lamp_4)
    Me.Controls.Add(Me._Lamp_3)
    Me.Controls.Add(Me._Lamp_5)
    Me.Controls.Add(Me._Lamp_6)
    Me.Controls.Add(Me._Lamp_7)
    Me.Controls.Add(Me.Label15)
    Me.Controls.Add(Me.Label11)
    Me.Controls.Add(Me.Label10)
    Me.Controls.Add(Me.Label9)
    Me.Controls.Add(Me.Label8)
    Me.Name = "BasicIO"
    Me.Text = "基本デジタル入出力"
    Me.Frame5.ResumeLayout(False)
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
	Public WithEvents Frame5 As System.Windows.Forms.GroupBox
	Public WithEvents IDR_P0_OUT As System.Windows.Forms.RadioButton
	Public WithEvents IDR_P0_IN As System.Windows.Forms.RadioButton
	Public WithEvents IDCANCEL As System.Windows.Forms.Button
	Public WithEvents IDB_PORT0 As System.Windows.Forms.Button
	Public WithEvents IDE_OUT_PORT0 As System.Windows.Forms.TextBox
	Public WithEvents IDS_STATUS As System.Windows.Forms.Label
	Public WithEvents Label59 As System.Windows.Forms.Label
	Public WithEvents Label55 As System.Windows.Forms.Label
	Public WithEvents IDS_IN_PORT0 As System.Windows.Forms.Label
	Public WithEvents _Lamp_0 As System.Windows.Forms.Label
	Public WithEvents _Lamp_1 As System.Windows.Forms.Label
	Public WithEvents _Lamp_2 As System.Windows.Forms.Label
	Public WithEvents _Lamp_4 As System.Windows.Forms.Label
	Public WithEvents _Lamp_3 As System.Windows.Forms.Label
	Public WithEvents _Lamp_5 As System.Windows.Forms.Label
	Public WithEvents _Lamp_6 As System.Windows.Forms.Label
	Public WithEvents _Lamp_7 As System.Windows.Forms.Label
	Public WithEvents Label15 As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents cmbPower As System.Windows.Forms.ComboBox
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents UnitID As System.Windows.Forms.TextBox
End Class

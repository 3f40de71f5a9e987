Namespace SlaveSample
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SlaveSample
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SlaveSample))
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.label41 = New System.Windows.Forms.Label()
        Me.cmbRingp = New System.Windows.Forms.ComboBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.btnReadConfigFile = New System.Windows.Forms.Button()
        Me.btnWriteConfigFile = New System.Windows.Forms.Button()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.cmbRing = New System.Windows.Forms.ComboBox()
        Me.label10 = New System.Windows.Forms.Label()
        Me.label13 = New System.Windows.Forms.Label()
        Me.label40 = New System.Windows.Forms.Label()
        Me.QFPP = New System.Windows.Forms.TextBox()
        Me.label38 = New System.Windows.Forms.Label()
        Me.DFPP = New System.Windows.Forms.TextBox()
        Me.label37 = New System.Windows.Forms.Label()
        Me.label36 = New System.Windows.Forms.Label()
        Me.label39 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.label35 = New System.Windows.Forms.Label()
        Me.label34 = New System.Windows.Forms.Label()
        Me.DPP = New System.Windows.Forms.TextBox()
        Me.label33 = New System.Windows.Forms.Label()
        Me.label7 = New System.Windows.Forms.Label()
        Me.label32 = New System.Windows.Forms.Label()
        Me.QFOR = New System.Windows.Forms.TextBox()
        Me.RDSR = New System.Windows.Forms.TextBox()
        Me.label31 = New System.Windows.Forms.Label()
        Me.label9 = New System.Windows.Forms.Label()
        Me.CH1 = New System.Windows.Forms.RadioButton()
        Me.btnReadConfig = New System.Windows.Forms.Button()
        Me.btnReadStatus = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CH0 = New System.Windows.Forms.RadioButton()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.btnWriteStatus = New System.Windows.Forms.Button()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Reg = New System.Windows.Forms.TextBox()
        Me.Inst = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.cmbEraseValue = New System.Windows.Forms.ComboBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Msg = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.DummyTextBox = New System.Windows.Forms.TextBox()
        Me.ReadListview = New System.Windows.Forms.ListView()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.btnWriteConfig = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Offset = New System.Windows.Forms.TextBox()
        Me.DataLength = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.btnReadData = New System.Windows.Forms.Button()
        Me.btnWriteData = New System.Windows.Forms.Button()
        Me.QPP = New System.Windows.Forms.TextBox()
        Me.label30 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.label6 = New System.Windows.Forms.Label()
        Me.label8 = New System.Windows.Forms.Label()
        Me.DFOR = New System.Windows.Forms.TextBox()
        Me.WRSR = New System.Windows.Forms.TextBox()
        Me.label29 = New System.Windows.Forms.Label()
        Me.label28 = New System.Windows.Forms.Label()
        Me.QOR = New System.Windows.Forms.TextBox()
        Me.label27 = New System.Windows.Forms.Label()
        Me.label26 = New System.Windows.Forms.Label()
        Me.DOR = New System.Windows.Forms.TextBox()
        Me.label25 = New System.Windows.Forms.Label()
        Me.label24 = New System.Windows.Forms.Label()
        Me.CE = New System.Windows.Forms.TextBox()
        Me.READ = New System.Windows.Forms.TextBox()
        Me.label23 = New System.Windows.Forms.Label()
        Me.label14 = New System.Windows.Forms.Label()
        Me.label22 = New System.Windows.Forms.Label()
        Me.label15 = New System.Windows.Forms.Label()
        Me.PE = New System.Windows.Forms.TextBox()
        Me.WRITE = New System.Windows.Forms.TextBox()
        Me.label21 = New System.Windows.Forms.Label()
        Me.label16 = New System.Windows.Forms.Label()
        Me.label20 = New System.Windows.Forms.Label()
        Me.label17 = New System.Windows.Forms.Label()
        Me.WRDI = New System.Windows.Forms.TextBox()
        Me.WREN = New System.Windows.Forms.TextBox()
        Me.label19 = New System.Windows.Forms.Label()
        Me.label18 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.label46 = New System.Windows.Forms.Label()
        Me.cmbST = New System.Windows.Forms.ComboBox()
        Me.cmbWPEN = New System.Windows.Forms.ComboBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.label48 = New System.Windows.Forms.Label()
        Me.cmbWEL = New System.Windows.Forms.ComboBox()
        Me.label47 = New System.Windows.Forms.Label()
        Me.cmbWIP = New System.Windows.Forms.ComboBox()
        Me.label43 = New System.Windows.Forms.Label()
        Me.cmbBitWidth = New System.Windows.Forms.ComboBox()
        Me.cmbSampTiming = New System.Windows.Forms.ComboBox()
        Me.label44 = New System.Windows.Forms.Label()
        Me.cmbFB = New System.Windows.Forms.ComboBox()
        Me.label45 = New System.Windows.Forms.Label()
        Me.cmbSS_A = New System.Windows.Forms.ComboBox()
        Me.label49 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbPageSize = New System.Windows.Forms.ComboBox()
        Me.label5 = New System.Windows.Forms.Label()
        Me.cmbSubAdrsCount = New System.Windows.Forms.ComboBox()
        Me.label4 = New System.Windows.Forms.Label()
        Me.label11 = New System.Windows.Forms.Label()
        Me.cmbEN = New System.Windows.Forms.ComboBox()
        Me.label12 = New System.Windows.Forms.Label()
        Me.WriteCycle = New System.Windows.Forms.TextBox()
        Me.label42 = New System.Windows.Forms.Label()
        Me.EraseTime = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.DummyCycle = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.btnStart = New System.Windows.Forms.Button()
        Me.btnStop = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmbPower = New System.Windows.Forms.ComboBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.UnitID = New System.Windows.Forms.TextBox()
        Me.AxREXUSB61MK2 = New AxREXUSB61MK2Lib.AxREXUSB61MK2()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.btnSetID = New System.Windows.Forms.Button()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.AxREXUSB61MK2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'label41
        '
        Me.label41.AutoSize = True
        Me.label41.Location = New System.Drawing.Point(18, 110)
        Me.label41.Name = "label41"
        Me.label41.Size = New System.Drawing.Size(119, 12)
        Me.label41.TabIndex = 29
        Me.label41.Text = "Erase実行時の書込値"
        Me.label41.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmbRingp
        '
        Me.cmbRingp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRingp.FormattingEnabled = True
        Me.cmbRingp.Location = New System.Drawing.Point(125, 30)
        Me.cmbRingp.Name = "cmbRingp"
        Me.cmbRingp.Size = New System.Drawing.Size(65, 20)
        Me.cmbRingp.TabIndex = 1
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.btnReadConfigFile)
        Me.GroupBox11.Controls.Add(Me.btnWriteConfigFile)
        Me.GroupBox11.Location = New System.Drawing.Point(246, 18)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(170, 35)
        Me.GroupBox11.TabIndex = 14
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "コンフィグ設定ファイル"
        '
        'btnReadConfigFile
        '
        Me.btnReadConfigFile.Location = New System.Drawing.Point(15, 10)
        Me.btnReadConfigFile.Name = "btnReadConfigFile"
        Me.btnReadConfigFile.Size = New System.Drawing.Size(65, 20)
        Me.btnReadConfigFile.TabIndex = 0
        Me.btnReadConfigFile.Text = "開く"
        Me.btnReadConfigFile.UseVisualStyleBackColor = True
        '
        'btnWriteConfigFile
        '
        Me.btnWriteConfigFile.Location = New System.Drawing.Point(92, 10)
        Me.btnWriteConfigFile.Name = "btnWriteConfigFile"
        Me.btnWriteConfigFile.Size = New System.Drawing.Size(65, 20)
        Me.btnWriteConfigFile.TabIndex = 1
        Me.btnWriteConfigFile.Text = "保存"
        Me.btnWriteConfigFile.UseVisualStyleBackColor = True
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(15, 34)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(101, 12)
        Me.Label57.TabIndex = 0
        Me.Label57.Text = "ページ領域を使用"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmbRing
        '
        Me.cmbRing.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRing.FormattingEnabled = True
        Me.cmbRing.Location = New System.Drawing.Point(125, 10)
        Me.cmbRing.Name = "cmbRing"
        Me.cmbRing.Size = New System.Drawing.Size(65, 20)
        Me.cmbRing.TabIndex = 0
        '
        'label10
        '
        Me.label10.AutoSize = True
        Me.label10.Location = New System.Drawing.Point(15, 14)
        Me.label10.Name = "label10"
        Me.label10.Size = New System.Drawing.Size(101, 12)
        Me.label10.TabIndex = 0
        Me.label10.Text = "メモリ領域を使用"
        Me.label10.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'label13
        '
        Me.label13.AutoSize = True
        Me.label13.Location = New System.Drawing.Point(15, 13)
        Me.label13.Name = "label13"
        Me.label13.Size = New System.Drawing.Size(29, 12)
        Me.label13.TabIndex = 0
        Me.label13.Text = "READ"
        Me.label13.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'label40
        '
        Me.label40.AutoSize = True
        Me.label40.Location = New System.Drawing.Point(195, 313)
        Me.label40.Name = "label40"
        Me.label40.Size = New System.Drawing.Size(11, 12)
        Me.label40.TabIndex = 0
        Me.label40.Text = "h"
        Me.label40.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'QFPP
        '
        Me.QFPP.Location = New System.Drawing.Point(155, 310)
        Me.QFPP.MaxLength = 2
        Me.QFPP.Name = "QFPP"
        Me.QFPP.Size = New System.Drawing.Size(35, 19)
        Me.QFPP.TabIndex = 15
        Me.QFPP.Text = "0"
        Me.QFPP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'label38
        '
        Me.label38.AutoSize = True
        Me.label38.Location = New System.Drawing.Point(195, 293)
        Me.label38.Name = "label38"
        Me.label38.Size = New System.Drawing.Size(11, 12)
        Me.label38.TabIndex = 0
        Me.label38.Text = "h"
        Me.label38.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'DFPP
        '
        Me.DFPP.Location = New System.Drawing.Point(155, 290)
        Me.DFPP.MaxLength = 2
        Me.DFPP.Name = "DFPP"
        Me.DFPP.Size = New System.Drawing.Size(35, 19)
        Me.DFPP.TabIndex = 14
        Me.DFPP.Text = "0"
        Me.DFPP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'label37
        '
        Me.label37.AutoSize = True
        Me.label37.Location = New System.Drawing.Point(15, 293)
        Me.label37.Name = "label37"
        Me.label37.Size = New System.Drawing.Size(29, 12)
        Me.label37.TabIndex = 0
        Me.label37.Text = "DFPP"
        Me.label37.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'label36
        '
        Me.label36.AutoSize = True
        Me.label36.Location = New System.Drawing.Point(195, 273)
        Me.label36.Name = "label36"
        Me.label36.Size = New System.Drawing.Size(11, 12)
        Me.label36.TabIndex = 0
        Me.label36.Text = "h"
        Me.label36.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'label39
        '
        Me.label39.AutoSize = True
        Me.label39.Location = New System.Drawing.Point(15, 313)
        Me.label39.Name = "label39"
        Me.label39.Size = New System.Drawing.Size(29, 12)
        Me.label39.TabIndex = 0
        Me.label39.Text = "QFPP"
        Me.label39.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.cmbRingp)
        Me.GroupBox7.Controls.Add(Me.Label57)
        Me.GroupBox7.Controls.Add(Me.cmbRing)
        Me.GroupBox7.Controls.Add(Me.label10)
        Me.GroupBox7.Location = New System.Drawing.Point(230, 71)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(215, 55)
        Me.GroupBox7.TabIndex = 12
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "リングバッファ"
        '
        'label35
        '
        Me.label35.AutoSize = True
        Me.label35.Location = New System.Drawing.Point(15, 273)
        Me.label35.Name = "label35"
        Me.label35.Size = New System.Drawing.Size(23, 12)
        Me.label35.TabIndex = 0
        Me.label35.Text = "QPP"
        Me.label35.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'label34
        '
        Me.label34.AutoSize = True
        Me.label34.Location = New System.Drawing.Point(195, 253)
        Me.label34.Name = "label34"
        Me.label34.Size = New System.Drawing.Size(11, 12)
        Me.label34.TabIndex = 0
        Me.label34.Text = "h"
        Me.label34.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'DPP
        '
        Me.DPP.Location = New System.Drawing.Point(155, 250)
        Me.DPP.MaxLength = 2
        Me.DPP.Name = "DPP"
        Me.DPP.Size = New System.Drawing.Size(35, 19)
        Me.DPP.TabIndex = 12
        Me.DPP.Text = "0"
        Me.DPP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'label33
        '
        Me.label33.AutoSize = True
        Me.label33.Location = New System.Drawing.Point(15, 253)
        Me.label33.Name = "label33"
        Me.label33.Size = New System.Drawing.Size(23, 12)
        Me.label33.TabIndex = 0
        Me.label33.Text = "DPP"
        Me.label33.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'label7
        '
        Me.label7.AutoSize = True
        Me.label7.Location = New System.Drawing.Point(195, 93)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(11, 12)
        Me.label7.TabIndex = 0
        Me.label7.Text = "h"
        Me.label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'label32
        '
        Me.label32.AutoSize = True
        Me.label32.Location = New System.Drawing.Point(195, 233)
        Me.label32.Name = "label32"
        Me.label32.Size = New System.Drawing.Size(11, 12)
        Me.label32.TabIndex = 0
        Me.label32.Text = "h"
        Me.label32.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'QFOR
        '
        Me.QFOR.Location = New System.Drawing.Point(155, 230)
        Me.QFOR.MaxLength = 2
        Me.QFOR.Name = "QFOR"
        Me.QFOR.Size = New System.Drawing.Size(35, 19)
        Me.QFOR.TabIndex = 11
        Me.QFOR.Text = "0"
        Me.QFOR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RDSR
        '
        Me.RDSR.Location = New System.Drawing.Point(155, 90)
        Me.RDSR.MaxLength = 2
        Me.RDSR.Name = "RDSR"
        Me.RDSR.Size = New System.Drawing.Size(35, 19)
        Me.RDSR.TabIndex = 4
        Me.RDSR.Text = "0"
        Me.RDSR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'label31
        '
        Me.label31.AutoSize = True
        Me.label31.Location = New System.Drawing.Point(15, 233)
        Me.label31.Name = "label31"
        Me.label31.Size = New System.Drawing.Size(29, 12)
        Me.label31.TabIndex = 0
        Me.label31.Text = "QFOR"
        Me.label31.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'label9
        '
        Me.label9.AutoSize = True
        Me.label9.Location = New System.Drawing.Point(195, 113)
        Me.label9.Name = "label9"
        Me.label9.Size = New System.Drawing.Size(11, 12)
        Me.label9.TabIndex = 0
        Me.label9.Text = "h"
        Me.label9.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'CH1
        '
        Me.CH1.AutoSize = True
        Me.CH1.Location = New System.Drawing.Point(72, 16)
        Me.CH1.Name = "CH1"
        Me.CH1.Size = New System.Drawing.Size(41, 16)
        Me.CH1.TabIndex = 0
        Me.CH1.TabStop = True
        Me.CH1.Text = "ch1"
        Me.CH1.UseVisualStyleBackColor = True
        '
        'btnReadConfig
        '
        Me.btnReadConfig.Location = New System.Drawing.Point(83, 493)
        Me.btnReadConfig.Name = "btnReadConfig"
        Me.btnReadConfig.Size = New System.Drawing.Size(119, 35)
        Me.btnReadConfig.TabIndex = 15
        Me.btnReadConfig.Text = "読込"
        Me.btnReadConfig.UseVisualStyleBackColor = True
        '
        'btnReadStatus
        '
        Me.btnReadStatus.Location = New System.Drawing.Point(14, 67)
        Me.btnReadStatus.Name = "btnReadStatus"
        Me.btnReadStatus.Size = New System.Drawing.Size(65, 20)
        Me.btnReadStatus.TabIndex = 6
        Me.btnReadStatus.Text = "読込"
        Me.btnReadStatus.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CH1)
        Me.GroupBox1.Controls.Add(Me.CH0)
        Me.GroupBox1.Location = New System.Drawing.Point(136, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(123, 35)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "チャンネル"
        '
        'CH0
        '
        Me.CH0.AutoSize = True
        Me.CH0.Location = New System.Drawing.Point(16, 16)
        Me.CH0.Name = "CH0"
        Me.CH0.Size = New System.Drawing.Size(41, 16)
        Me.CH0.TabIndex = 0
        Me.CH0.TabStop = True
        Me.CH0.Text = "ch0"
        Me.CH0.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.btnReadStatus)
        Me.GroupBox10.Controls.Add(Me.btnWriteStatus)
        Me.GroupBox10.Controls.Add(Me.Label65)
        Me.GroupBox10.Controls.Add(Me.Label64)
        Me.GroupBox10.Controls.Add(Me.Reg)
        Me.GroupBox10.Controls.Add(Me.Inst)
        Me.GroupBox10.Controls.Add(Me.Label61)
        Me.GroupBox10.Controls.Add(Me.Label60)
        Me.GroupBox10.Location = New System.Drawing.Point(12, 327)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(214, 105)
        Me.GroupBox10.TabIndex = 5
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "ステータス"
        '
        'btnWriteStatus
        '
        Me.btnWriteStatus.Location = New System.Drawing.Point(124, 67)
        Me.btnWriteStatus.Name = "btnWriteStatus"
        Me.btnWriteStatus.Size = New System.Drawing.Size(65, 20)
        Me.btnWriteStatus.TabIndex = 7
        Me.btnWriteStatus.Text = "書込"
        Me.btnWriteStatus.UseVisualStyleBackColor = True
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(195, 43)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(11, 12)
        Me.Label65.TabIndex = 0
        Me.Label65.Text = "h"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(195, 24)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(11, 12)
        Me.Label64.TabIndex = 0
        Me.Label64.Text = "h"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Reg
        '
        Me.Reg.Location = New System.Drawing.Point(140, 40)
        Me.Reg.Name = "Reg"
        Me.Reg.Size = New System.Drawing.Size(48, 19)
        Me.Reg.TabIndex = 3
        '
        'Inst
        '
        Me.Inst.Location = New System.Drawing.Point(140, 21)
        Me.Inst.Name = "Inst"
        Me.Inst.ReadOnly = True
        Me.Inst.Size = New System.Drawing.Size(48, 19)
        Me.Inst.TabIndex = 2
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(12, 40)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(65, 12)
        Me.Label61.TabIndex = 1
        Me.Label61.Text = "レジスタ値"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(12, 22)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(113, 12)
        Me.Label60.TabIndex = 1
        Me.Label60.Text = "インストラクション"
        '
        'cmbEraseValue
        '
        Me.cmbEraseValue.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEraseValue.FormattingEnabled = True
        Me.cmbEraseValue.Location = New System.Drawing.Point(143, 107)
        Me.cmbEraseValue.Name = "cmbEraseValue"
        Me.cmbEraseValue.Size = New System.Drawing.Size(50, 20)
        Me.cmbEraseValue.TabIndex = 4
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(14, 12)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(65, 12)
        Me.Label53.TabIndex = 6
        Me.Label53.Text = "オフセット"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Msg
        '
        Me.Msg.AutoSize = True
        Me.Msg.Location = New System.Drawing.Point(282, 600)
        Me.Msg.Name = "Msg"
        Me.Msg.Size = New System.Drawing.Size(17, 12)
        Me.Msg.TabIndex = 33
        Me.Msg.Text = "＿"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(14, 32)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(53, 12)
        Me.Label54.TabIndex = 5
        Me.Label54.Text = "データ長"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'DummyTextBox
        '
        Me.DummyTextBox.Location = New System.Drawing.Point(88, 29)
        Me.DummyTextBox.MaxLength = 2
        Me.DummyTextBox.Name = "DummyTextBox"
        Me.DummyTextBox.Size = New System.Drawing.Size(18, 19)
        Me.DummyTextBox.TabIndex = 24
        Me.DummyTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.DummyTextBox.Visible = False
        '
        'ReadListview
        '
        Me.ReadListview.FullRowSelect = True
        Me.ReadListview.Location = New System.Drawing.Point(6, 51)
        Me.ReadListview.Name = "ReadListview"
        Me.ReadListview.Size = New System.Drawing.Size(210, 181)
        Me.ReadListview.TabIndex = 25
        Me.ReadListview.UseCompatibleStateImageBehavior = False
        Me.ReadListview.View = System.Windows.Forms.View.Details
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(195, 32)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(11, 12)
        Me.Label56.TabIndex = 4
        Me.Label56.Text = "h"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btnWriteConfig
        '
        Me.btnWriteConfig.Location = New System.Drawing.Point(247, 493)
        Me.btnWriteConfig.Name = "btnWriteConfig"
        Me.btnWriteConfig.Size = New System.Drawing.Size(119, 35)
        Me.btnWriteConfig.TabIndex = 16
        Me.btnWriteConfig.Text = "書込"
        Me.btnWriteConfig.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.DummyTextBox)
        Me.GroupBox4.Controls.Add(Me.ReadListview)
        Me.GroupBox4.Controls.Add(Me.Offset)
        Me.GroupBox4.Controls.Add(Me.DataLength)
        Me.GroupBox4.Controls.Add(Me.Label55)
        Me.GroupBox4.Controls.Add(Me.Label56)
        Me.GroupBox4.Controls.Add(Me.Label54)
        Me.GroupBox4.Controls.Add(Me.Label53)
        Me.GroupBox4.Controls.Add(Me.btnReadData)
        Me.GroupBox4.Controls.Add(Me.btnWriteData)
        Me.GroupBox4.Location = New System.Drawing.Point(10, 58)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(238, 263)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "データ"
        '
        'Offset
        '
        Me.Offset.Location = New System.Drawing.Point(124, 9)
        Me.Offset.MaxLength = 4
        Me.Offset.Name = "Offset"
        Me.Offset.Size = New System.Drawing.Size(65, 19)
        Me.Offset.TabIndex = 0
        Me.Offset.Text = "0"
        Me.Offset.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DataLength
        '
        Me.DataLength.Location = New System.Drawing.Point(124, 29)
        Me.DataLength.MaxLength = 4
        Me.DataLength.Name = "DataLength"
        Me.DataLength.Size = New System.Drawing.Size(65, 19)
        Me.DataLength.TabIndex = 1
        Me.DataLength.Text = "10"
        Me.DataLength.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(195, 12)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(11, 12)
        Me.Label55.TabIndex = 7
        Me.Label55.Text = "h"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btnReadData
        '
        Me.btnReadData.Location = New System.Drawing.Point(31, 238)
        Me.btnReadData.Name = "btnReadData"
        Me.btnReadData.Size = New System.Drawing.Size(65, 20)
        Me.btnReadData.TabIndex = 2
        Me.btnReadData.Text = "読込"
        Me.btnReadData.UseVisualStyleBackColor = True
        '
        'btnWriteData
        '
        Me.btnWriteData.Location = New System.Drawing.Point(141, 238)
        Me.btnWriteData.Name = "btnWriteData"
        Me.btnWriteData.Size = New System.Drawing.Size(65, 20)
        Me.btnWriteData.TabIndex = 3
        Me.btnWriteData.Text = "書込"
        Me.btnWriteData.UseVisualStyleBackColor = True
        '
        'QPP
        '
        Me.QPP.Location = New System.Drawing.Point(155, 270)
        Me.QPP.MaxLength = 2
        Me.QPP.Name = "QPP"
        Me.QPP.Size = New System.Drawing.Size(35, 19)
        Me.QPP.TabIndex = 13
        Me.QPP.Text = "0"
        Me.QPP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'label30
        '
        Me.label30.AutoSize = True
        Me.label30.Location = New System.Drawing.Point(195, 213)
        Me.label30.Name = "label30"
        Me.label30.Size = New System.Drawing.Size(11, 12)
        Me.label30.TabIndex = 0
        Me.label30.Text = "h"
        Me.label30.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.label13)
        Me.GroupBox6.Controls.Add(Me.label40)
        Me.GroupBox6.Controls.Add(Me.QFPP)
        Me.GroupBox6.Controls.Add(Me.label39)
        Me.GroupBox6.Controls.Add(Me.label38)
        Me.GroupBox6.Controls.Add(Me.DFPP)
        Me.GroupBox6.Controls.Add(Me.label37)
        Me.GroupBox6.Controls.Add(Me.label36)
        Me.GroupBox6.Controls.Add(Me.QPP)
        Me.GroupBox6.Controls.Add(Me.label35)
        Me.GroupBox6.Controls.Add(Me.label34)
        Me.GroupBox6.Controls.Add(Me.DPP)
        Me.GroupBox6.Controls.Add(Me.label33)
        Me.GroupBox6.Controls.Add(Me.label7)
        Me.GroupBox6.Controls.Add(Me.label32)
        Me.GroupBox6.Controls.Add(Me.QFOR)
        Me.GroupBox6.Controls.Add(Me.RDSR)
        Me.GroupBox6.Controls.Add(Me.label31)
        Me.GroupBox6.Controls.Add(Me.label9)
        Me.GroupBox6.Controls.Add(Me.label30)
        Me.GroupBox6.Controls.Add(Me.label6)
        Me.GroupBox6.Controls.Add(Me.label8)
        Me.GroupBox6.Controls.Add(Me.DFOR)
        Me.GroupBox6.Controls.Add(Me.WRSR)
        Me.GroupBox6.Controls.Add(Me.label29)
        Me.GroupBox6.Controls.Add(Me.label28)
        Me.GroupBox6.Controls.Add(Me.QOR)
        Me.GroupBox6.Controls.Add(Me.label27)
        Me.GroupBox6.Controls.Add(Me.label26)
        Me.GroupBox6.Controls.Add(Me.DOR)
        Me.GroupBox6.Controls.Add(Me.label25)
        Me.GroupBox6.Controls.Add(Me.label24)
        Me.GroupBox6.Controls.Add(Me.CE)
        Me.GroupBox6.Controls.Add(Me.READ)
        Me.GroupBox6.Controls.Add(Me.label23)
        Me.GroupBox6.Controls.Add(Me.label14)
        Me.GroupBox6.Controls.Add(Me.label22)
        Me.GroupBox6.Controls.Add(Me.label15)
        Me.GroupBox6.Controls.Add(Me.PE)
        Me.GroupBox6.Controls.Add(Me.WRITE)
        Me.GroupBox6.Controls.Add(Me.label21)
        Me.GroupBox6.Controls.Add(Me.label16)
        Me.GroupBox6.Controls.Add(Me.label20)
        Me.GroupBox6.Controls.Add(Me.label17)
        Me.GroupBox6.Controls.Add(Me.WRDI)
        Me.GroupBox6.Controls.Add(Me.WREN)
        Me.GroupBox6.Controls.Add(Me.label19)
        Me.GroupBox6.Controls.Add(Me.label18)
        Me.GroupBox6.Location = New System.Drawing.Point(229, 132)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(215, 335)
        Me.GroupBox6.TabIndex = 13
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "インストラクション"
        '
        'label6
        '
        Me.label6.AutoSize = True
        Me.label6.Location = New System.Drawing.Point(15, 93)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(29, 12)
        Me.label6.TabIndex = 0
        Me.label6.Text = "RDSR"
        Me.label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'label8
        '
        Me.label8.AutoSize = True
        Me.label8.Location = New System.Drawing.Point(15, 113)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(29, 12)
        Me.label8.TabIndex = 0
        Me.label8.Text = "WRSR"
        Me.label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'DFOR
        '
        Me.DFOR.Location = New System.Drawing.Point(155, 210)
        Me.DFOR.MaxLength = 2
        Me.DFOR.Name = "DFOR"
        Me.DFOR.Size = New System.Drawing.Size(35, 19)
        Me.DFOR.TabIndex = 10
        Me.DFOR.Text = "0"
        Me.DFOR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'WRSR
        '
        Me.WRSR.Location = New System.Drawing.Point(155, 110)
        Me.WRSR.MaxLength = 2
        Me.WRSR.Name = "WRSR"
        Me.WRSR.Size = New System.Drawing.Size(35, 19)
        Me.WRSR.TabIndex = 5
        Me.WRSR.Text = "0"
        Me.WRSR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'label29
        '
        Me.label29.AutoSize = True
        Me.label29.Location = New System.Drawing.Point(15, 213)
        Me.label29.Name = "label29"
        Me.label29.Size = New System.Drawing.Size(29, 12)
        Me.label29.TabIndex = 0
        Me.label29.Text = "DFOR"
        Me.label29.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'label28
        '
        Me.label28.AutoSize = True
        Me.label28.Location = New System.Drawing.Point(195, 193)
        Me.label28.Name = "label28"
        Me.label28.Size = New System.Drawing.Size(11, 12)
        Me.label28.TabIndex = 0
        Me.label28.Text = "h"
        Me.label28.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'QOR
        '
        Me.QOR.Location = New System.Drawing.Point(155, 190)
        Me.QOR.MaxLength = 2
        Me.QOR.Name = "QOR"
        Me.QOR.Size = New System.Drawing.Size(35, 19)
        Me.QOR.TabIndex = 9
        Me.QOR.Text = "0"
        Me.QOR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'label27
        '
        Me.label27.AutoSize = True
        Me.label27.Location = New System.Drawing.Point(15, 193)
        Me.label27.Name = "label27"
        Me.label27.Size = New System.Drawing.Size(23, 12)
        Me.label27.TabIndex = 0
        Me.label27.Text = "QOR"
        Me.label27.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'label26
        '
        Me.label26.AutoSize = True
        Me.label26.Location = New System.Drawing.Point(195, 173)
        Me.label26.Name = "label26"
        Me.label26.Size = New System.Drawing.Size(11, 12)
        Me.label26.TabIndex = 0
        Me.label26.Text = "h"
        Me.label26.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'DOR
        '
        Me.DOR.Location = New System.Drawing.Point(155, 170)
        Me.DOR.MaxLength = 2
        Me.DOR.Name = "DOR"
        Me.DOR.Size = New System.Drawing.Size(35, 19)
        Me.DOR.TabIndex = 8
        Me.DOR.Text = "0"
        Me.DOR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'label25
        '
        Me.label25.AutoSize = True
        Me.label25.Location = New System.Drawing.Point(15, 173)
        Me.label25.Name = "label25"
        Me.label25.Size = New System.Drawing.Size(23, 12)
        Me.label25.TabIndex = 0
        Me.label25.Text = "DOR"
        Me.label25.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'label24
        '
        Me.label24.AutoSize = True
        Me.label24.Location = New System.Drawing.Point(195, 153)
        Me.label24.Name = "label24"
        Me.label24.Size = New System.Drawing.Size(11, 12)
        Me.label24.TabIndex = 0
        Me.label24.Text = "h"
        Me.label24.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'CE
        '
        Me.CE.Location = New System.Drawing.Point(155, 150)
        Me.CE.MaxLength = 2
        Me.CE.Name = "CE"
        Me.CE.Size = New System.Drawing.Size(35, 19)
        Me.CE.TabIndex = 7
        Me.CE.Text = "0"
        Me.CE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'READ
        '
        Me.READ.Location = New System.Drawing.Point(155, 10)
        Me.READ.MaxLength = 2
        Me.READ.Name = "READ"
        Me.READ.Size = New System.Drawing.Size(35, 19)
        Me.READ.TabIndex = 0
        Me.READ.Text = "0"
        Me.READ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'label23
        '
        Me.label23.AutoSize = True
        Me.label23.Location = New System.Drawing.Point(15, 153)
        Me.label23.Name = "label23"
        Me.label23.Size = New System.Drawing.Size(17, 12)
        Me.label23.TabIndex = 0
        Me.label23.Text = "CE"
        Me.label23.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'label14
        '
        Me.label14.AutoSize = True
        Me.label14.Location = New System.Drawing.Point(195, 13)
        Me.label14.Name = "label14"
        Me.label14.Size = New System.Drawing.Size(11, 12)
        Me.label14.TabIndex = 0
        Me.label14.Text = "h"
        Me.label14.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'label22
        '
        Me.label22.AutoSize = True
        Me.label22.Location = New System.Drawing.Point(195, 133)
        Me.label22.Name = "label22"
        Me.label22.Size = New System.Drawing.Size(11, 12)
        Me.label22.TabIndex = 0
        Me.label22.Text = "h"
        Me.label22.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'label15
        '
        Me.label15.AutoSize = True
        Me.label15.Location = New System.Drawing.Point(15, 33)
        Me.label15.Name = "label15"
        Me.label15.Size = New System.Drawing.Size(35, 12)
        Me.label15.TabIndex = 0
        Me.label15.Text = "WRITE"
        Me.label15.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'PE
        '
        Me.PE.Location = New System.Drawing.Point(155, 130)
        Me.PE.MaxLength = 2
        Me.PE.Name = "PE"
        Me.PE.Size = New System.Drawing.Size(35, 19)
        Me.PE.TabIndex = 6
        Me.PE.Text = "0"
        Me.PE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'WRITE
        '
        Me.WRITE.Location = New System.Drawing.Point(155, 30)
        Me.WRITE.MaxLength = 2
        Me.WRITE.Name = "WRITE"
        Me.WRITE.Size = New System.Drawing.Size(35, 19)
        Me.WRITE.TabIndex = 1
        Me.WRITE.Text = "0"
        Me.WRITE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'label21
        '
        Me.label21.AutoSize = True
        Me.label21.Location = New System.Drawing.Point(15, 133)
        Me.label21.Name = "label21"
        Me.label21.Size = New System.Drawing.Size(17, 12)
        Me.label21.TabIndex = 0
        Me.label21.Text = "PE"
        Me.label21.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'label16
        '
        Me.label16.AutoSize = True
        Me.label16.Location = New System.Drawing.Point(195, 33)
        Me.label16.Name = "label16"
        Me.label16.Size = New System.Drawing.Size(11, 12)
        Me.label16.TabIndex = 0
        Me.label16.Text = "h"
        Me.label16.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'label20
        '
        Me.label20.AutoSize = True
        Me.label20.Location = New System.Drawing.Point(195, 73)
        Me.label20.Name = "label20"
        Me.label20.Size = New System.Drawing.Size(11, 12)
        Me.label20.TabIndex = 0
        Me.label20.Text = "h"
        Me.label20.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'label17
        '
        Me.label17.AutoSize = True
        Me.label17.Location = New System.Drawing.Point(15, 53)
        Me.label17.Name = "label17"
        Me.label17.Size = New System.Drawing.Size(29, 12)
        Me.label17.TabIndex = 0
        Me.label17.Text = "WREN"
        Me.label17.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'WRDI
        '
        Me.WRDI.Location = New System.Drawing.Point(155, 70)
        Me.WRDI.MaxLength = 2
        Me.WRDI.Name = "WRDI"
        Me.WRDI.Size = New System.Drawing.Size(35, 19)
        Me.WRDI.TabIndex = 3
        Me.WRDI.Text = "0"
        Me.WRDI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'WREN
        '
        Me.WREN.Location = New System.Drawing.Point(155, 50)
        Me.WREN.MaxLength = 2
        Me.WREN.Name = "WREN"
        Me.WREN.Size = New System.Drawing.Size(35, 19)
        Me.WREN.TabIndex = 2
        Me.WREN.Text = "0"
        Me.WREN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'label19
        '
        Me.label19.AutoSize = True
        Me.label19.Location = New System.Drawing.Point(15, 73)
        Me.label19.Name = "label19"
        Me.label19.Size = New System.Drawing.Size(29, 12)
        Me.label19.TabIndex = 0
        Me.label19.Text = "WRDI"
        Me.label19.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'label18
        '
        Me.label18.AutoSize = True
        Me.label18.Location = New System.Drawing.Point(195, 53)
        Me.label18.Name = "label18"
        Me.label18.Size = New System.Drawing.Size(11, 12)
        Me.label18.TabIndex = 0
        Me.label18.Text = "h"
        Me.label18.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.GroupBox8)
        Me.GroupBox3.Controls.Add(Me.label43)
        Me.GroupBox3.Controls.Add(Me.cmbBitWidth)
        Me.GroupBox3.Controls.Add(Me.cmbSampTiming)
        Me.GroupBox3.Controls.Add(Me.label44)
        Me.GroupBox3.Controls.Add(Me.cmbFB)
        Me.GroupBox3.Controls.Add(Me.label45)
        Me.GroupBox3.Controls.Add(Me.cmbSS_A)
        Me.GroupBox3.Controls.Add(Me.label49)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Label70)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.cmbPageSize)
        Me.GroupBox3.Controls.Add(Me.label5)
        Me.GroupBox3.Controls.Add(Me.cmbEraseValue)
        Me.GroupBox3.Controls.Add(Me.cmbSubAdrsCount)
        Me.GroupBox3.Controls.Add(Me.label4)
        Me.GroupBox3.Controls.Add(Me.label11)
        Me.GroupBox3.Controls.Add(Me.cmbEN)
        Me.GroupBox3.Controls.Add(Me.label12)
        Me.GroupBox3.Controls.Add(Me.WriteCycle)
        Me.GroupBox3.Controls.Add(Me.label41)
        Me.GroupBox3.Controls.Add(Me.label42)
        Me.GroupBox3.Controls.Add(Me.EraseTime)
        Me.GroupBox3.Controls.Add(Me.Label58)
        Me.GroupBox3.Controls.Add(Me.DummyCycle)
        Me.GroupBox3.Controls.Add(Me.GroupBox6)
        Me.GroupBox3.Controls.Add(Me.GroupBox7)
        Me.GroupBox3.Controls.Add(Me.GroupBox11)
        Me.GroupBox3.Controls.Add(Me.btnReadConfig)
        Me.GroupBox3.Controls.Add(Me.btnWriteConfig)
        Me.GroupBox3.Location = New System.Drawing.Point(264, 58)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(458, 539)
        Me.GroupBox3.TabIndex = 6
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "コンフィグ設定"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.label46)
        Me.GroupBox8.Controls.Add(Me.cmbST)
        Me.GroupBox8.Controls.Add(Me.cmbWPEN)
        Me.GroupBox8.Controls.Add(Me.Label59)
        Me.GroupBox8.Controls.Add(Me.label48)
        Me.GroupBox8.Controls.Add(Me.cmbWEL)
        Me.GroupBox8.Controls.Add(Me.label47)
        Me.GroupBox8.Controls.Add(Me.cmbWIP)
        Me.GroupBox8.Location = New System.Drawing.Point(8, 308)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(215, 180)
        Me.GroupBox8.TabIndex = 11
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "自動制御"
        '
        'label46
        '
        Me.label46.AutoSize = True
        Me.label46.Location = New System.Drawing.Point(15, 15)
        Me.label46.Name = "label46"
        Me.label46.Size = New System.Drawing.Size(131, 12)
        Me.label46.TabIndex = 0
        Me.label46.Text = "ライトインプロセスbit"
        Me.label46.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmbST
        '
        Me.cmbST.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbST.FormattingEnabled = True
        Me.cmbST.Location = New System.Drawing.Point(135, 147)
        Me.cmbST.Name = "cmbST"
        Me.cmbST.Size = New System.Drawing.Size(80, 20)
        Me.cmbST.TabIndex = 3
        '
        'cmbWPEN
        '
        Me.cmbWPEN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWPEN.FormattingEnabled = True
        Me.cmbWPEN.Location = New System.Drawing.Point(135, 107)
        Me.cmbWPEN.Name = "cmbWPEN"
        Me.cmbWPEN.Size = New System.Drawing.Size(80, 20)
        Me.cmbWPEN.TabIndex = 2
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(15, 132)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(131, 12)
        Me.Label59.TabIndex = 0
        Me.Label59.Text = "ステータスレジスタbit"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'label48
        '
        Me.label48.AutoSize = True
        Me.label48.Location = New System.Drawing.Point(15, 92)
        Me.label48.Name = "label48"
        Me.label48.Size = New System.Drawing.Size(179, 12)
        Me.label48.TabIndex = 0
        Me.label48.Text = "ライトプロテクトイネーブルbit"
        Me.label48.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmbWEL
        '
        Me.cmbWEL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWEL.FormattingEnabled = True
        Me.cmbWEL.Location = New System.Drawing.Point(135, 67)
        Me.cmbWEL.Name = "cmbWEL"
        Me.cmbWEL.Size = New System.Drawing.Size(80, 20)
        Me.cmbWEL.TabIndex = 1
        '
        'label47
        '
        Me.label47.AutoSize = True
        Me.label47.Location = New System.Drawing.Point(15, 53)
        Me.label47.Name = "label47"
        Me.label47.Size = New System.Drawing.Size(155, 12)
        Me.label47.TabIndex = 0
        Me.label47.Text = "ライトイネーブルラッチbit"
        Me.label47.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmbWIP
        '
        Me.cmbWIP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWIP.FormattingEnabled = True
        Me.cmbWIP.Location = New System.Drawing.Point(135, 28)
        Me.cmbWIP.Name = "cmbWIP"
        Me.cmbWIP.Size = New System.Drawing.Size(80, 20)
        Me.cmbWIP.TabIndex = 0
        '
        'label43
        '
        Me.label43.AutoSize = True
        Me.label43.Location = New System.Drawing.Point(18, 226)
        Me.label43.Name = "label43"
        Me.label43.Size = New System.Drawing.Size(137, 12)
        Me.label43.TabIndex = 45
        Me.label43.Text = "サンプリングタイミング"
        Me.label43.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmbBitWidth
        '
        Me.cmbBitWidth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBitWidth.FormattingEnabled = True
        Me.cmbBitWidth.Location = New System.Drawing.Point(138, 202)
        Me.cmbBitWidth.Name = "cmbBitWidth"
        Me.cmbBitWidth.Size = New System.Drawing.Size(80, 20)
        Me.cmbBitWidth.TabIndex = 7
        '
        'cmbSampTiming
        '
        Me.cmbSampTiming.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSampTiming.FormattingEnabled = True
        Me.cmbSampTiming.Location = New System.Drawing.Point(138, 242)
        Me.cmbSampTiming.Name = "cmbSampTiming"
        Me.cmbSampTiming.Size = New System.Drawing.Size(80, 20)
        Me.cmbSampTiming.TabIndex = 8
        '
        'label44
        '
        Me.label44.AutoSize = True
        Me.label44.Location = New System.Drawing.Point(18, 266)
        Me.label44.Name = "label44"
        Me.label44.Size = New System.Drawing.Size(101, 12)
        Me.label44.TabIndex = 42
        Me.label44.Text = "データーオーダー"
        Me.label44.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmbFB
        '
        Me.cmbFB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFB.FormattingEnabled = True
        Me.cmbFB.Location = New System.Drawing.Point(138, 262)
        Me.cmbFB.Name = "cmbFB"
        Me.cmbFB.Size = New System.Drawing.Size(80, 20)
        Me.cmbFB.TabIndex = 9
        '
        'label45
        '
        Me.label45.AutoSize = True
        Me.label45.Location = New System.Drawing.Point(18, 286)
        Me.label45.Name = "label45"
        Me.label45.Size = New System.Drawing.Size(101, 12)
        Me.label45.TabIndex = 43
        Me.label45.Text = "スレーブセレクト"
        Me.label45.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmbSS_A
        '
        Me.cmbSS_A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSS_A.FormattingEnabled = True
        Me.cmbSS_A.Location = New System.Drawing.Point(138, 282)
        Me.cmbSS_A.Name = "cmbSS_A"
        Me.cmbSS_A.Size = New System.Drawing.Size(80, 20)
        Me.cmbSS_A.TabIndex = 10
        '
        'label49
        '
        Me.label49.AutoSize = True
        Me.label49.Location = New System.Drawing.Point(18, 188)
        Me.label49.Name = "label49"
        Me.label49.Size = New System.Drawing.Size(161, 12)
        Me.label49.TabIndex = 44
        Me.label49.Text = "インストラクションビット数"
        Me.label49.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(199, 172)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(23, 12)
        Me.Label2.TabIndex = 41
        Me.Label2.Text = "bit"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(199, 133)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(17, 12)
        Me.Label70.TabIndex = 41
        Me.Label70.Text = "ms"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(199, 95)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 12)
        Me.Label1.TabIndex = 41
        Me.Label1.Text = "ms"
        '
        'cmbPageSize
        '
        Me.cmbPageSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPageSize.FormattingEnabled = True
        Me.cmbPageSize.Location = New System.Drawing.Point(128, 67)
        Me.cmbPageSize.Name = "cmbPageSize"
        Me.cmbPageSize.Size = New System.Drawing.Size(65, 20)
        Me.cmbPageSize.TabIndex = 2
        '
        'label5
        '
        Me.label5.AutoSize = True
        Me.label5.Location = New System.Drawing.Point(18, 67)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(77, 12)
        Me.label5.TabIndex = 32
        Me.label5.Text = "ページサイズ"
        Me.label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmbSubAdrsCount
        '
        Me.cmbSubAdrsCount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSubAdrsCount.FormattingEnabled = True
        Me.cmbSubAdrsCount.Location = New System.Drawing.Point(158, 46)
        Me.cmbSubAdrsCount.Name = "cmbSubAdrsCount"
        Me.cmbSubAdrsCount.Size = New System.Drawing.Size(35, 20)
        Me.cmbSubAdrsCount.TabIndex = 1
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.Location = New System.Drawing.Point(18, 46)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(125, 12)
        Me.label4.TabIndex = 33
        Me.label4.Text = "サブアドレスバイト数"
        Me.label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'label11
        '
        Me.label11.AutoSize = True
        Me.label11.Location = New System.Drawing.Point(18, 23)
        Me.label11.Name = "label11"
        Me.label11.Size = New System.Drawing.Size(89, 12)
        Me.label11.TabIndex = 28
        Me.label11.Text = "指定チャンネル"
        Me.label11.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmbEN
        '
        Me.cmbEN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEN.FormattingEnabled = True
        Me.cmbEN.Location = New System.Drawing.Point(128, 23)
        Me.cmbEN.Name = "cmbEN"
        Me.cmbEN.Size = New System.Drawing.Size(65, 20)
        Me.cmbEN.TabIndex = 0
        '
        'label12
        '
        Me.label12.AutoSize = True
        Me.label12.Location = New System.Drawing.Point(18, 87)
        Me.label12.Name = "label12"
        Me.label12.Size = New System.Drawing.Size(89, 12)
        Me.label12.TabIndex = 31
        Me.label12.Text = "ライトサイクル"
        Me.label12.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'WriteCycle
        '
        Me.WriteCycle.Location = New System.Drawing.Point(158, 88)
        Me.WriteCycle.MaxLength = 3
        Me.WriteCycle.Name = "WriteCycle"
        Me.WriteCycle.Size = New System.Drawing.Size(35, 19)
        Me.WriteCycle.TabIndex = 3
        Me.WriteCycle.Text = "0"
        Me.WriteCycle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'label42
        '
        Me.label42.AutoSize = True
        Me.label42.Location = New System.Drawing.Point(18, 129)
        Me.label42.Name = "label42"
        Me.label42.Size = New System.Drawing.Size(131, 12)
        Me.label42.TabIndex = 30
        Me.label42.Text = "Erase実行時の処理時間"
        Me.label42.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'EraseTime
        '
        Me.EraseTime.Location = New System.Drawing.Point(158, 126)
        Me.EraseTime.MaxLength = 2
        Me.EraseTime.Name = "EraseTime"
        Me.EraseTime.Size = New System.Drawing.Size(35, 19)
        Me.EraseTime.TabIndex = 5
        Me.EraseTime.Text = "0"
        Me.EraseTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(18, 148)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(149, 12)
        Me.Label58.TabIndex = 27
        Me.Label58.Text = "ダミーサイクル(ビット)数"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'DummyCycle
        '
        Me.DummyCycle.Location = New System.Drawing.Point(158, 165)
        Me.DummyCycle.MaxLength = 2
        Me.DummyCycle.Name = "DummyCycle"
        Me.DummyCycle.Size = New System.Drawing.Size(35, 19)
        Me.DummyCycle.TabIndex = 6
        Me.DummyCycle.Text = "0"
        Me.DummyCycle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(280, 16)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(53, 12)
        Me.Label68.TabIndex = 26
        Me.Label68.Text = "電源制御"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btnStart
        '
        Me.btnStart.Location = New System.Drawing.Point(15, 10)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(65, 20)
        Me.btnStart.TabIndex = 0
        Me.btnStart.Text = "開始"
        Me.btnStart.UseVisualStyleBackColor = True
        '
        'btnStop
        '
        Me.btnStop.Location = New System.Drawing.Point(108, 10)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(65, 20)
        Me.btnStop.TabIndex = 1
        Me.btnStop.Text = "停止"
        Me.btnStop.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnStart)
        Me.GroupBox2.Controls.Add(Me.btnStop)
        Me.GroupBox2.Location = New System.Drawing.Point(491, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(194, 35)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "スレーブ設定"
        '
        'cmbPower
        '
        Me.cmbPower.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPower.FormattingEnabled = True
        Me.cmbPower.Location = New System.Drawing.Point(363, 12)
        Me.cmbPower.Name = "cmbPower"
        Me.cmbPower.Size = New System.Drawing.Size(92, 20)
        Me.cmbPower.TabIndex = 2
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(341, 38)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(113, 12)
        Me.Label69.TabIndex = 24
        Me.Label69.Text = "(各種ボタンで反映)"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UnitID
        '
        Me.UnitID.Location = New System.Drawing.Point(13, 13)
        Me.UnitID.MaxLength = 3
        Me.UnitID.Name = "UnitID"
        Me.UnitID.Size = New System.Drawing.Size(35, 19)
        Me.UnitID.TabIndex = 0
        Me.UnitID.Text = "0"
        Me.UnitID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'AxREXUSB61MK2
        '
        Me.AxREXUSB61MK2.Enabled = True
        Me.AxREXUSB61MK2.Location = New System.Drawing.Point(158, 479)
        Me.AxREXUSB61MK2.Name = "AxREXUSB61MK2"
        Me.AxREXUSB61MK2.OcxState = CType(resources.GetObject("AxREXUSB61MK2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxREXUSB61MK2.Size = New System.Drawing.Size(59, 35)
        Me.AxREXUSB61MK2.TabIndex = 34
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.UnitID)
        Me.GroupBox5.Controls.Add(Me.btnSetID)
        Me.GroupBox5.Location = New System.Drawing.Point(13, 5)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(111, 38)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "ユニットID"
        '
        'btnSetID
        '
        Me.btnSetID.Location = New System.Drawing.Point(60, 12)
        Me.btnSetID.Name = "btnSetID"
        Me.btnSetID.Size = New System.Drawing.Size(51, 20)
        Me.btnSetID.TabIndex = 1
        Me.btnSetID.Text = "設定"
        Me.btnSetID.UseVisualStyleBackColor = True
        '
        'SlaveSample
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(740, 633)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.AxREXUSB61MK2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.Msg)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label68)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.cmbPower)
        Me.Controls.Add(Me.Label69)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "SlaveSample"
        Me.Text = "SPI Slave"
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.AxREXUSB61MK2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents label41 As System.Windows.Forms.Label
    Friend WithEvents cmbRingp As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents btnReadConfigFile As System.Windows.Forms.Button
    Friend WithEvents btnWriteConfigFile As System.Windows.Forms.Button
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents cmbRing As System.Windows.Forms.ComboBox
    Friend WithEvents label10 As System.Windows.Forms.Label
    Friend WithEvents label13 As System.Windows.Forms.Label
    Friend WithEvents label40 As System.Windows.Forms.Label
    Friend WithEvents QFPP As System.Windows.Forms.TextBox
    Friend WithEvents label38 As System.Windows.Forms.Label
    Friend WithEvents DFPP As System.Windows.Forms.TextBox
    Friend WithEvents label37 As System.Windows.Forms.Label
    Friend WithEvents label36 As System.Windows.Forms.Label
    Friend WithEvents label39 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents label35 As System.Windows.Forms.Label
    Friend WithEvents label34 As System.Windows.Forms.Label
    Friend WithEvents DPP As System.Windows.Forms.TextBox
    Friend WithEvents label33 As System.Windows.Forms.Label
    Friend WithEvents label7 As System.Windows.Forms.Label
    Friend WithEvents label32 As System.Windows.Forms.Label
    Friend WithEvents QFOR As System.Windows.Forms.TextBox
    Friend WithEvents RDSR As System.Windows.Forms.TextBox
    Friend WithEvents label31 As System.Windows.Forms.Label
    Friend WithEvents label9 As System.Windows.Forms.Label
    Friend WithEvents CH1 As System.Windows.Forms.RadioButton
    Friend WithEvents btnReadConfig As System.Windows.Forms.Button
    Friend WithEvents btnReadStatus As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CH0 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents btnWriteStatus As System.Windows.Forms.Button
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Reg As System.Windows.Forms.TextBox
    Friend WithEvents Inst As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents cmbEraseValue As System.Windows.Forms.ComboBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Msg As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents DummyTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ReadListview As System.Windows.Forms.ListView
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents btnWriteConfig As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Offset As System.Windows.Forms.TextBox
    Friend WithEvents DataLength As System.Windows.Forms.TextBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents btnReadData As System.Windows.Forms.Button
    Friend WithEvents btnWriteData As System.Windows.Forms.Button
    Friend WithEvents QPP As System.Windows.Forms.TextBox
    Friend WithEvents label30 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents label6 As System.Windows.Forms.Label
    Friend WithEvents label8 As System.Windows.Forms.Label
    Friend WithEvents DFOR As System.Windows.Forms.TextBox
    Friend WithEvents WRSR As System.Windows.Forms.TextBox
    Friend WithEvents label29 As System.Windows.Forms.Label
    Friend WithEvents label28 As System.Windows.Forms.Label
    Friend WithEvents QOR As System.Windows.Forms.TextBox
    Friend WithEvents label27 As System.Windows.Forms.Label
    Friend WithEvents label26 As System.Windows.Forms.Label
    Friend WithEvents DOR As System.Windows.Forms.TextBox
    Friend WithEvents label25 As System.Windows.Forms.Label
    Friend WithEvents label24 As System.Windows.Forms.Label
    Friend WithEvents CE As System.Windows.Forms.TextBox
    Friend WithEvents READ As System.Windows.Forms.TextBox
    Friend WithEvents label23 As System.Windows.Forms.Label
    Friend WithEvents label14 As System.Windows.Forms.Label
    Friend WithEvents label22 As System.Windows.Forms.Label
    Friend WithEvents label15 As System.Windows.Forms.Label
    Friend WithEvents PE As System.Windows.Forms.TextBox
    Friend WithEvents WRITE As System.Windows.Forms.TextBox
    Friend WithEvents label21 As System.Windows.Forms.Label
    Friend WithEvents label16 As System.Windows.Forms.Label
    Friend WithEvents label20 As System.Windows.Forms.Label
    Friend WithEvents label17 As System.Windows.Forms.Label
    Friend WithEvents WRDI As System.Windows.Forms.TextBox
    Friend WithEvents WREN As System.Windows.Forms.TextBox
    Friend WithEvents label19 As System.Windows.Forms.Label
    Friend WithEvents label18 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents label46 As System.Windows.Forms.Label
    Friend WithEvents cmbST As System.Windows.Forms.ComboBox
    Friend WithEvents cmbWPEN As System.Windows.Forms.ComboBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents label48 As System.Windows.Forms.Label
    Friend WithEvents cmbWEL As System.Windows.Forms.ComboBox
    Friend WithEvents label47 As System.Windows.Forms.Label
    Friend WithEvents cmbWIP As System.Windows.Forms.ComboBox
    Friend WithEvents label43 As System.Windows.Forms.Label
    Friend WithEvents cmbBitWidth As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSampTiming As System.Windows.Forms.ComboBox
    Friend WithEvents label44 As System.Windows.Forms.Label
    Friend WithEvents cmbFB As System.Windows.Forms.ComboBox
    Friend WithEvents label45 As System.Windows.Forms.Label
    Friend WithEvents cmbSS_A As System.Windows.Forms.ComboBox
    Friend WithEvents label49 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbPageSize As System.Windows.Forms.ComboBox
    Friend WithEvents label5 As System.Windows.Forms.Label
    Friend WithEvents cmbSubAdrsCount As System.Windows.Forms.ComboBox
    Friend WithEvents label4 As System.Windows.Forms.Label
    Friend WithEvents label11 As System.Windows.Forms.Label
    Friend WithEvents cmbEN As System.Windows.Forms.ComboBox
    Friend WithEvents label12 As System.Windows.Forms.Label
    Friend WithEvents WriteCycle As System.Windows.Forms.TextBox
    Friend WithEvents label42 As System.Windows.Forms.Label
    Friend WithEvents EraseTime As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents DummyCycle As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents btnStop As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbPower As System.Windows.Forms.ComboBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents UnitID As System.Windows.Forms.TextBox
    Friend WithEvents AxREXUSB61MK2 As AxREXUSB61MK2Lib.AxREXUSB61MK2
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSetID As System.Windows.Forms.Button

End Class
End Namespace

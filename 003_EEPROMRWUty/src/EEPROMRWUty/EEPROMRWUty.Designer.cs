namespace EEPROMRWUty
{
    partial class EEPROMRWUty
    {
        /// <summary>
        /// 必要なデザイナ変数です。
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// 使用中のリソースをすべてクリーンアップします。
        /// </summary>
        /// <param name="disposing">マネージ リソースを破棄する場合は true、破棄しない場合は false です。</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows フォーム デザイナで生成されたコード

        /// <summary>
        /// デザイナ サポートに必要なメソッドです。このメソッドの内容を 
        /// コード エディタで変更しないでください。
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(EEPROMRWUty));
            this.groupBox2 = new System.Windows.Forms.GroupBox();
            this.I2CEEPROM = new System.Windows.Forms.RichTextBox();
            this.SPIEEPROM = new System.Windows.Forms.RichTextBox();
            this.groupBox1 = new System.Windows.Forms.GroupBox();
            this.cmbPower = new System.Windows.Forms.ComboBox();
            this.label11 = new System.Windows.Forms.Label();
            this.groupBox4 = new System.Windows.Forms.GroupBox();
            this.DirRead = new System.Windows.Forms.RadioButton();
            this.DirWrite = new System.Windows.Forms.RadioButton();
            this.groupBox3 = new System.Windows.Forms.GroupBox();
            this.I2CMode = new System.Windows.Forms.RadioButton();
            this.SPIMode = new System.Windows.Forms.RadioButton();
            this.ExeCute = new System.Windows.Forms.Button();
            this.label6 = new System.Windows.Forms.Label();
            this.MaxInput = new System.Windows.Forms.Label();
            this.label9 = new System.Windows.Forms.Label();
            this.label4 = new System.Windows.Forms.Label();
            this.TargetHex = new System.Windows.Forms.Label();
            this.EEPROMAdrs = new System.Windows.Forms.TextBox();
            this.label5 = new System.Windows.Forms.Label();
            this.IntervalTime = new System.Windows.Forms.TextBox();
            this.DataLength = new System.Windows.Forms.TextBox();
            this.UnitID = new System.Windows.Forms.TextBox();
            this.Freq = new System.Windows.Forms.TextBox();
            this.TargetAdrs = new System.Windows.Forms.TextBox();
            this.label8 = new System.Windows.Forms.Label();
            this.label7 = new System.Windows.Forms.Label();
            this.label10 = new System.Windows.Forms.Label();
            this.label3 = new System.Windows.Forms.Label();
            this.Target = new System.Windows.Forms.Label();
            this.label2 = new System.Windows.Forms.Label();
            this.label1 = new System.Windows.Forms.Label();
            this.ReadListview = new System.Windows.Forms.ListView();
            this.WriteListview = new System.Windows.Forms.ListView();
            this.DummyTextBox = new System.Windows.Forms.TextBox();
            this.axREXUSB61MK2 = new AxREXUSB61MK2Lib.AxREXUSB61MK2();
            this.label12 = new System.Windows.Forms.Label();
            this.ApproFreq = new System.Windows.Forms.TextBox();
            this.label13 = new System.Windows.Forms.Label();
            this.groupBox2.SuspendLayout();
            this.groupBox1.SuspendLayout();
            this.groupBox4.SuspendLayout();
            this.groupBox3.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.axREXUSB61MK2)).BeginInit();
            this.SuspendLayout();
            // 
            // groupBox2
            // 
            this.groupBox2.Controls.Add(this.I2CEEPROM);
            this.groupBox2.Controls.Add(this.SPIEEPROM);
            this.groupBox2.Location = new System.Drawing.Point(532, 422);
            this.groupBox2.Name = "groupBox2";
            this.groupBox2.Size = new System.Drawing.Size(268, 137);
            this.groupBox2.TabIndex = 4;
            this.groupBox2.TabStop = false;
            this.groupBox2.Text = "ターゲットデバイス";
            // 
            // I2CEEPROM
            // 
            this.I2CEEPROM.Location = new System.Drawing.Point(141, 23);
            this.I2CEEPROM.Name = "I2CEEPROM";
            this.I2CEEPROM.ReadOnly = true;
            this.I2CEEPROM.Size = new System.Drawing.Size(106, 98);
            this.I2CEEPROM.TabIndex = 0;
            this.I2CEEPROM.Text = "";
            // 
            // SPIEEPROM
            // 
            this.SPIEEPROM.Location = new System.Drawing.Point(16, 23);
            this.SPIEEPROM.Name = "SPIEEPROM";
            this.SPIEEPROM.ReadOnly = true;
            this.SPIEEPROM.Size = new System.Drawing.Size(106, 98);
            this.SPIEEPROM.TabIndex = 0;
            this.SPIEEPROM.Text = "";
            // 
            // groupBox1
            // 
            this.groupBox1.Controls.Add(this.cmbPower);
            this.groupBox1.Controls.Add(this.label11);
            this.groupBox1.Controls.Add(this.groupBox4);
            this.groupBox1.Controls.Add(this.groupBox3);
            this.groupBox1.Controls.Add(this.ExeCute);
            this.groupBox1.Controls.Add(this.label6);
            this.groupBox1.Controls.Add(this.MaxInput);
            this.groupBox1.Controls.Add(this.label9);
            this.groupBox1.Controls.Add(this.label13);
            this.groupBox1.Controls.Add(this.label4);
            this.groupBox1.Controls.Add(this.TargetHex);
            this.groupBox1.Controls.Add(this.EEPROMAdrs);
            this.groupBox1.Controls.Add(this.label5);
            this.groupBox1.Controls.Add(this.IntervalTime);
            this.groupBox1.Controls.Add(this.DataLength);
            this.groupBox1.Controls.Add(this.UnitID);
            this.groupBox1.Controls.Add(this.ApproFreq);
            this.groupBox1.Controls.Add(this.Freq);
            this.groupBox1.Controls.Add(this.TargetAdrs);
            this.groupBox1.Controls.Add(this.label8);
            this.groupBox1.Controls.Add(this.label7);
            this.groupBox1.Controls.Add(this.label10);
            this.groupBox1.Controls.Add(this.label12);
            this.groupBox1.Controls.Add(this.label3);
            this.groupBox1.Controls.Add(this.Target);
            this.groupBox1.Location = new System.Drawing.Point(532, 12);
            this.groupBox1.Name = "groupBox1";
            this.groupBox1.Size = new System.Drawing.Size(268, 404);
            this.groupBox1.TabIndex = 0;
            this.groupBox1.TabStop = false;
            this.groupBox1.Text = "転送設定";
            // 
            // cmbPower
            // 
            this.cmbPower.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.cmbPower.FormattingEnabled = true;
            this.cmbPower.Location = new System.Drawing.Point(127, 30);
            this.cmbPower.Name = "cmbPower";
            this.cmbPower.Size = new System.Drawing.Size(104, 20);
            this.cmbPower.TabIndex = 1;
            // 
            // label11
            // 
            this.label11.AutoSize = true;
            this.label11.Location = new System.Drawing.Point(113, 15);
            this.label11.Name = "label11";
            this.label11.Size = new System.Drawing.Size(146, 12);
            this.label11.TabIndex = 8;
            this.label11.Text = "電源制御(実行ボタンで反映)";
            // 
            // groupBox4
            // 
            this.groupBox4.Controls.Add(this.DirRead);
            this.groupBox4.Controls.Add(this.DirWrite);
            this.groupBox4.Location = new System.Drawing.Point(16, 110);
            this.groupBox4.Name = "groupBox4";
            this.groupBox4.Size = new System.Drawing.Size(231, 41);
            this.groupBox4.TabIndex = 3;
            this.groupBox4.TabStop = false;
            this.groupBox4.Text = "転送方向 (Read/Write 選択)";
            // 
            // DirRead
            // 
            this.DirRead.AutoSize = true;
            this.DirRead.Location = new System.Drawing.Point(12, 18);
            this.DirRead.Name = "DirRead";
            this.DirRead.Size = new System.Drawing.Size(49, 16);
            this.DirRead.TabIndex = 0;
            this.DirRead.TabStop = true;
            this.DirRead.Text = "Read";
            this.DirRead.UseVisualStyleBackColor = true;
            this.DirRead.CheckedChanged += new System.EventHandler(this.DirRead_CheckedChanged);
            // 
            // DirWrite
            // 
            this.DirWrite.AutoSize = true;
            this.DirWrite.Location = new System.Drawing.Point(125, 18);
            this.DirWrite.Name = "DirWrite";
            this.DirWrite.Size = new System.Drawing.Size(49, 16);
            this.DirWrite.TabIndex = 1;
            this.DirWrite.TabStop = true;
            this.DirWrite.Text = "Write";
            this.DirWrite.UseVisualStyleBackColor = true;
            this.DirWrite.CheckedChanged += new System.EventHandler(this.DirWrite_CheckedChanged);
            // 
            // groupBox3
            // 
            this.groupBox3.Controls.Add(this.I2CMode);
            this.groupBox3.Controls.Add(this.SPIMode);
            this.groupBox3.Location = new System.Drawing.Point(16, 60);
            this.groupBox3.Name = "groupBox3";
            this.groupBox3.Size = new System.Drawing.Size(231, 44);
            this.groupBox3.TabIndex = 2;
            this.groupBox3.TabStop = false;
            this.groupBox3.Text = "モード選択";
            // 
            // I2CMode
            // 
            this.I2CMode.AutoSize = true;
            this.I2CMode.Location = new System.Drawing.Point(125, 18);
            this.I2CMode.Name = "I2CMode";
            this.I2CMode.Size = new System.Drawing.Size(40, 16);
            this.I2CMode.TabIndex = 1;
            this.I2CMode.TabStop = true;
            this.I2CMode.Text = "I2C";
            this.I2CMode.UseVisualStyleBackColor = true;
            this.I2CMode.CheckedChanged += new System.EventHandler(this.I2CMode_CheckedChanged);
            // 
            // SPIMode
            // 
            this.SPIMode.AutoSize = true;
            this.SPIMode.Location = new System.Drawing.Point(12, 18);
            this.SPIMode.Name = "SPIMode";
            this.SPIMode.Size = new System.Drawing.Size(40, 16);
            this.SPIMode.TabIndex = 0;
            this.SPIMode.TabStop = true;
            this.SPIMode.Text = "SPI";
            this.SPIMode.UseVisualStyleBackColor = true;
            this.SPIMode.CheckedChanged += new System.EventHandler(this.SPIMode_CheckedChanged);
            // 
            // ExeCute
            // 
            this.ExeCute.Location = new System.Drawing.Point(169, 370);
            this.ExeCute.Name = "ExeCute";
            this.ExeCute.Size = new System.Drawing.Size(78, 24);
            this.ExeCute.TabIndex = 9;
            this.ExeCute.Text = "実行";
            this.ExeCute.UseVisualStyleBackColor = true;
            this.ExeCute.Click += new System.EventHandler(this.ExeCute_Click);
            // 
            // label6
            // 
            this.label6.AutoSize = true;
            this.label6.Location = new System.Drawing.Point(84, 300);
            this.label6.Name = "label6";
            this.label6.Size = new System.Drawing.Size(13, 12);
            this.label6.TabIndex = 4;
            this.label6.Text = "H";
            // 
            // MaxInput
            // 
            this.MaxInput.AutoSize = true;
            this.MaxInput.Location = new System.Drawing.Point(84, 355);
            this.MaxInput.Name = "MaxInput";
            this.MaxInput.Size = new System.Drawing.Size(73, 12);
            this.MaxInput.TabIndex = 4;
            this.MaxInput.Text = "書き込み制限";
            // 
            // label9
            // 
            this.label9.AutoSize = true;
            this.label9.Location = new System.Drawing.Point(85, 210);
            this.label9.Name = "label9";
            this.label9.Size = new System.Drawing.Size(29, 12);
            this.label9.TabIndex = 4;
            this.label9.Text = "usec";
            // 
            // label4
            // 
            this.label4.AutoSize = true;
            this.label4.Location = new System.Drawing.Point(85, 177);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(18, 12);
            this.label4.TabIndex = 4;
            this.label4.Text = "Hz";
            // 
            // TargetHex
            // 
            this.TargetHex.AutoSize = true;
            this.TargetHex.Enabled = false;
            this.TargetHex.Location = new System.Drawing.Point(84, 250);
            this.TargetHex.Name = "TargetHex";
            this.TargetHex.Size = new System.Drawing.Size(13, 12);
            this.TargetHex.TabIndex = 4;
            this.TargetHex.Text = "H";
            // 
            // EEPROMAdrs
            // 
            this.EEPROMAdrs.Location = new System.Drawing.Point(29, 294);
            this.EEPROMAdrs.Name = "EEPROMAdrs";
            this.EEPROMAdrs.Size = new System.Drawing.Size(55, 19);
            this.EEPROMAdrs.TabIndex = 7;
            // 
            // label5
            // 
            this.label5.AutoSize = true;
            this.label5.Location = new System.Drawing.Point(22, 276);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(209, 12);
            this.label5.TabIndex = 2;
            this.label5.Text = "EEPROMアドレス (Read/Write 開始位置)";
            // 
            // IntervalTime
            // 
            this.IntervalTime.Location = new System.Drawing.Point(30, 207);
            this.IntervalTime.Name = "IntervalTime";
            this.IntervalTime.Size = new System.Drawing.Size(55, 19);
            this.IntervalTime.TabIndex = 5;
            // 
            // DataLength
            // 
            this.DataLength.Location = new System.Drawing.Point(29, 348);
            this.DataLength.Name = "DataLength";
            this.DataLength.Size = new System.Drawing.Size(55, 19);
            this.DataLength.TabIndex = 8;
            // 
            // UnitID
            // 
            this.UnitID.Location = new System.Drawing.Point(28, 30);
            this.UnitID.Name = "UnitID";
            this.UnitID.Size = new System.Drawing.Size(55, 19);
            this.UnitID.TabIndex = 0;
            this.UnitID.Text = "0";
            // 
            // Freq
            // 
            this.Freq.Location = new System.Drawing.Point(29, 170);
            this.Freq.Name = "Freq";
            this.Freq.Size = new System.Drawing.Size(55, 19);
            this.Freq.TabIndex = 4;
            // 
            // TargetAdrs
            // 
            this.TargetAdrs.Enabled = false;
            this.TargetAdrs.Location = new System.Drawing.Point(29, 244);
            this.TargetAdrs.Name = "TargetAdrs";
            this.TargetAdrs.Size = new System.Drawing.Size(55, 19);
            this.TargetAdrs.TabIndex = 6;
            // 
            // label8
            // 
            this.label8.AutoSize = true;
            this.label8.Location = new System.Drawing.Point(25, 192);
            this.label8.Name = "label8";
            this.label8.Size = new System.Drawing.Size(172, 12);
            this.label8.TabIndex = 2;
            this.label8.Text = "バイト周期(1バイトごとの転送間隔)";
            // 
            // label7
            // 
            this.label7.AutoSize = true;
            this.label7.Location = new System.Drawing.Point(22, 333);
            this.label7.Name = "label7";
            this.label7.Size = new System.Drawing.Size(144, 12);
            this.label7.TabIndex = 2;
            this.label7.Text = "転送長 (Read/Write サイズ)";
            // 
            // label10
            // 
            this.label10.AutoSize = true;
            this.label10.Location = new System.Drawing.Point(22, 15);
            this.label10.Name = "label10";
            this.label10.Size = new System.Drawing.Size(37, 12);
            this.label10.TabIndex = 2;
            this.label10.Text = "UnitID";
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.Location = new System.Drawing.Point(23, 155);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(65, 12);
            this.label3.TabIndex = 2;
            this.label3.Text = "設定周波数";
            // 
            // Target
            // 
            this.Target.AutoSize = true;
            this.Target.Enabled = false;
            this.Target.Location = new System.Drawing.Point(22, 229);
            this.Target.Name = "Target";
            this.Target.Size = new System.Drawing.Size(101, 12);
            this.Target.TabIndex = 2;
            this.Target.Text = "I2Cターゲットアドレス";
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Location = new System.Drawing.Point(2, 306);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(59, 12);
            this.label2.TabIndex = 6;
            this.label2.Text = "Read Data";
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Location = new System.Drawing.Point(2, 9);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(59, 12);
            this.label1.TabIndex = 5;
            this.label1.Text = "Write Data";
            // 
            // ReadListview
            // 
            this.ReadListview.Location = new System.Drawing.Point(12, 321);
            this.ReadListview.Name = "ReadListview";
            this.ReadListview.Size = new System.Drawing.Size(514, 240);
            this.ReadListview.TabIndex = 7;
            this.ReadListview.UseCompatibleStateImageBehavior = false;
            this.ReadListview.View = System.Windows.Forms.View.Details;
            // 
            // WriteListview
            // 
            this.WriteListview.Location = new System.Drawing.Point(12, 27);
            this.WriteListview.Name = "WriteListview";
            this.WriteListview.Size = new System.Drawing.Size(514, 240);
            this.WriteListview.TabIndex = 7;
            this.WriteListview.UseCompatibleStateImageBehavior = false;
            this.WriteListview.View = System.Windows.Forms.View.Details;
            this.WriteListview.MouseDown += new System.Windows.Forms.MouseEventHandler(this.WriteListview_MouseDown);
            // 
            // DummyTextBox
            // 
            this.DummyTextBox.Location = new System.Drawing.Point(250, 272);
            this.DummyTextBox.MaxLength = 2;
            this.DummyTextBox.Name = "DummyTextBox";
            this.DummyTextBox.Size = new System.Drawing.Size(32, 19);
            this.DummyTextBox.TabIndex = 8;
            this.DummyTextBox.Visible = false;
            this.DummyTextBox.TextChanged += new System.EventHandler(this.DummyTextBox_TextChanged);
            this.DummyTextBox.KeyDown += new System.Windows.Forms.KeyEventHandler(this.DummyTextBox_KeyDown);
            // 
            // axREXUSB61MK2
            // 
            this.axREXUSB61MK2.Enabled = true;
            this.axREXUSB61MK2.Location = new System.Drawing.Point(320, 279);
            this.axREXUSB61MK2.Name = "axREXUSB61MK2";
            this.axREXUSB61MK2.OcxState = ((System.Windows.Forms.AxHost.State)(resources.GetObject("axREXUSB61MK2.OcxState")));
            this.axREXUSB61MK2.Size = new System.Drawing.Size(50, 27);
            this.axREXUSB61MK2.TabIndex = 9;
            // 
            // label12
            // 
            this.label12.AutoSize = true;
            this.label12.Location = new System.Drawing.Point(125, 155);
            this.label12.Name = "label12";
            this.label12.Size = new System.Drawing.Size(65, 12);
            this.label12.TabIndex = 2;
            this.label12.Text = "動作周波数";
            // 
            // ApproFreq
            // 
            this.ApproFreq.Location = new System.Drawing.Point(131, 170);
            this.ApproFreq.Name = "ApproFreq";
            this.ApproFreq.ReadOnly = true;
            this.ApproFreq.Size = new System.Drawing.Size(55, 19);
            this.ApproFreq.TabIndex = 4;
            // 
            // label13
            // 
            this.label13.AutoSize = true;
            this.label13.Location = new System.Drawing.Point(187, 177);
            this.label13.Name = "label13";
            this.label13.Size = new System.Drawing.Size(18, 12);
            this.label13.TabIndex = 4;
            this.label13.Text = "Hz";
            // 
            // EEPROMRWUty
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 12F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(817, 571);
            this.Controls.Add(this.axREXUSB61MK2);
            this.Controls.Add(this.DummyTextBox);
            this.Controls.Add(this.WriteListview);
            this.Controls.Add(this.ReadListview);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.groupBox2);
            this.Controls.Add(this.groupBox1);
            this.Name = "EEPROMRWUty";
            this.Text = "EEPROM R/W Utility";
            this.Load += new System.EventHandler(this.EEPROMRWUty_Load);
            this.FormClosed += new System.Windows.Forms.FormClosedEventHandler(this.EEPROMRWUty_FormClosed);
            this.groupBox2.ResumeLayout(false);
            this.groupBox1.ResumeLayout(false);
            this.groupBox1.PerformLayout();
            this.groupBox4.ResumeLayout(false);
            this.groupBox4.PerformLayout();
            this.groupBox3.ResumeLayout(false);
            this.groupBox3.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.axREXUSB61MK2)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.GroupBox groupBox2;
        private System.Windows.Forms.RichTextBox I2CEEPROM;
        private System.Windows.Forms.RichTextBox SPIEEPROM;
        private System.Windows.Forms.GroupBox groupBox1;
        private System.Windows.Forms.GroupBox groupBox4;
        private System.Windows.Forms.RadioButton DirRead;
        private System.Windows.Forms.RadioButton DirWrite;
        private System.Windows.Forms.GroupBox groupBox3;
        private System.Windows.Forms.RadioButton I2CMode;
        private System.Windows.Forms.RadioButton SPIMode;
        private System.Windows.Forms.Button ExeCute;
        private System.Windows.Forms.Label label6;
        private System.Windows.Forms.Label MaxInput;
        private System.Windows.Forms.Label label9;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.Label TargetHex;
        private System.Windows.Forms.TextBox EEPROMAdrs;
        private System.Windows.Forms.Label label5;
        private System.Windows.Forms.TextBox IntervalTime;
        private System.Windows.Forms.TextBox DataLength;
        private System.Windows.Forms.TextBox UnitID;
        private System.Windows.Forms.TextBox Freq;
        private System.Windows.Forms.TextBox TargetAdrs;
        private System.Windows.Forms.Label label8;
        private System.Windows.Forms.Label label7;
        private System.Windows.Forms.Label label10;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.Label Target;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.ListView ReadListview;
        private System.Windows.Forms.ListView WriteListview;
        private System.Windows.Forms.TextBox DummyTextBox;
        private AxREXUSB61MK2Lib.AxREXUSB61MK2 axREXUSB61MK2;
        private System.Windows.Forms.ComboBox cmbPower;
        private System.Windows.Forms.Label label11;
        private System.Windows.Forms.Label label13;
        private System.Windows.Forms.TextBox ApproFreq;
        private System.Windows.Forms.Label label12;
    }
}

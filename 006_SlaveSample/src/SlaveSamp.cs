/*
 * A Windows Forms front end that runs a USB I2C adapter in slave mode through an ActiveX control.
 * The user picks a unit ID and a channel, switches the device mode, sets target power, and starts
 * or stops slave operation. The user can also read and write the slave configuration and view or
 * edit the slave's memory bytes. The configuration moves both ways between the form's controls and
 * an RS_I2C_SLAVE_INFO struct: to and from the device as a marshalled byte buffer, and to and from
 * .dat files as a raw memory copy. Each start, stop, configuration or data transfer calls
 * PowerCtrl first and aborts if it fails. The fLoad and fChange flags stop the text-change
 * handlers from reacting while the code fills controls itself.
 */
namespace SlaveSample {
    using System;
    using System.Drawing;
    using System.ComponentModel;
    using System.Windows.Forms;
    using System.Runtime.InteropServices;
    using static USB61MK2.DLL;
    
    /// <summary>
    /// The form holds all device state in its controls, and every handler reads the current control
    /// values again. The unit ID comes from UnitID, the channel from the two radio buttons, and the
    /// power level from cmbPower, each at the moment of the call.
    /// </summary>
    public class SlaveSamp : System.Windows.Forms.Form {
        /// <summary>
        /// False until SlaveSamp_Load has filled the combo boxes, and false again while
        /// btnReadConfig_Click copies device values into controls. While it is false, the address,
        /// stretch-time and write-cycle handlers ignore text changes, and the config and data
        /// buttons return without doing anything.
        /// </summary>
        private bool                fLoad;
        /// <summary>
        /// Re-entrancy guard for the in-place hex editor. While it is true,
        /// DummyTextBox_TextChanged ignores changes, so text that the code assigns is not validated
        /// a second time.
        /// </summary>
        private bool                fChange;
        /// <summary>
        /// Scratch buffer for the error text shown in the next MessageBox. It is overwritten by
        /// each failing call.
        /// </summary>
        private string              MsgData;
        /// <summary>
        /// Result of the last hit test on ReadListview. It tells the click handler which row and
        /// sub-item the editor box should cover.
        /// </summary>
        private ListViewHitTestInfo ChangeList;
    /// <summary> 
    /// 必要なデザイナ変数です。
    /// </summary>
    private System.ComponentModel.IContainer components = null;

    private System.Windows.Forms.OpenFileDialog openFileDialog;
    private System.Windows.Forms.SaveFileDialog saveFileDialog;
    private System.Windows.Forms.ComboBox cmbClock;
    private System.Windows.Forms.Label label28;
    private System.Windows.Forms.TextBox ClockStretchMask;
    private System.Windows.Forms.GroupBox groupBox9;
    private System.Windows.Forms.Button btnWriteConfig;
    private System.Windows.Forms.Button btnReadConfig;
    private System.Windows.Forms.GroupBox groupBox10;
    private System.Windows.Forms.Button btnWriteConfigFile;
    private System.Windows.Forms.Button btnReadConfigFile;
    private System.Windows.Forms.Label label32;
    private System.Windows.Forms.GroupBox groupBox6;
    private System.Windows.Forms.Label label17;
    private System.Windows.Forms.ComboBox cmbAddr10;
    private System.Windows.Forms.TextBox SlaveAdrs;
    private System.Windows.Forms.Label label2;
    private System.Windows.Forms.Label label1;
    private System.Windows.Forms.TextBox WriteCycle;
    private System.Windows.Forms.GroupBox groupBox5;
    private System.Windows.Forms.Label label14;
    private System.Windows.Forms.ComboBox cmbRingp;
    private System.Windows.Forms.Label label15;
    private System.Windows.Forms.ComboBox cmbRing;
    private System.Windows.Forms.Label label11;
    private System.Windows.Forms.Label label4;
    private System.Windows.Forms.ComboBox cmbSubAdrsCount;
    private System.Windows.Forms.ComboBox cmbPageSize;
    private System.Windows.Forms.Label label3;
    private System.Windows.Forms.GroupBox groupBox2;
    private System.Windows.Forms.Label label8;
    private System.Windows.Forms.TextBox ClockStretchAdrs;
    private System.Windows.Forms.Label label26;
    private System.Windows.Forms.Label label27;
    private System.Windows.Forms.Label label7;
    private System.Windows.Forms.Label label9;
    private System.Windows.Forms.Label label10;
    private System.Windows.Forms.TextBox StretchTime;
    private System.Windows.Forms.ComboBox cmbEN;
    private System.Windows.Forms.GroupBox groupBox1;
    private System.Windows.Forms.Label label23;
    private System.Windows.Forms.Label label25;
    private System.Windows.Forms.Label label24;
    private System.Windows.Forms.Label label5;
    private System.Windows.Forms.TextBox NackMask;
    private System.Windows.Forms.Label label6;
    private System.Windows.Forms.TextBox NackAdrs;
    private System.Windows.Forms.ComboBox cmbNack;
    private System.Windows.Forms.Label label16;
    private System.Windows.Forms.Label label68;
    private System.Windows.Forms.GroupBox groupBox7;
    private System.Windows.Forms.Button btnStop;
    private System.Windows.Forms.Button btnStart;
    private System.Windows.Forms.TextBox UnitID;
    private System.Windows.Forms.ListView ReadListview;
    private System.Windows.Forms.Button btnReadData;
    private System.Windows.Forms.TextBox DataLength;
    private System.Windows.Forms.TextBox Offset;
    private System.Windows.Forms.GroupBox groupBox3;
    private System.Windows.Forms.RadioButton radioCh1;
    private System.Windows.Forms.RadioButton radioCh0;
    private System.Windows.Forms.Label Msg;
    private System.Windows.Forms.Label label20;
    private System.Windows.Forms.GroupBox groupBox8;
    private System.Windows.Forms.TextBox DummyTextBox;
    private System.Windows.Forms.Button btnWriteData;
    private System.Windows.Forms.Label label19;
    private System.Windows.Forms.Label label21;
    private System.Windows.Forms.Label label22;
    private System.Windows.Forms.Label label31;
    private System.Windows.Forms.ComboBox cmbPower;
    private AxREXUSB61MK2Lib.AxREXUSB61MK2 axREXUSB61MK2;
    private System.Windows.Forms.GroupBox groupBox4;
    private System.Windows.Forms.Button btnSetID;
        /// <summary>
        /// RtlZeroMemory clears the first size bytes of a managed array. It is used to clear data
        /// buffers before a read or write.
        /// </summary>
        [System.Runtime.InteropServices.DllImport("kernel32", EntryPoint = "RtlZeroMemory", SetLastError = true)]
        public static extern void ZeroMemory(Byte[] ptr, UInt16 size);
        /// <summary>
        /// RtlMoveMemory overload that copies raw file bytes straight into a struct. The .dat
        /// layout is therefore the struct's in-memory layout, with no marshalling step.
        /// </summary>
        [System.Runtime.InteropServices.DllImport("kernel32", EntryPoint = "RtlMoveMemory", SetLastError = true)]
        public static extern unsafe UInt32 CopyMemory(RS_I2C_SLAVE_INFO * Destination,Byte[] Source,System.Int32 Length);
        /// <summary>
        /// Reverse overload of the raw copy, used when a struct is saved to a .dat file.
        /// </summary>
        [System.Runtime.InteropServices.DllImport("kernel32", EntryPoint = "RtlMoveMemory", SetLastError = true)]
        public static extern unsafe UInt32 CopyMemory(Byte[] Destination,RS_I2C_SLAVE_INFO * Source,System.Int32 Length);
        /// <summary>
        /// Both flags start false so that no handler acts on the values the designer assigns inside
        /// InitializeComponent.
        /// </summary>
        public SlaveSamp() {
            fLoad = false;
            fChange = false;
            //
            // Windows フォーム デザイナ サポートに必要です。
            //
            InitializeComponent();
        }
        /// <summary>
        /// Fills every combo box, sets its default index, adds the list columns and disables the
        /// device buttons. It sets fLoad last, so the default selections and texts set here do not
        /// trigger the guarded handlers.
        /// </summary>
        private void SlaveSamp_Load(object sender, System.EventArgs e) {
            //　コントロールの初期化

//　ターゲット電源コンボボックス
            cmbPower.Items.Clear();
            cmbPower.Items.Add("電源供給なし");
            cmbPower.Items.Add("出力電圧1.8V");
            cmbPower.Items.Add("出力電圧2.5V");
            cmbPower.Items.Add("出力電圧3.3V");
            cmbPower.Items.Add("出力電圧5.0V");
            cmbPower.SelectedIndex = 0;
            // cmbPower is at index 0, so PowerCtrl sends power level 0 for the unit in UnitID
            // (default "0") as soon as the form loads.
            PowerCtrl();
//　ターゲット電源コンボボックス
            cmbPower.Items.Clear();
            cmbPower.Items.Add("電源供給なし");
            cmbPower.Items.Add("出力電圧1.8V");
            cmbPower.Items.Add("出力電圧2.5V");
            cmbPower.Items.Add("出力電圧3.3V");
            cmbPower.Items.Add("出力電圧5.0V");
            cmbPower.SelectedIndex = 0;
            //　コンフィグ設定　初期化
            //　サブアドレスバイト数コンボボックスの登録
            cmbSubAdrsCount.Items.Clear();
            cmbSubAdrsCount.Items.Add("0");
            cmbSubAdrsCount.Items.Add("1");
            cmbSubAdrsCount.Items.Add("2");
            cmbSubAdrsCount.Items.Add("3");
            cmbSubAdrsCount.Items.Add("4");
            // The default sub-address count is index 1, which btnWriteConfig_Click turns into
            // SubAdrsSize 0x02.
            cmbSubAdrsCount.SelectedIndex = 1;
            //　NACKコンボボックスの登録
            cmbNack.Items.Clear();
            cmbNack.Items.Add("OFF");
            cmbNack.Items.Add("ON");
            cmbNack.SelectedIndex = 0;
            //　クロックストレッチコンボボックスの登録
            cmbClock.Items.Clear();
            cmbClock.Items.Add("OFF");
            cmbClock.Items.Add("ON");
            cmbClock.SelectedIndex = 0;
            //　リングバッファコンボボックスの登録
            cmbRing.Items.Clear();
            cmbRing.Items.Add("無効");
            cmbRing.Items.Add("有効");
            cmbRing.SelectedIndex = 0;
            //　ページリングバッファコンボボックスの登録
            cmbRingp.Items.Clear();
            cmbRingp.Items.Add("無効");
            cmbRingp.Items.Add("有効");
            cmbRingp.SelectedIndex = 0;
            //　EN設定コンボボックスの登録
            cmbEN.Items.Clear();
            cmbEN.Items.Add("無効");
            cmbEN.Items.Add("有効");
            cmbEN.SelectedIndex = 0;
            //　アドレス10bitコンボボックスの登録
            cmbAddr10.Items.Clear();
            cmbAddr10.Items.Add("7bit");
            cmbAddr10.Items.Add("10bit");
            cmbAddr10.SelectedIndex = 0;
            //　ページサイズコンボボックスの登録
            cmbPageSize.Items.Clear();
            cmbPageSize.Items.Add("1Byte");
            cmbPageSize.Items.Add("2Byte");
            cmbPageSize.Items.Add("4Byte");
            cmbPageSize.Items.Add("8Byte");
            cmbPageSize.Items.Add("16Byte");
            cmbPageSize.Items.Add("32Byte");
            cmbPageSize.Items.Add("64Byte");
            cmbPageSize.Items.Add("128Byte");
            cmbPageSize.Items.Add("256Byte");
            // cmbPageSize index n is labelled 2^n bytes. For example, index 4 is "16Byte", and the
            // index itself is stored in PageSize.
            cmbPageSize.SelectedIndex = 0;


            //　リスト初期化
            ReadListview.Columns.Add("sub adrs");
            ReadListview.Columns.Add("bit data");
            ReadListview.Columns.Add("byte data");
            ReadListview.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize);


            //　チャンネル
            radioCh0.Checked            = true;
            //　ボタン
            btnWriteConfig.Enabled      = false;
            btnReadConfig.Enabled       = false;
            btnStop.Enabled             = false;
            btnStart.Enabled            = false;
            btnWriteData.Enabled        = false;
            btnReadData.Enabled         = false;



            // From here on, text edits are validated and the config and data buttons can run.
            fLoad                       = true;
        }
        /// <summary>
        /// Any user edit of the slave address enables all six device buttons, even if the device
        /// mode was never set. The fLoad check keeps designer and load-time assignments from doing
        /// this.
        /// </summary>
        private void SlaveAdrs_TextChanged(object sender, System.EventArgs e) {
            if(!fLoad) {
                return;
            }
            btnReadConfig.Enabled       = true;
            btnWriteConfig.Enabled      = true;
            btnReadData.Enabled         = true;
            btnWriteData.Enabled        = true;
            btnStart.Enabled            = true;
            btnStop.Enabled             = true;
        }
        /// <summary>
        /// Keeps the stretch time within a byte, because later code parses it with Byte.Parse.
        /// MaxLength is 3, so digits alone cannot overflow UInt16. Text that is not a number, such
        /// as a letter or a sign, becomes 0.
        /// </summary>
        private void StretchTime_TextChanged(object sender, System.EventArgs e) {
            if(!fLoad) {
                return;
            }
            if(StretchTime.Text.Length > 0) {
                UInt16 num;
                if(!System.UInt16.TryParse(StretchTime.Text, out num)) {
                    StretchTime.Text = "0";
                } else if(num > 255) {
                    StretchTime.Text = "255";
                }
            }
        }
        /// <summary>
        /// Clamps the write-cycle field the same way as the stretch time, because it is later read
        /// with Byte.Parse. With MaxLength 3, "300" becomes "255", and text that is not an unsigned
        /// number, such as "-1" or "1a", becomes "0". Empty text is left alone.
        /// </summary>
        private void WriteCycle_TextChanged (object sender, System.EventArgs e) {
            if (!fLoad) {
                return;
            }
            if (WriteCycle.Text.Length > 0) {
                UInt16 num;
                if (!System.UInt16.TryParse(WriteCycle.Text, out num)) {
                    WriteCycle.Text = "0";
                } else if (num > 255) {
                    WriteCycle.Text = "255";
                }
            }
        }
        /// <summary>
        /// Opens an in-place editor over the hex byte column (sub-item 2); no other column can be
        /// edited. fChange is true while this code assigns the editor's text, so the validation
        /// handler ignores that assignment. The editor is made visible and focused before the hit
        /// test. It is moved and refilled only when the click lands on column 2, and hidden again
        /// when it does not.
        /// </summary>
        private void ReadListview_MouseClick(object sender, System.Windows.Forms.MouseEventArgs e) {
            fChange                             = true;
            DummyTextBox.Visible             = true;
            DummyTextBox.Focus();
            ChangeList = ReadListview.HitTest(e.X, e.Y);
            if (ChangeList.Item != null && ChangeList.Item.SubItems.IndexOf(ChangeList.SubItem) == 2) {
                if (ChangeList.SubItem != null) {
                    DummyTextBox.Text = ChangeList.SubItem.Text;
                } else {
                    DummyTextBox.Text = "00";
                }

                // SubItem.Bounds are relative to the list view. Adding the list view's location
                // turns them into positions in groupBox8, which holds both the list and
                // DummyTextBox, so the editor sits exactly over the clicked cell.
                DummyTextBox.Left    = ReadListview.Location.X + ChangeList.SubItem.Bounds.X;
                DummyTextBox.Width   = ChangeList.SubItem.Bounds.Width;
                DummyTextBox.Top     = ReadListview.Location.Y + ChangeList.SubItem.Bounds.Y;
                DummyTextBox.Height  = ChangeList.SubItem.Bounds.Height;
                DummyTextBox.BringToFront();
            } else {
                DummyTextBox.Visible         = false;
                ReadListview.Focus();
            }
            fChange                              = false;
        }
        /// <summary>
        /// Validates the editor text one hex digit at a time and commits the byte once two digits
        /// are present. Setting Text inside this handler fires it again, so fChange is raised first
        /// to make that nested call return at once.
        /// </summary>
        private void DummyTextBox_TextChanged(object sender, System.EventArgs e) {
            if(!fChange) {
                fChange  = true;
                String str = DummyTextBox.Text;
                // A single non-hex character is replaced by "0". For example, typing "G" leaves
                // "0".
                if (DummyTextBox.Text.Length == 1) {
                    if (str[0] < '0' || str[0] > '9') {
                        if (str[0] < 'A' || str[0] > 'F') {
                            if (str[0] < 'a' || str[0] > 'f') {
                                DummyTextBox.Text = "0";
                            }
                        }
                    }
                }
                str = DummyTextBox.Text;
                // With two characters, each invalid position is replaced by '0' separately. For
                // example, "Z5" becomes "05", and "1Z" becomes "10".
                if (DummyTextBox.Text.Length == 2) {
                    if (str[0] < '0' || str[0] > '9') {
                        if (str[0] < 'A' || str[0] > 'F') {
                            if (str[0] < 'a' || str[0] > 'f') {
                                DummyTextBox.Text = "0" + str[1];
                            }
                        }
                    }
                    // str is reloaded because the first-digit fix may have changed the text.
                    str = DummyTextBox.Text;
                    if (str[1] < '0' || str[1] > '9') {
                        if (str[1] < 'A' || str[1] > 'F') {
                            if (str[1] < 'a' || str[1] > 'f') {
                                DummyTextBox.Text = str[0] + "0";
                            }
                        }
                    }
                }
                // The guard is lowered before the commit. No Text assignment follows, and hiding
                // the box does not change its text.
                fChange              = false;
                if(DummyTextBox.Text.Length == 2) {
                    ListViewItem ChangeItem;
                    byte  cdata;
                    // The text is now two hex digits, so the parse gives 0x00 to 0xFF. For
                    // example, "5a" gives 0x5A.
                    cdata                = System.Byte.Parse(DummyTextBox.Text, System.Globalization.NumberStyles.HexNumber);
                    // The value goes to the selected row, not to ChangeList. FullRowSelect makes
                    // the clicked row the selected one.
                    ChangeItem           = ReadListview.Items[ReadListview.SelectedItems[0].Index];
                    ChangeItem.SubItems[2].Text = String.Format("{0:X2}",          cdata);
                    // The binary column is padded to eight digits. For example, 0x5A becomes
                    // "1011010" from Convert and "01011010" after padding.
                    ChangeItem.SubItems[1].Text = System.Convert.ToString(cdata, 2).PadLeft(8,'0');
                    DummyTextBox.Visible     = false;
                }

                // Runs after every validated edit, including partial ones, so the column widths
                // follow the header sizes.
                ReadListview.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize);
            }
        }
        /// <summary>
        /// Enter with a single digit pads it to two. The padded text fires TextChanged, which
        /// commits the byte and hides the editor. For example, "A" becomes "0A", stored as 0x0A and
        /// shown as 00001010.
        /// </summary>
        private void DummyTextBox_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e) {
            if (e.KeyData == Keys.Return) {
                if (DummyTextBox.Text.Length == 1) {
                    DummyTextBox.Text = "0"+DummyTextBox.Text;
                }
            }
        }
        /// <summary>
        /// Applies the selected power first and does nothing more if that fails. It then starts
        /// slave operation on the unit in UnitID. The status label changes only on success.
        /// </summary>
        private void btnStart_Click(object sender, System.EventArgs e) {
            Int32  lStatus;
            bool fStatus = PowerCtrl();
            if (!fStatus) {
                return;
            }
            // UnitID is parsed as a byte on every call. Text outside 0–255 or not numeric makes
            // Byte.Parse throw before the control is called.
            lStatus = axREXUSB61MK2.Usb61mk2I2cSlaveStart(System.Byte.Parse(UnitID.Text));
            if (lStatus != USB61MK2.DLL.RS_SUCCESS) {
                MsgData = String.Format("I2C Slave 開始に失敗しました。\nStatus Code : {0:D}", lStatus);
                MessageBox.Show(MsgData, "usb61mk2_i2c_slave_start() Failure", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error);
                return;
            }
            Msg.Text = "動作中";
        }
        /// <summary>
        /// Mirrors btnStart_Click: power first, then the slave end call. The status label changes
        /// only when the call succeeds.
        /// </summary>
        private void btnStop_Click(object sender, System.EventArgs e) {
            Int32  lStatus;
            bool fStatus = PowerCtrl();
            if (!fStatus) {
                return;
            }
            lStatus = axREXUSB61MK2.Usb61mk2I2cSlaveEnd(System.Byte.Parse(UnitID.Text));
            if (lStatus != USB61MK2.DLL.RS_SUCCESS) {
                MsgData = String.Format("I2C Slave 停止に失敗しました。\nStatus Code : {0:D}", lStatus);
                MessageBox.Show(MsgData, "usb61mk2_i2c_slave_end() Failure", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error);
                return;
            }
            Msg.Text = "停止中";
        }
        /// <summary>
        /// Reads the configuration of the selected channel into a byte buffer, turns the bytes into
        /// RS_I2C_SLAVE_INFO, and spreads the fields over the controls. Each field is the inverse
        /// of the mapping in btnWriteConfig_Click.
        /// </summary>
        private void btnReadConfig_Click(object sender, System.EventArgs e) {
            //　内部記憶の宣言
            Int32                 lStatus;
            byte                   chData;
            USB61MK2.DLL.RS_I2C_SLAVE_INFO cInfo;
            byte[]                 Buff;
            UInt16                 size;
            Object                 DataPtr;
            System.Runtime.InteropServices.GCHandle handle;
            System.IntPtr          pData;
            bool                   fStatus;
            fStatus = PowerCtrl();
            if(!fStatus) {
                return;
            }
            //　入力チェック
            if(!fLoad) {
                return;
            }
            // fLoad is cleared while the fields are filled, so setting SlaveAdrs.Text does not
            // enable buttons and the stretch and write-cycle clamps do not run. It is restored on
            // the failure path and at the end.
            fLoad                            = false;
            if (radioCh0.Checked) {
                chData = 0;
            } else {
                chData = 1;
            }
            cInfo                            = new USB61MK2.DLL.RS_I2C_SLAVE_INFO();
            // The buffer is sized by the marshalled struct size, so PtrToStructure below has
            // exactly one struct's worth of bytes.
            size                             = ((UInt16)Marshal.SizeOf(cInfo));
            Buff                             = new byte[size];
            DataPtr                          = Buff;
            // The buffer is passed boxed and by reference, so the pin below uses whatever object
            // DataPtr refers to after the call.
            lStatus                          = axREXUSB61MK2.Usb61mk2I2cReadSlaveConfig(System.Byte.Parse(UnitID.Text), chData, ref DataPtr);
            if (lStatus != USB61MK2.DLL.RS_SUCCESS) {
                MsgData = String.Format("I2C Slave Config Readに失敗しました。\nStatus Code : {0:D}", lStatus);
                MessageBox.Show(MsgData, "usb61mk2_i2c_read_slave_config() Failure", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error);
                fLoad                        = true;
                return;
            }
            // The array is pinned only long enough for PtrToStructure to copy it into the struct.
            // The handle is freed right after.
            handle                           = System.Runtime.InteropServices.GCHandle.Alloc(DataPtr, System.Runtime.InteropServices.GCHandleType.Pinned);
            pData                            = handle.AddrOfPinnedObject();
            cInfo                            = (USB61MK2.DLL.RS_I2C_SLAVE_INFO)System.Runtime.InteropServices.Marshal.PtrToStructure(pData, typeof(USB61MK2.DLL.RS_I2C_SLAVE_INFO));
            handle.Free();
            SlaveAdrs.Text                   = String.Format("{0:X2}", cInfo.DeviceAddress);
            //　サブアドレスサイズ
            if (cInfo.SubAdrsSize   == 0x00) {
                cmbSubAdrsCount.SelectedIndex = 0;
            } else if (cInfo.SubAdrsSize == 0x02) {
                cmbSubAdrsCount.SelectedIndex = 1;
            } else if (cInfo.SubAdrsSize == 0x04) {
                cmbSubAdrsCount.SelectedIndex = 2;
            } else if (cInfo.SubAdrsSize == 0x06) {
                cmbSubAdrsCount.SelectedIndex = 3;
            } else if (cInfo.SubAdrsSize == 0x08) {
                cmbSubAdrsCount.SelectedIndex = 4;
            }
            //　NACKコンボボックス
            if (cInfo.Nack       == 0x00) {
                cmbNack.SelectedIndex         = 0;
            } else if (cInfo.Nack == 0x10) {
                cmbNack.SelectedIndex         = 1;
            }
            //　クロックコンボボックス
            if (cInfo.Clock      == 0x00) {
                cmbClock.SelectedIndex        = 0;
            } else if (cInfo.Clock == 0x20) {
                cmbClock.SelectedIndex        = 1;
            }
            //　ページリングバッファコンボボックス
            if (cInfo.Ringp      == 0x00) {
                cmbRingp.SelectedIndex        = 0;
            } else if (cInfo.Ringp == 0x20) {
                cmbRingp.SelectedIndex        = 1;
            }
            //　リングバッファコンボボックス
            if (cInfo.Ring       == 0x00) {
                cmbRing.SelectedIndex         = 0;
            } else if (cInfo.Ring == 0x40) {
                cmbRing.SelectedIndex         = 1;
            }
            //　EN設定コンボボックス
            if (cInfo.EN         == 0x00) {
                cmbEN.SelectedIndex           = 0;
            } else if (cInfo.EN == 0x80) {
                cmbEN.SelectedIndex           = 1;
            }
            //　アドレス10bitコンボボックス
            if (cInfo.Addr10     == 0x00) {
                cmbAddr10.SelectedIndex       = 0;
            } else if (cInfo.Addr10 == 0x01) {
                cmbAddr10.SelectedIndex       = 1;
            }
            //　ストレッチ時間
            StretchTime.Text                 = String.Format("{0:D}", cInfo.ClockTime);
            //　ページサイズコンボボックス
            cmbPageSize.SelectedIndex        = cInfo.PageSize;
            //　ライトサイクル
            WriteCycle.Text                  = String.Format("{0:D}", cInfo.WriteCycle);
            //　NACKアドレス
            NackAdrs.Text                    = String.Format("{0:X8}", cInfo.NackAddress);
            //　ストレッチアドレス
            ClockStretchAdrs.Text            = String.Format("{0:X8}", cInfo.ClockAddress);
            //　NACKマスク
            NackMask.Text                    = String.Format("{0:X8}", cInfo.NackAddressMask);
            //　ストレッチマスク
            ClockStretchMask.Text            = String.Format("{0:X8}", cInfo.ClockAddressMask);
            //　スレーブアドレス
            SlaveAdrs.Text                   = String.Format("{0:X2}", cInfo.DeviceAddress);
            // Field values are in the controls, so the guarded handlers may act on user edits
            // again.
            fLoad                            = true;
        }
        /// <summary>
        /// Builds RS_I2C_SLAVE_INFO from the controls, marshals it into a byte array and sends it
        /// for the selected channel. An empty or non-hex address, mask or number field makes its
        /// Parse call throw before anything is sent.
        /// </summary>
        private void btnWriteConfig_Click(object sender, System.EventArgs e) {
            //　変数宣言
            int                  lStatus;
            bool                 fStatus;
            byte                 chData;
            USB61MK2.DLL.RS_I2C_SLAVE_INFO cInfo;
            byte[]               Buff;
            ushort               size;
            IntPtr DataPtr;
            Object setdata;
            fStatus                             = PowerCtrl();
            if (!fStatus) {
                return;
            }
            //　入力チェック
            if (!fLoad) {
                return;
            }
            cInfo                               = new USB61MK2.DLL.RS_I2C_SLAVE_INFO();
            // Parsed as hex into a UInt16. With cmbAddr10 limiting the field to two or three
            // digits, the largest values are 0xFF and 0xFFF.
            cInfo.DeviceAddress                 = System.UInt16.Parse(SlaveAdrs.Text, System.Globalization.NumberStyles.HexNumber);

            //　サブアドレスサイズ
            if (cmbSubAdrsCount.SelectedIndex       == 0) {
                cInfo.SubAdrsSize               = 0x00;
            } else if (cmbSubAdrsCount.SelectedIndex == 1) {
                cInfo.SubAdrsSize               = 0x02;
            } else if (cmbSubAdrsCount.SelectedIndex == 2) {
                cInfo.SubAdrsSize               = 0x04;
            } else if (cmbSubAdrsCount.SelectedIndex == 3) {
                cInfo.SubAdrsSize               = 0x06;
            } else if (cmbSubAdrsCount.SelectedIndex == 4) {
                cInfo.SubAdrsSize               = 0x08;
            }
            //　NACKコンボボックス
            if (cmbNack.SelectedIndex               == 0) {
                cInfo.Nack                      = 0x00;
            } else if (cmbNack.SelectedIndex == 1) {
                cInfo.Nack                      = 0x10;
            }
            //　クロックコンボボックス
            if (cmbClock.SelectedIndex              == 0) {
                cInfo.Clock                     = 0x00;
            } else if (cmbClock.SelectedIndex == 1) {
                cInfo.Clock                     = 0x20;
            }
            //　ストレッチ時間
            cInfo.ClockTime                     = System.Byte.Parse(StretchTime.Text);
            if (radioCh0.Checked) {
                chData = 0;
            } else {
                chData = 1;
            }
            // The channel is stored in the struct and is also passed as its own argument to the
            // write call.
            cInfo.Channel                       = chData;
            //　ページリングバッファコンボボックス
            if (cmbRingp.SelectedIndex == 0) {
                cInfo.Ringp                     = 0x00;
            } else if (cmbRingp.SelectedIndex == 1) {
                cInfo.Ringp                     = 0x20;
            }
            //　リングバッファコンボボックス
            if (cmbRing.SelectedIndex == 0) {
                cInfo.Ring                      = 0x00;
            } else if (cmbRing.SelectedIndex == 1) {
                cInfo.Ring                      = 0x40;
            }
            //　EN設定コンボボックス
            if (cmbEN.SelectedIndex == 0) {
                cInfo.EN                        = 0x00;
            } else if (cmbEN.SelectedIndex == 1) {
                cInfo.EN                        = 0x80;
            }
            //　アドレス10bitコンボボックス
            if (cmbAddr10.SelectedIndex             == 0) {
                cInfo.Addr10                    = 0x00;
            } else if (cmbAddr10.SelectedIndex == 1) {
                cInfo.Addr10                    = 0x01;
            }
            //　ページサイズコンボボックス
            cInfo.PageSize                          = ((byte)cmbPageSize.SelectedIndex);
            //　ライトサイクル
            cInfo.WriteCycle                        = System.Byte.Parse(WriteCycle.Text);
            //　NACKアドレス
            cInfo.NackAddress                       = System.UInt32.Parse(NackAdrs.Text,         System.Globalization.NumberStyles.HexNumber);
            //　ストレッチアドレス
            cInfo.ClockAddress                      = System.UInt32.Parse(ClockStretchAdrs.Text, System.Globalization.NumberStyles.HexNumber);
            //　開始アドレス
            cInfo.MemoryAddress                     = 0;
            // Writes the parsed addresses back as eight hex digits, so the fields show the exact
            // values sent. For example, "1f" becomes "0000001F".
            NackAdrs.Text                           = String.Format("{0:X8}", cInfo.NackAddress);
            ClockStretchAdrs.Text                   = String.Format("{0:X8}", cInfo.ClockAddress);
            //　NACKマスク
            cInfo.NackAddressMask                   = System.UInt32.Parse(NackMask.Text,         System.Globalization.NumberStyles.HexNumber);
            //　ストレッチマスク
            cInfo.ClockAddressMask                  = System.UInt32.Parse(ClockStretchMask.Text, System.Globalization.NumberStyles.HexNumber);
            //　開始アドレス
            cInfo.MemoryAddressMask                 = 0;
            NackMask.Text                           = String.Format("{0:X8}", cInfo.NackAddressMask);
            ClockStretchMask.Text                   = String.Format("{0:X8}", cInfo.ClockAddressMask);
            // The struct is copied to unmanaged memory and then into a managed array of the same
            // size. The control receives a plain byte array in the marshalled layout, and the
            // temporary memory is freed straight after.
            size                                    = ((ushort)Marshal.SizeOf(cInfo));
            DataPtr                                 = Marshal.AllocHGlobal(size);
            Buff                                    = new byte[size];
            Marshal.StructureToPtr(cInfo, DataPtr, false);
            Marshal.Copy(DataPtr, Buff, 0, size);
            Marshal.FreeHGlobal(DataPtr);
            setdata                                 = Buff;
            lStatus                                 = axREXUSB61MK2.Usb61mk2I2cWriteSlaveConfig(System.Byte.Parse(UnitID.Text), chData, setdata);
            if (lStatus != USB61MK2.DLL.RS_SUCCESS) {
                MsgData                             = String.Format("I2C Slave Config Writeに失敗しました。\nStatus Code : {0:D}", lStatus);
                MessageBox.Show(MsgData, "usb61mk2_i2c_write_slave_config() Failure", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error);
            }
        }
        /// <summary>
        /// Reads DataLength bytes of slave memory starting at Offset on the selected channel and
        /// lists one row per byte. Both fields are hex: the default "10" reads 16 bytes.
        /// </summary>
        private void btnReadData_Click(object sender, System.EventArgs e) {
            //　内部記憶宣言
            int                   lStatus;
            byte                   chData;
            UInt16                 lAdr;
            UInt16                 i;
            UInt16                 lLen;
            Byte[]                 ldata;
            object                 ptr;
            System.Runtime.InteropServices.GCHandle handle;
            System.IntPtr          Data;
            bool                   fStatus;
            fStatus = PowerCtrl();
            if(!fStatus) {
                return;
            }
            //　入力チェック
            if(!fLoad) {
                return;
            }
            lAdr                                 = System.UInt16.Parse(Offset.Text,     System.Globalization.NumberStyles.HexNumber);
            lLen                                 = System.UInt16.Parse(DataLength.Text, System.Globalization.NumberStyles.HexNumber);
            // A length of 0 gives an empty array, and the loop below adds no rows.
            ldata                                = new Byte[lLen];
            ZeroMemory(ldata, lLen);
            // The list is cleared before the read. A failed read therefore leaves it empty, and
            // btnWriteData_Click will then refuse any length above 0.
            ReadListview.Items.Clear();
            ptr                                  = ldata;
            if (radioCh0.Checked) {
                chData = 0;
            } else {
                chData = 1;
            }
            lStatus                              = axREXUSB61MK2.Usb61mk2I2cReadSlaveData(System.Byte.Parse(UnitID.Text), chData, lAdr, lLen, ref ptr);
            if (lStatus != USB61MK2.DLL.RS_SUCCESS) {
                MsgData = String.Format("I2C Slave Data Readに失敗しました。\nStatus Code : {0:D}", lStatus);
                MessageBox.Show(MsgData, "usb61mk2_i2c_read_slave_data() Failure", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error);
                return;
            }
            // Pins the object ptr refers to after the call and copies lLen bytes from it back into
            // ldata, so the rows show the bytes the call returned.
            handle                               = System.Runtime.InteropServices.GCHandle.Alloc(ptr, System.Runtime.InteropServices.GCHandleType.Pinned);
            Data                                 = handle.AddrOfPinnedObject();
            Marshal.Copy(Data, ldata, 0, lLen);
            handle.Free();
            // i + lAdr is computed as int, so the address does not wrap at 16 bits. For example,
            // Offset FFFF with length 2 gives rows 0000FFFF and 00010000.
            for (i = 0; i < lLen; i++) {
                ReadListview.Items.Add(String.Format("{0:X8}", (System.Int32)(i + lAdr)));
                // Items was cleared above, so row i is the item just added for byte i.
                ReadListview.Items[i].SubItems.Add(System.Convert.ToString(ldata[i], 2).PadLeft(8, '0'));
                ReadListview.Items[i].SubItems.Add(String.Format("{0:X2}", ldata[i]));
            }
        }
        /// <summary>
        /// Writes the hex column back to the slave memory. Offset and DataLength are read again as
        /// they stand now, so rows 0 to DataLength-1 must exist in the table. Normally they come
        /// from a read with the same length; when they do not, an error is shown and nothing is
        /// written.
        /// </summary>
        private void btnWriteData_Click(object sender, System.EventArgs e) {
            //　内部記憶宣言
            Int32                 lStatus;
            byte                   chData;
            UInt16                 lAdr;
            UInt16                 i;
            UInt16                 lLen;
            Byte[]                 ldata;
            object                 ptr;
            ListViewItem           ChangeItem;
            bool fStatus = PowerCtrl();
            if (!fStatus) {
                return;
            }
            //　入力チェック
            if (!fLoad) {
                return;
            }
            lAdr                                   = System.UInt16.Parse(Offset.Text,     System.Globalization.NumberStyles.HexNumber);
            lLen                                   = System.UInt16.Parse(DataLength.Text, System.Globalization.NumberStyles.HexNumber);
            // Only the row count is checked. The rows are written in list order to lAdr, lAdr+1
            // and so on, whatever Offset was when they were read.
            if (ReadListview.Items.Count < lLen) {
                MessageBox.Show("データ長が読込データの行数を越えています。\n先にデータを読み込んでください。", "データ長入力エラー", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error);
                return;
            }
            ldata                                  = new Byte[lLen];
            ZeroMemory(ldata, lLen);
            for (i = 0; i < lLen; i++) {
                ChangeItem                         = ReadListview.Items[i];
                // Column 2 always holds two hex digits, from the read or from a committed edit, so
                // this parse gives 0x00–0xFF.
                ldata[i]                           = System.Byte.Parse(ChangeItem.SubItems[2].Text, System.Globalization.NumberStyles.HexNumber);
            }
            ptr                                    = ldata;
            if (radioCh0.Checked) {
                chData = 0;
            } else {
                chData = 1;
            }
            lStatus                                = axREXUSB61MK2.Usb61mk2I2cWriteSlaveData(System.Byte.Parse(UnitID.Text), chData, lAdr, lLen, ptr);
            if (lStatus != USB61MK2.DLL.RS_SUCCESS) {
                MsgData            = String.Format("I2C Slave Data Writeに失敗しました。\nStatus Code : {0:D}", lStatus);
                MessageBox.Show(MsgData, "usb61mk2_i2c_write_slave_data() Failure", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error);
            }
        }
        /// <summary>
        /// Runs two mode calls in order: Usb61mk2SetMode with a fixed 0, then Usb61mk2ModeChange
        /// with fDevMode. If the first fails, its status is returned and the second is skipped.
        /// Otherwise the second call's status is returned. Each failure is also shown in a message
        /// box.
        /// </summary>
        public Int32 ChangeDevMode(Int32  fDevMode) {
            Int32              lStatus;
            lStatus            = axREXUSB61MK2.Usb61mk2SetMode(System.Byte.Parse(UnitID.Text), 0);
            if (lStatus != USB61MK2.DLL.RS_SUCCESS) {
                MsgData = String.Format("実行モードの変更に失敗しました。\nStatus Code : {0:D}",lStatus);
                MessageBox.Show(MsgData, "usb61mk2_set_mode() Failure",System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error);
                return (lStatus);
            }
            lStatus            = axREXUSB61MK2.Usb61mk2ModeChange(System.Byte.Parse(UnitID.Text), fDevMode);
            if (lStatus != USB61MK2.DLL.RS_SUCCESS) {
                MsgData = String.Format("動作モードの変更に失敗しました。\nStatus Code : {0:D}", lStatus);
                MessageBox.Show(MsgData, "usb61mk2_mode_change() Failure", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error);
            }
            return (lStatus);
        }
        /// <summary>
        /// Limits SlaveAdrs to 2 hex digits in 7-bit mode and 3 in 10-bit mode. Text already longer
        /// than the new limit is not cut.
        /// </summary>
        private void cmbAddr10_SelectedIndexChanged(object sender, System.EventArgs e) {
            if (cmbAddr10.SelectedIndex == 0) {
                SlaveAdrs.MaxLength = 2;
            } else {
                if (cmbAddr10.SelectedIndex == 1) {
                    SlaveAdrs.MaxLength = 3;
                }
            }
        }
        /// <summary>
        /// Hides the editor whenever focus leaves it, so an unfinished one-digit edit is dropped
        /// and the cell keeps its old text.
        /// </summary>
        private void DummyTextBox_Leave(object sender, System.EventArgs e) {
            DummyTextBox.Visible = false;
        }
        /// <summary>
        /// Maps the cmbPower index to the level passed to Usb61mk2PowerControl and reports true
        /// only on RS_SUCCESS. For example, index 3 ("出力電圧3.3V") sends 7.
        /// </summary>
        public bool PowerCtrl() {
            Int32 lStatus;
            bool  fStatus = false;
            Int32 lPower = 0;
            // With no selection (index -1), no case matches and lPower stays 0, the same as index
            // 0.
            switch(cmbPower.SelectedIndex) {
                case 0:
                    lPower = 0;
                    break;
                case 1:
                    lPower = 3;
                    break;
                case 2:
                    lPower = 5;
                    break;
                case 3:
                    lPower = 7;
                    break;
                case 4:
                    lPower = 9;
                    break;
            }
            lStatus = axREXUSB61MK2.Usb61mk2PowerControl(System.Byte.Parse(UnitID.Text), lPower);
            if (lStatus != USB61MK2.DLL.RS_SUCCESS) {
                MsgData = String.Format("ターゲットの電源制御に失敗しました。\nStatus Code : {0:D}", lStatus);
                MessageBox.Show(MsgData, "usb61mk2_power_control() Failure", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error);
            } else {
                fStatus = true;
            }
            return (fStatus);
        }
        /// <summary>
        /// Loads a .dat file written by btnWriteConfigFile_Click into the controls. The device is
        /// not touched. Unlike the device read, fLoad stays true here, so a changed slave address
        /// enables the device buttons.
        /// </summary>
        private void btnReadConfigFile_Click(object sender, System.EventArgs e) {
            //　外部記憶宣言
            USB61MK2.DLL.RS_I2C_SLAVE_INFO cInfo;
            unsafe {
                cInfo = new USB61MK2.DLL.RS_I2C_SLAVE_INFO();
                Byte[] Buff;
                // The unmanaged sizeof is used here, and the same size is used when saving, so a
                // file saved by this form has exactly the length read back.
                Int32 size = sizeof(USB61MK2.DLL.RS_I2C_SLAVE_INFO);
                Buff = new Byte[size];
                openFileDialog.Filter = "Dat files{*.dat}|*.dat";
                openFileDialog.InitialDirectory = System.Windows.Forms.Application.StartupPath;
                if (openFileDialog.ShowDialog() == DialogResult.Cancel) {
                   return;
                }
                System.IO.Stream stream = openFileDialog.OpenFile();
                if (stream != null) using (stream) {
                    stream.Read(Buff, 0, size);
                    // Raw byte copy into the struct. Fields keep whatever bytes the file holds,
                    // and unknown on/off values leave their combos unchanged, as in
                    // btnReadConfig_Click.
                    CopyMemory(&cInfo, Buff, size);

                    //　スレーブアドレス
                    SlaveAdrs.Text                      = String.Format("{0:X2}", cInfo.DeviceAddress);
                    //　サブアドレスバイト数
                    if (cInfo.SubAdrsSize == 0x00) {
                        cmbSubAdrsCount.SelectedIndex   = 0;
                    } else if (cInfo.SubAdrsSize == 0x02) {
                        cmbSubAdrsCount.SelectedIndex   = 1;
                    } else if (cInfo.SubAdrsSize == 0x04) {
                        cmbSubAdrsCount.SelectedIndex   = 2;
                    } else if (cInfo.SubAdrsSize == 0x06) {
                        cmbSubAdrsCount.SelectedIndex   = 3;
                    } else if (cInfo.SubAdrsSize == 0x08) {
                        cmbSubAdrsCount.SelectedIndex   = 4;
                    }

                    //　NACKコンボボックス
                    if (cInfo.Nack == 0x00) {
                        cmbNack.SelectedIndex = 0;
                    } else if (cInfo.Nack == 0x10) {
                        cmbNack.SelectedIndex = 1;
                    }
                    //　クロックコンボボックス
                    if (cInfo.Clock == 0x00) {
                        cmbClock.SelectedIndex = 0;
                    } else if (cInfo.Clock == 0x20) {
                        cmbClock.SelectedIndex = 1;
                    }
                    //　ページリングバッファコンボボックス
                    if (cInfo.Ringp == 0x00) {
                        cmbRingp.SelectedIndex = 0;
                    } else if (cInfo.Ringp == 0x20) {
                        cmbRingp.SelectedIndex = 1;
                    }
                    //　リングバッファコンボボックス
                    if (cInfo.Ring == 0x00) {
                        cmbRing.SelectedIndex = 0;
                    } else if (cInfo.Ring == 0x40) {
                        cmbRing.SelectedIndex = 1;
                    }
                    //　EN設定コンボボックス
                    if (cInfo.EN == 0x00) {
                        cmbEN.SelectedIndex = 0;
                    } else if (cInfo.EN == 0x80) {
                        cmbEN.SelectedIndex = 1;
                    }
                    //　アドレス10bitコンボボックス
                    if (cInfo.Addr10 == 0x00) {
                        cmbAddr10.SelectedIndex = 0;
                    } else if (cInfo.Addr10 == 0x01) {
                        cmbAddr10.SelectedIndex = 1;
                    }
                    //　ストレッチ時間
                    StretchTime.Text = String.Format("{0:D}", cInfo.ClockTime);
                    //　ページサイズコンボボックス
                    cmbPageSize.SelectedIndex = cInfo.PageSize;
                    //　ライトサイクル
                    WriteCycle.Text = String.Format("{0:D}", cInfo.WriteCycle);
                    //　NACKアドレス
                    NackAdrs.Text = String.Format("{0:X8}", cInfo.NackAddress);
                    //　ストレッチアドレス
                    ClockStretchAdrs.Text = String.Format("{0:X8}", cInfo.ClockAddress);
                    //　NACKマスク
                    NackMask.Text = String.Format("{0:X8}", cInfo.NackAddressMask);
                    //　ストレッチマスク
                    ClockStretchMask.Text = String.Format("{0:X8}", cInfo.ClockAddressMask);
                    //　スレーブアドレス
                    SlaveAdrs.Text = String.Format("{0:X2}", cInfo.DeviceAddress);
                    // Only 0 selects ch0. Any other Channel byte selects ch1.
                    if (cInfo.Channel == 0x00) {
                        radioCh0.Checked = true;
                        radioCh1.Checked = false;
                    } else {
                        radioCh0.Checked = false;
                        radioCh1.Checked = true;
                    }
                    //　ファイルのクローズ
                    stream.Close();
                }
            }
        }
        /// <summary>
        /// Builds the same RS_I2C_SLAVE_INFO as btnWriteConfig_Click, including the channel, and
        /// saves its raw bytes to the chosen .dat file. The file is created before the fields are
        /// parsed, so a parse error leaves an empty file.
        /// </summary>
        private void btnWriteConfigFile_Click(object sender, System.EventArgs e) {
            //　外部記憶宣言
            byte                         chData ;

            saveFileDialog.Filter = "Dat files{*.dat}|*.dat";
            saveFileDialog.InitialDirectory = System.Windows.Forms.Application.StartupPath;
            if (saveFileDialog.ShowDialog() == DialogResult.Cancel) {
                return;
            }                
            
            System.IO.Stream stream = saveFileDialog.OpenFile();
            if(stream != null) using (stream) {
                USB61MK2.DLL.RS_I2C_SLAVE_INFO cInfo;
                Byte[]                  Buff;
                Int32                   size;
                cInfo = new USB61MK2.DLL.RS_I2C_SLAVE_INFO();
                cInfo.DeviceAddress = System.UInt16.Parse(SlaveAdrs.Text, System.Globalization.NumberStyles.HexNumber);

                //　サブアドレスバイト数
                if (cmbSubAdrsCount.SelectedIndex == 0) {
                    cInfo.SubAdrsSize = 0x00;
                } else if (cmbSubAdrsCount.SelectedIndex == 1) {
                    cInfo.SubAdrsSize = 0x02;
                } else if (cmbSubAdrsCount.SelectedIndex == 2) {
                    cInfo.SubAdrsSize = 0x04;
                } else if (cmbSubAdrsCount.SelectedIndex == 3) {
                    cInfo.SubAdrsSize = 0x06;
                } else if (cmbSubAdrsCount.SelectedIndex == 4) {
                    cInfo.SubAdrsSize = 0x08;
                }
                //　NACKコンボボックス
                if (cmbNack.SelectedIndex == 0) {
                    cInfo.Nack = 0x00;
                } else if (cmbNack.SelectedIndex == 1) {
                    cInfo.Nack = 0x10;
                }
                //　クロックコンボボックス
                if (cmbClock.SelectedIndex == 0) {
                    cInfo.Clock = 0x00;
                } else if (cmbClock.SelectedIndex == 1) {
                    cInfo.Clock = 0x20;
                }
                //　ストレッチ時間
                cInfo.ClockTime = System.Byte.Parse(StretchTime.Text);
                if (radioCh0.Checked) {
                    chData = 0;
                } else {
                    chData = 1;
                }
                cInfo.Channel = chData;
                //　ページリングバッファコンボボックス
                if (cmbRingp.SelectedIndex == 0) {
                    cInfo.Ringp = 0x00;
                } else if (cmbRingp.SelectedIndex == 1) {
                    cInfo.Ringp = 0x20;
                }
                //　リングバッファコンボボックス
                if (cmbRing.SelectedIndex == 0) {
                    cInfo.Ring = 0x00;
                } else if (cmbRing.SelectedIndex == 1) {
                    cInfo.Ring = 0x40;
                }
                //　EN設定コンボボックス
                if (cmbEN.SelectedIndex == 0) {
                    cInfo.EN = 0x00;
                } else if (cmbEN.SelectedIndex == 1) {
                    cInfo.EN = 0x80;
                }
                //　アドレス10bitコンボボックス
                if (cmbAddr10.SelectedIndex == 0) {
                    cInfo.Addr10 = 0x00;
                } else if (cmbAddr10.SelectedIndex == 1) {
                    cInfo.Addr10 = 0x01;
                }
                //　ページサイズコンボボックス
                cInfo.PageSize = ((byte)cmbPageSize.SelectedIndex);
                //　ライトサイクル
                cInfo.WriteCycle = System.Byte.Parse(WriteCycle.Text);
                //　NACKアドレス
                cInfo.NackAddress = System.UInt32.Parse(NackAdrs.Text, System.Globalization.NumberStyles.HexNumber);
                //　ストレッチアドレス
                cInfo.ClockAddress = System.UInt32.Parse(ClockStretchAdrs.Text, System.Globalization.NumberStyles.HexNumber);
                //　開始アドレス
                cInfo.MemoryAddress = 0;
                NackAdrs.Text = String.Format("{0:X8}", cInfo.NackAddress);
                ClockStretchAdrs.Text = String.Format("{0:X8}", cInfo.ClockAddress);
                //　NACKマスク
                cInfo.NackAddressMask = System.UInt32.Parse(NackMask.Text, System.Globalization.NumberStyles.HexNumber);
                //　ストレッチマスク
                cInfo.ClockAddressMask = System.UInt32.Parse(ClockStretchMask.Text, System.Globalization.NumberStyles.HexNumber);
                //　開始アドレス
                cInfo.MemoryAddressMask = 0;
                NackMask.Text = String.Format("{0:X8}", cInfo.NackAddressMask);
                ClockStretchMask.Text = String.Format("{0:X8}", cInfo.ClockAddressMask);
                unsafe {
                    size = sizeof(USB61MK2.DLL.RS_I2C_SLAVE_INFO);
                }
                Buff = new Byte[size];
                unsafe {
                    // Copies the struct's in-memory bytes into the buffer. This is the layout
                    // btnReadConfigFile_Click expects.
                    CopyMemory(Buff, &cInfo, size);
                }
                stream.Write(Buff, 0, size);
                stream.Close();
            }
        }
        /// <summary>
        /// On close, ends slave operation with its status ignored, then sets the power combo to
        /// index 0 and calls PowerCtrl so that level 0 is sent to the unit.
        /// </summary>
        private void SlaveSamp_FormClosing(object sender, System.Windows.Forms.FormClosingEventArgs e) {
            axREXUSB61MK2.Usb61mk2I2cSlaveEnd(System.Byte.Parse(UnitID.Text));
            cmbPower.SelectedIndex = 0;
            PowerCtrl();
        }
        /// <summary>
        /// Calls ChangeDevMode(1) and enables the six device buttons only if it succeeds.
        /// ChangeDevMode has already shown the error otherwise.
        /// </summary>
        private void btnSetID_Click(object sender, System.EventArgs e) {
            int lStatus;
            //　動作変更
            lStatus = ChangeDevMode(1);
            if (lStatus != USB61MK2.DLL.RS_SUCCESS) {
                return;
            }

            btnWriteConfig.Enabled       = true;
            btnReadConfig.Enabled        = true;
            btnStop.Enabled              = true;
            btnStart.Enabled             = true;
            btnWriteData.Enabled         = true;
            btnReadData.Enabled          = true;
        }

    #region Windows フォーム デザイナで生成されたコード 
    /// <summary>
    /// デザイナサポートに必要なメソッドです。このメソッドの内容を
    /// コード エディタで変更しないでください。
    /// </summary>
    private void InitializeComponent()
    {
      System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(SlaveSamp));
      this.openFileDialog = new System.Windows.Forms.OpenFileDialog();
      this.saveFileDialog = new System.Windows.Forms.SaveFileDialog();
      this.cmbClock = new System.Windows.Forms.ComboBox();
      this.label28 = new System.Windows.Forms.Label();
      this.ClockStretchMask = new System.Windows.Forms.TextBox();
      this.groupBox9 = new System.Windows.Forms.GroupBox();
      this.btnWriteConfig = new System.Windows.Forms.Button();
      this.btnReadConfig = new System.Windows.Forms.Button();
      this.groupBox10 = new System.Windows.Forms.GroupBox();
      this.btnWriteConfigFile = new System.Windows.Forms.Button();
      this.btnReadConfigFile = new System.Windows.Forms.Button();
      this.label32 = new System.Windows.Forms.Label();
      this.groupBox6 = new System.Windows.Forms.GroupBox();
      this.label17 = new System.Windows.Forms.Label();
      this.cmbAddr10 = new System.Windows.Forms.ComboBox();
      this.SlaveAdrs = new System.Windows.Forms.TextBox();
      this.label2 = new System.Windows.Forms.Label();
      this.label1 = new System.Windows.Forms.Label();
      this.WriteCycle = new System.Windows.Forms.TextBox();
      this.groupBox5 = new System.Windows.Forms.GroupBox();
      this.label14 = new System.Windows.Forms.Label();
      this.cmbRingp = new System.Windows.Forms.ComboBox();
      this.label15 = new System.Windows.Forms.Label();
      this.cmbRing = new System.Windows.Forms.ComboBox();
      this.label11 = new System.Windows.Forms.Label();
      this.label4 = new System.Windows.Forms.Label();
      this.cmbSubAdrsCount = new System.Windows.Forms.ComboBox();
      this.cmbPageSize = new System.Windows.Forms.ComboBox();
      this.label3 = new System.Windows.Forms.Label();
      this.groupBox2 = new System.Windows.Forms.GroupBox();
      this.label8 = new System.Windows.Forms.Label();
      this.ClockStretchAdrs = new System.Windows.Forms.TextBox();
      this.label26 = new System.Windows.Forms.Label();
      this.label27 = new System.Windows.Forms.Label();
      this.label7 = new System.Windows.Forms.Label();
      this.label9 = new System.Windows.Forms.Label();
      this.label10 = new System.Windows.Forms.Label();
      this.StretchTime = new System.Windows.Forms.TextBox();
      this.cmbEN = new System.Windows.Forms.ComboBox();
      this.groupBox1 = new System.Windows.Forms.GroupBox();
      this.label23 = new System.Windows.Forms.Label();
      this.label25 = new System.Windows.Forms.Label();
      this.label24 = new System.Windows.Forms.Label();
      this.label5 = new System.Windows.Forms.Label();
      this.NackMask = new System.Windows.Forms.TextBox();
      this.label6 = new System.Windows.Forms.Label();
      this.NackAdrs = new System.Windows.Forms.TextBox();
      this.cmbNack = new System.Windows.Forms.ComboBox();
      this.label16 = new System.Windows.Forms.Label();
      this.label68 = new System.Windows.Forms.Label();
      this.groupBox7 = new System.Windows.Forms.GroupBox();
      this.btnStop = new System.Windows.Forms.Button();
      this.btnStart = new System.Windows.Forms.Button();
      this.UnitID = new System.Windows.Forms.TextBox();
      this.ReadListview = new System.Windows.Forms.ListView();
      this.btnReadData = new System.Windows.Forms.Button();
      this.DataLength = new System.Windows.Forms.TextBox();
      this.Offset = new System.Windows.Forms.TextBox();
      this.groupBox3 = new System.Windows.Forms.GroupBox();
      this.radioCh1 = new System.Windows.Forms.RadioButton();
      this.radioCh0 = new System.Windows.Forms.RadioButton();
      this.Msg = new System.Windows.Forms.Label();
      this.label20 = new System.Windows.Forms.Label();
      this.groupBox8 = new System.Windows.Forms.GroupBox();
      this.DummyTextBox = new System.Windows.Forms.TextBox();
      this.btnWriteData = new System.Windows.Forms.Button();
      this.label19 = new System.Windows.Forms.Label();
      this.label21 = new System.Windows.Forms.Label();
      this.label22 = new System.Windows.Forms.Label();
      this.label31 = new System.Windows.Forms.Label();
      this.cmbPower = new System.Windows.Forms.ComboBox();
      this.axREXUSB61MK2 = new AxREXUSB61MK2Lib.AxREXUSB61MK2();
      this.groupBox4 = new System.Windows.Forms.GroupBox();
      this.btnSetID = new System.Windows.Forms.Button();
      this.groupBox9.SuspendLayout();
      this.groupBox10.SuspendLayout();
      this.groupBox6.SuspendLayout();
      this.groupBox5.SuspendLayout();
      this.groupBox2.SuspendLayout();
      this.groupBox1.SuspendLayout();
      this.groupBox7.SuspendLayout();
      this.groupBox3.SuspendLayout();
      this.groupBox8.SuspendLayout();
      ((System.ComponentModel.ISupportInitialize)(this.axREXUSB61MK2)).BeginInit();
      this.groupBox4.SuspendLayout();
      this.SuspendLayout();
      // 
      // cmbClock
      // 
      this.cmbClock.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
      this.cmbClock.FormattingEnabled = true;
      this.cmbClock.Location = new System.Drawing.Point(125, 10);
      this.cmbClock.Name = "cmbClock";
      this.cmbClock.Size = new System.Drawing.Size(65, 20);
      this.cmbClock.TabIndex = 0;
      // 
      // label28
      // 
      this.label28.AutoSize = true;
      this.label28.Location = new System.Drawing.Point(195, 53);
      this.label28.Name = "label28";
      this.label28.Size = new System.Drawing.Size(11, 12);
      this.label28.TabIndex = 0;
      this.label28.Text = "h";
      this.label28.TextAlign = System.Drawing.ContentAlignment.BottomLeft;
      // 
      // ClockStretchMask
      // 
      this.ClockStretchMask.Location = new System.Drawing.Point(125, 50);
      this.ClockStretchMask.MaxLength = 8;
      this.ClockStretchMask.Name = "ClockStretchMask";
      this.ClockStretchMask.Size = new System.Drawing.Size(65, 19);
      this.ClockStretchMask.TabIndex = 2;
      this.ClockStretchMask.Text = "0";
      this.ClockStretchMask.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
      // 
      // groupBox9
      // 
      this.groupBox9.Controls.Add(this.btnWriteConfig);
      this.groupBox9.Controls.Add(this.btnReadConfig);
      this.groupBox9.Controls.Add(this.groupBox10);
      this.groupBox9.Controls.Add(this.label32);
      this.groupBox9.Controls.Add(this.groupBox6);
      this.groupBox9.Controls.Add(this.WriteCycle);
      this.groupBox9.Controls.Add(this.groupBox5);
      this.groupBox9.Controls.Add(this.label11);
      this.groupBox9.Controls.Add(this.label4);
      this.groupBox9.Controls.Add(this.cmbSubAdrsCount);
      this.groupBox9.Controls.Add(this.cmbPageSize);
      this.groupBox9.Controls.Add(this.label3);
      this.groupBox9.Controls.Add(this.groupBox2);
      this.groupBox9.Controls.Add(this.cmbEN);
      this.groupBox9.Controls.Add(this.groupBox1);
      this.groupBox9.Controls.Add(this.label16);
      this.groupBox9.Location = new System.Drawing.Point(241, 65);
      this.groupBox9.Name = "groupBox9";
      this.groupBox9.Size = new System.Drawing.Size(465, 404);
      this.groupBox9.TabIndex = 5;
      this.groupBox9.TabStop = false;
      this.groupBox9.Text = "コンフィグ設定";
      // 
      // btnWriteConfig
      // 
      this.btnWriteConfig.Location = new System.Drawing.Point(260, 352);
      this.btnWriteConfig.Name = "btnWriteConfig";
      this.btnWriteConfig.Size = new System.Drawing.Size(124, 36);
      this.btnWriteConfig.TabIndex = 10;
      this.btnWriteConfig.Text = "書込";
      this.btnWriteConfig.UseVisualStyleBackColor = true;
      this.btnWriteConfig.Click += new System.EventHandler(this.btnWriteConfig_Click);
      // 
      // btnReadConfig
      // 
      this.btnReadConfig.Location = new System.Drawing.Point(91, 352);
      this.btnReadConfig.Name = "btnReadConfig";
      this.btnReadConfig.Size = new System.Drawing.Size(124, 36);
      this.btnReadConfig.TabIndex = 9;
      this.btnReadConfig.Text = "読込";
      this.btnReadConfig.UseVisualStyleBackColor = true;
      this.btnReadConfig.Click += new System.EventHandler(this.btnReadConfig_Click);
      // 
      // groupBox10
      // 
      this.groupBox10.Controls.Add(this.btnWriteConfigFile);
      this.groupBox10.Controls.Add(this.btnReadConfigFile);
      this.groupBox10.Location = new System.Drawing.Point(260, 18);
      this.groupBox10.Name = "groupBox10";
      this.groupBox10.Size = new System.Drawing.Size(170, 45);
      this.groupBox10.TabIndex = 8;
      this.groupBox10.TabStop = false;
      this.groupBox10.Text = "コンフィグ設定ファイル";
      // 
      // btnWriteConfigFile
      // 
      this.btnWriteConfigFile.Location = new System.Drawing.Point(88, 15);
      this.btnWriteConfigFile.Name = "btnWriteConfigFile";
      this.btnWriteConfigFile.Size = new System.Drawing.Size(65, 20);
      this.btnWriteConfigFile.TabIndex = 1;
      this.btnWriteConfigFile.Text = "保存";
      this.btnWriteConfigFile.UseVisualStyleBackColor = true;
      this.btnWriteConfigFile.Click += new System.EventHandler(this.btnWriteConfigFile_Click);
      // 
      // btnReadConfigFile
      // 
      this.btnReadConfigFile.Location = new System.Drawing.Point(15, 15);
      this.btnReadConfigFile.Name = "btnReadConfigFile";
      this.btnReadConfigFile.Size = new System.Drawing.Size(65, 20);
      this.btnReadConfigFile.TabIndex = 0;
      this.btnReadConfigFile.Text = "開く";
      this.btnReadConfigFile.UseVisualStyleBackColor = true;
      this.btnReadConfigFile.Click += new System.EventHandler(this.btnReadConfigFile_Click);
      // 
      // label32
      // 
      this.label32.AutoSize = true;
      this.label32.Location = new System.Drawing.Point(210, 88);
      this.label32.Name = "label32";
      this.label32.Size = new System.Drawing.Size(17, 12);
      this.label32.TabIndex = 0;
      this.label32.Text = "ms";
      this.label32.TextAlign = System.Drawing.ContentAlignment.BottomLeft;
      // 
      // groupBox6
      // 
      this.groupBox6.Controls.Add(this.label17);
      this.groupBox6.Controls.Add(this.cmbAddr10);
      this.groupBox6.Controls.Add(this.SlaveAdrs);
      this.groupBox6.Controls.Add(this.label2);
      this.groupBox6.Controls.Add(this.label1);
      this.groupBox6.Location = new System.Drawing.Point(15, 102);
      this.groupBox6.Name = "groupBox6";
      this.groupBox6.Size = new System.Drawing.Size(215, 55);
      this.groupBox6.TabIndex = 4;
      this.groupBox6.TabStop = false;
      this.groupBox6.Text = "スレーブアドレス";
      // 
      // label17
      // 
      this.label17.AutoSize = true;
      this.label17.Location = new System.Drawing.Point(15, 14);
      this.label17.Name = "label17";
      this.label17.Size = new System.Drawing.Size(53, 12);
      this.label17.TabIndex = 0;
      this.label17.Text = "ビット数";
      this.label17.TextAlign = System.Drawing.ContentAlignment.BottomLeft;
      // 
      // cmbAddr10
      // 
      this.cmbAddr10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
      this.cmbAddr10.FormattingEnabled = true;
      this.cmbAddr10.Location = new System.Drawing.Point(125, 10);
      this.cmbAddr10.Name = "cmbAddr10";
      this.cmbAddr10.Size = new System.Drawing.Size(65, 20);
      this.cmbAddr10.TabIndex = 0;
      this.cmbAddr10.SelectedIndexChanged += new System.EventHandler(this.cmbAddr10_SelectedIndexChanged);
      // 
      // SlaveAdrs
      // 
      this.SlaveAdrs.Location = new System.Drawing.Point(155, 30);
      this.SlaveAdrs.MaxLength = 2;
      this.SlaveAdrs.Name = "SlaveAdrs";
      this.SlaveAdrs.Size = new System.Drawing.Size(35, 19);
      this.SlaveAdrs.TabIndex = 1;
      this.SlaveAdrs.Text = "0";
      this.SlaveAdrs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
      this.SlaveAdrs.TextChanged += new System.EventHandler(this.SlaveAdrs_TextChanged);
      // 
      // label2
      // 
      this.label2.AutoSize = true;
      this.label2.Location = new System.Drawing.Point(195, 33);
      this.label2.Name = "label2";
      this.label2.Size = new System.Drawing.Size(11, 12);
      this.label2.TabIndex = 0;
      this.label2.Text = "h";
      this.label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft;
      // 
      // label1
      // 
      this.label1.AutoSize = true;
      this.label1.Location = new System.Drawing.Point(15, 33);
      this.label1.Name = "label1";
      this.label1.Size = new System.Drawing.Size(53, 12);
      this.label1.TabIndex = 0;
      this.label1.Text = "アドレス";
      this.label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft;
      // 
      // WriteCycle
      // 
      this.WriteCycle.Location = new System.Drawing.Point(170, 81);
      this.WriteCycle.MaxLength = 3;
      this.WriteCycle.Name = "WriteCycle";
      this.WriteCycle.Size = new System.Drawing.Size(35, 19);
      this.WriteCycle.TabIndex = 3;
      this.WriteCycle.Text = "0";
      this.WriteCycle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
      this.WriteCycle.TextChanged += new System.EventHandler(this.WriteCycle_TextChanged);
      // 
      // groupBox5
      // 
      this.groupBox5.Controls.Add(this.label14);
      this.groupBox5.Controls.Add(this.cmbRingp);
      this.groupBox5.Controls.Add(this.label15);
      this.groupBox5.Controls.Add(this.cmbRing);
      this.groupBox5.Location = new System.Drawing.Point(245, 89);
      this.groupBox5.Name = "groupBox5";
      this.groupBox5.Size = new System.Drawing.Size(215, 55);
      this.groupBox5.TabIndex = 7;
      this.groupBox5.TabStop = false;
      this.groupBox5.Text = "リングバッファ";
      // 
      // label14
      // 
      this.label14.AutoSize = true;
      this.label14.Location = new System.Drawing.Point(15, 14);
      this.label14.Name = "label14";
      this.label14.Size = new System.Drawing.Size(101, 12);
      this.label14.TabIndex = 0;
      this.label14.Text = "メモリ領域を使用";
      this.label14.TextAlign = System.Drawing.ContentAlignment.BottomLeft;
      // 
      // cmbRingp
      // 
      this.cmbRingp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
      this.cmbRingp.FormattingEnabled = true;
      this.cmbRingp.Location = new System.Drawing.Point(125, 30);
      this.cmbRingp.Name = "cmbRingp";
      this.cmbRingp.Size = new System.Drawing.Size(65, 20);
      this.cmbRingp.TabIndex = 1;
      // 
      // label15
      // 
      this.label15.AutoSize = true;
      this.label15.Location = new System.Drawing.Point(15, 34);
      this.label15.Name = "label15";
      this.label15.Size = new System.Drawing.Size(101, 12);
      this.label15.TabIndex = 0;
      this.label15.Text = "ページ領域を使用";
      this.label15.TextAlign = System.Drawing.ContentAlignment.BottomLeft;
      // 
      // cmbRing
      // 
      this.cmbRing.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
      this.cmbRing.FormattingEnabled = true;
      this.cmbRing.Location = new System.Drawing.Point(125, 10);
      this.cmbRing.Name = "cmbRing";
      this.cmbRing.Size = new System.Drawing.Size(65, 20);
      this.cmbRing.TabIndex = 0;
      // 
      // label11
      // 
      this.label11.AutoSize = true;
      this.label11.Location = new System.Drawing.Point(30, 84);
      this.label11.Name = "label11";
      this.label11.Size = new System.Drawing.Size(89, 12);
      this.label11.TabIndex = 13;
      this.label11.Text = "ライトサイクル";
      this.label11.TextAlign = System.Drawing.ContentAlignment.BottomLeft;
      // 
      // label4
      // 
      this.label4.AutoSize = true;
      this.label4.Location = new System.Drawing.Point(30, 64);
      this.label4.Name = "label4";
      this.label4.Size = new System.Drawing.Size(77, 12);
      this.label4.TabIndex = 10;
      this.label4.Text = "ページサイズ";
      this.label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft;
      // 
      // cmbSubAdrsCount
      // 
      this.cmbSubAdrsCount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
      this.cmbSubAdrsCount.FormattingEnabled = true;
      this.cmbSubAdrsCount.Location = new System.Drawing.Point(170, 39);
      this.cmbSubAdrsCount.Name = "cmbSubAdrsCount";
      this.cmbSubAdrsCount.Size = new System.Drawing.Size(35, 20);
      this.cmbSubAdrsCount.TabIndex = 1;
      // 
      // cmbPageSize
      // 
      this.cmbPageSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
      this.cmbPageSize.FormattingEnabled = true;
      this.cmbPageSize.Location = new System.Drawing.Point(140, 60);
      this.cmbPageSize.Name = "cmbPageSize";
      this.cmbPageSize.Size = new System.Drawing.Size(65, 20);
      this.cmbPageSize.TabIndex = 2;
      // 
      // label3
      // 
      this.label3.AutoSize = true;
      this.label3.Location = new System.Drawing.Point(30, 43);
      this.label3.Name = "label3";
      this.label3.Size = new System.Drawing.Size(125, 12);
      this.label3.TabIndex = 12;
      this.label3.Text = "サブアドレスバイト数";
      this.label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft;
      // 
      // groupBox2
      // 
      this.groupBox2.Controls.Add(this.cmbClock);
      this.groupBox2.Controls.Add(this.label28);
      this.groupBox2.Controls.Add(this.label8);
      this.groupBox2.Controls.Add(this.ClockStretchMask);
      this.groupBox2.Controls.Add(this.ClockStretchAdrs);
      this.groupBox2.Controls.Add(this.label26);
      this.groupBox2.Controls.Add(this.label27);
      this.groupBox2.Controls.Add(this.label7);
      this.groupBox2.Controls.Add(this.label9);
      this.groupBox2.Controls.Add(this.label10);
      this.groupBox2.Controls.Add(this.StretchTime);
      this.groupBox2.Location = new System.Drawing.Point(15, 246);
      this.groupBox2.Name = "groupBox2";
      this.groupBox2.Size = new System.Drawing.Size(215, 95);
      this.groupBox2.TabIndex = 6;
      this.groupBox2.TabStop = false;
      this.groupBox2.Text = "クロックストレッチ";
      // 
      // label8
      // 
      this.label8.AutoSize = true;
      this.label8.Location = new System.Drawing.Point(195, 33);
      this.label8.Name = "label8";
      this.label8.Size = new System.Drawing.Size(11, 12);
      this.label8.TabIndex = 0;
      this.label8.Text = "h";
      this.label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft;
      // 
      // ClockStretchAdrs
      // 
      this.ClockStretchAdrs.Location = new System.Drawing.Point(125, 30);
      this.ClockStretchAdrs.MaxLength = 8;
      this.ClockStretchAdrs.Name = "ClockStretchAdrs";
      this.ClockStretchAdrs.Size = new System.Drawing.Size(65, 19);
      this.ClockStretchAdrs.TabIndex = 1;
      this.ClockStretchAdrs.Text = "0";
      this.ClockStretchAdrs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
      // 
      // label26
      // 
      this.label26.AutoSize = true;
      this.label26.Location = new System.Drawing.Point(10, 14);
      this.label26.Name = "label26";
      this.label26.Size = new System.Drawing.Size(29, 12);
      this.label26.TabIndex = 0;
      this.label26.Text = "機能";
      this.label26.TextAlign = System.Drawing.ContentAlignment.BottomLeft;
      // 
      // label27
      // 
      this.label27.AutoSize = true;
      this.label27.Location = new System.Drawing.Point(10, 53);
      this.label27.Name = "label27";
      this.label27.Size = new System.Drawing.Size(41, 12);
      this.label27.TabIndex = 0;
      this.label27.Text = "マスク";
      this.label27.TextAlign = System.Drawing.ContentAlignment.BottomLeft;
      // 
      // label7
      // 
      this.label7.AutoSize = true;
      this.label7.Location = new System.Drawing.Point(10, 33);
      this.label7.Name = "label7";
      this.label7.Size = new System.Drawing.Size(53, 12);
      this.label7.TabIndex = 0;
      this.label7.Text = "アドレス";
      this.label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft;
      // 
      // label9
      // 
      this.label9.AutoSize = true;
      this.label9.Location = new System.Drawing.Point(10, 73);
      this.label9.Name = "label9";
      this.label9.Size = new System.Drawing.Size(29, 12);
      this.label9.TabIndex = 0;
      this.label9.Text = "時間";
      // 
      // label10
      // 
      this.label10.AutoSize = true;
      this.label10.Location = new System.Drawing.Point(195, 73);
      this.label10.Name = "label10";
      this.label10.Size = new System.Drawing.Size(17, 12);
      this.label10.TabIndex = 0;
      this.label10.Text = "ms";
      this.label10.TextAlign = System.Drawing.ContentAlignment.BottomLeft;
      // 
      // StretchTime
      // 
      this.StretchTime.Location = new System.Drawing.Point(155, 70);
      this.StretchTime.MaxLength = 3;
      this.StretchTime.Name = "StretchTime";
      this.StretchTime.Size = new System.Drawing.Size(35, 19);
      this.StretchTime.TabIndex = 3;
      this.StretchTime.Text = "0";
      this.StretchTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
      this.StretchTime.TextChanged += new System.EventHandler(this.StretchTime_TextChanged);
      // 
      // cmbEN
      // 
      this.cmbEN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
      this.cmbEN.FormattingEnabled = true;
      this.cmbEN.Location = new System.Drawing.Point(141, 18);
      this.cmbEN.Name = "cmbEN";
      this.cmbEN.Size = new System.Drawing.Size(65, 20);
      this.cmbEN.TabIndex = 0;
      // 
      // groupBox1
      // 
      this.groupBox1.Controls.Add(this.label23);
      this.groupBox1.Controls.Add(this.label25);
      this.groupBox1.Controls.Add(this.label24);
      this.groupBox1.Controls.Add(this.label5);
      this.groupBox1.Controls.Add(this.NackMask);
      this.groupBox1.Controls.Add(this.label6);
      this.groupBox1.Controls.Add(this.NackAdrs);
      this.groupBox1.Controls.Add(this.cmbNack);
      this.groupBox1.Location = new System.Drawing.Point(15, 161);
      this.groupBox1.Name = "groupBox1";
      this.groupBox1.Size = new System.Drawing.Size(210, 75);
      this.groupBox1.TabIndex = 5;
      this.groupBox1.TabStop = false;
      this.groupBox1.Text = "NACKアドレス";
      // 
      // label23
      // 
      this.label23.AutoSize = true;
      this.label23.Location = new System.Drawing.Point(15, 14);
      this.label23.Name = "label23";
      this.label23.Size = new System.Drawing.Size(29, 12);
      this.label23.TabIndex = 0;
      this.label23.Text = "機能";
      this.label23.TextAlign = System.Drawing.ContentAlignment.BottomLeft;
      // 
      // label25
      // 
      this.label25.AutoSize = true;
      this.label25.Location = new System.Drawing.Point(15, 53);
      this.label25.Name = "label25";
      this.label25.Size = new System.Drawing.Size(41, 12);
      this.label25.TabIndex = 0;
      this.label25.Text = "マスク";
      this.label25.TextAlign = System.Drawing.ContentAlignment.BottomLeft;
      // 
      // label24
      // 
      this.label24.AutoSize = true;
      this.label24.Location = new System.Drawing.Point(195, 53);
      this.label24.Name = "label24";
      this.label24.Size = new System.Drawing.Size(11, 12);
      this.label24.TabIndex = 0;
      this.label24.Text = "h";
      this.label24.TextAlign = System.Drawing.ContentAlignment.BottomLeft;
      // 
      // label5
      // 
      this.label5.AutoSize = true;
      this.label5.Location = new System.Drawing.Point(15, 33);
      this.label5.Name = "label5";
      this.label5.Size = new System.Drawing.Size(53, 12);
      this.label5.TabIndex = 0;
      this.label5.Text = "アドレス";
      this.label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft;
      // 
      // NackMask
      // 
      this.NackMask.Location = new System.Drawing.Point(125, 50);
      this.NackMask.MaxLength = 8;
      this.NackMask.Name = "NackMask";
      this.NackMask.Size = new System.Drawing.Size(65, 19);
      this.NackMask.TabIndex = 2;
      this.NackMask.Text = "0";
      this.NackMask.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
      // 
      // label6
      // 
      this.label6.AutoSize = true;
      this.label6.Location = new System.Drawing.Point(195, 33);
      this.label6.Name = "label6";
      this.label6.Size = new System.Drawing.Size(11, 12);
      this.label6.TabIndex = 0;
      this.label6.Text = "h";
      this.label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft;
      // 
      // NackAdrs
      // 
      this.NackAdrs.Location = new System.Drawing.Point(125, 30);
      this.NackAdrs.MaxLength = 8;
      this.NackAdrs.Name = "NackAdrs";
      this.NackAdrs.Size = new System.Drawing.Size(65, 19);
      this.NackAdrs.TabIndex = 1;
      this.NackAdrs.Text = "0";
      this.NackAdrs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
      // 
      // cmbNack
      // 
      this.cmbNack.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
      this.cmbNack.FormattingEnabled = true;
      this.cmbNack.Location = new System.Drawing.Point(125, 10);
      this.cmbNack.Name = "cmbNack";
      this.cmbNack.Size = new System.Drawing.Size(65, 20);
      this.cmbNack.TabIndex = 0;
      // 
      // label16
      // 
      this.label16.AutoSize = true;
      this.label16.Location = new System.Drawing.Point(30, 22);
      this.label16.Name = "label16";
      this.label16.Size = new System.Drawing.Size(89, 12);
      this.label16.TabIndex = 11;
      this.label16.Text = "指定チャンネル";
      this.label16.TextAlign = System.Drawing.ContentAlignment.BottomLeft;
      // 
      // label68
      // 
      this.label68.AutoSize = true;
      this.label68.Location = new System.Drawing.Point(354, 43);
      this.label68.Name = "label68";
      this.label68.Size = new System.Drawing.Size(113, 12);
      this.label68.TabIndex = 18;
      this.label68.Text = "(各種ボタンで反映)";
      this.label68.TextAlign = System.Drawing.ContentAlignment.BottomLeft;
      // 
      // groupBox7
      // 
      this.groupBox7.Controls.Add(this.btnStop);
      this.groupBox7.Controls.Add(this.btnStart);
      this.groupBox7.Location = new System.Drawing.Point(516, 15);
      this.groupBox7.Name = "groupBox7";
      this.groupBox7.Size = new System.Drawing.Size(170, 35);
      this.groupBox7.TabIndex = 3;
      this.groupBox7.TabStop = false;
      this.groupBox7.Text = "スレーブ設定";
      // 
      // btnStop
      // 
      this.btnStop.Location = new System.Drawing.Point(93, 10);
      this.btnStop.Name = "btnStop";
      this.btnStop.Size = new System.Drawing.Size(65, 20);
      this.btnStop.TabIndex = 1;
      this.btnStop.Text = "停止";
      this.btnStop.UseVisualStyleBackColor = true;
      this.btnStop.Click += new System.EventHandler(this.btnStop_Click);
      // 
      // btnStart
      // 
      this.btnStart.Location = new System.Drawing.Point(15, 10);
      this.btnStart.Name = "btnStart";
      this.btnStart.Size = new System.Drawing.Size(65, 20);
      this.btnStart.TabIndex = 0;
      this.btnStart.Text = "開始";
      this.btnStart.UseVisualStyleBackColor = true;
      this.btnStart.Click += new System.EventHandler(this.btnStart_Click);
      // 
      // UnitID
      // 
      this.UnitID.Location = new System.Drawing.Point(18, 15);
      this.UnitID.MaxLength = 3;
      this.UnitID.Name = "UnitID";
      this.UnitID.Size = new System.Drawing.Size(35, 19);
      this.UnitID.TabIndex = 0;
      this.UnitID.Text = "0";
      this.UnitID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
      // 
      // ReadListview
      // 
      this.ReadListview.FullRowSelect = true;
      this.ReadListview.Location = new System.Drawing.Point(10, 64);
      this.ReadListview.Name = "ReadListview";
      this.ReadListview.Size = new System.Drawing.Size(211, 205);
      this.ReadListview.TabIndex = 14;
      this.ReadListview.UseCompatibleStateImageBehavior = false;
      this.ReadListview.View = System.Windows.Forms.View.Details;
      this.ReadListview.MouseClick += new System.Windows.Forms.MouseEventHandler(this.ReadListview_MouseClick);
      // 
      // btnReadData
      // 
      this.btnReadData.Location = new System.Drawing.Point(24, 281);
      this.btnReadData.Name = "btnReadData";
      this.btnReadData.Size = new System.Drawing.Size(65, 20);
      this.btnReadData.TabIndex = 2;
      this.btnReadData.Text = "読込";
      this.btnReadData.UseVisualStyleBackColor = true;
      this.btnReadData.Click += new System.EventHandler(this.btnReadData_Click);
      // 
      // DataLength
      // 
      this.DataLength.Location = new System.Drawing.Point(134, 41);
      this.DataLength.MaxLength = 4;
      this.DataLength.Name = "DataLength";
      this.DataLength.Size = new System.Drawing.Size(65, 19);
      this.DataLength.TabIndex = 1;
      this.DataLength.Text = "10";
      this.DataLength.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
      // 
      // Offset
      // 
      this.Offset.Location = new System.Drawing.Point(134, 21);
      this.Offset.MaxLength = 4;
      this.Offset.Name = "Offset";
      this.Offset.Size = new System.Drawing.Size(65, 19);
      this.Offset.TabIndex = 0;
      this.Offset.Text = "0";
      this.Offset.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
      // 
      // groupBox3
      // 
      this.groupBox3.Controls.Add(this.radioCh1);
      this.groupBox3.Controls.Add(this.radioCh0);
      this.groupBox3.Location = new System.Drawing.Point(149, 5);
      this.groupBox3.Name = "groupBox3";
      this.groupBox3.Size = new System.Drawing.Size(133, 45);
      this.groupBox3.TabIndex = 1;
      this.groupBox3.TabStop = false;
      this.groupBox3.Text = "チャンネル";
      // 
      // radioCh1
      // 
      this.radioCh1.AutoSize = true;
      this.radioCh1.Location = new System.Drawing.Point(84, 19);
      this.radioCh1.Name = "radioCh1";
      this.radioCh1.Size = new System.Drawing.Size(41, 16);
      this.radioCh1.TabIndex = 1;
      this.radioCh1.TabStop = true;
      this.radioCh1.Text = "ch1";
      this.radioCh1.UseVisualStyleBackColor = true;
      // 
      // radioCh0
      // 
      this.radioCh0.AutoSize = true;
      this.radioCh0.Location = new System.Drawing.Point(20, 19);
      this.radioCh0.Name = "radioCh0";
      this.radioCh0.Size = new System.Drawing.Size(41, 16);
      this.radioCh0.TabIndex = 0;
      this.radioCh0.TabStop = true;
      this.radioCh0.Text = "ch0";
      this.radioCh0.UseVisualStyleBackColor = true;
      // 
      // Msg
      // 
      this.Msg.AutoSize = true;
      this.Msg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
      this.Msg.Location = new System.Drawing.Point(287, 481);
      this.Msg.Name = "Msg";
      this.Msg.Size = new System.Drawing.Size(25, 14);
      this.Msg.TabIndex = 14;
      this.Msg.Text = "---";
      // 
      // label20
      // 
      this.label20.AutoSize = true;
      this.label20.Location = new System.Drawing.Point(14, 44);
      this.label20.Name = "label20";
      this.label20.Size = new System.Drawing.Size(53, 12);
      this.label20.TabIndex = 0;
      this.label20.Text = "データ長";
      this.label20.TextAlign = System.Drawing.ContentAlignment.BottomLeft;
      // 
      // groupBox8
      // 
      this.groupBox8.Controls.Add(this.DummyTextBox);
      this.groupBox8.Controls.Add(this.btnWriteData);
      this.groupBox8.Controls.Add(this.ReadListview);
      this.groupBox8.Controls.Add(this.btnReadData);
      this.groupBox8.Controls.Add(this.label19);
      this.groupBox8.Controls.Add(this.DataLength);
      this.groupBox8.Controls.Add(this.Offset);
      this.groupBox8.Controls.Add(this.label21);
      this.groupBox8.Controls.Add(this.label20);
      this.groupBox8.Controls.Add(this.label22);
      this.groupBox8.Location = new System.Drawing.Point(4, 65);
      this.groupBox8.Name = "groupBox8";
      this.groupBox8.Size = new System.Drawing.Size(231, 316);
      this.groupBox8.TabIndex = 4;
      this.groupBox8.TabStop = false;
      this.groupBox8.Text = "データ";
      // 
      // DummyTextBox
      // 
      this.DummyTextBox.Location = new System.Drawing.Point(83, 46);
      this.DummyTextBox.Name = "DummyTextBox";
      this.DummyTextBox.Size = new System.Drawing.Size(35, 19);
      this.DummyTextBox.TabIndex = 13;
      this.DummyTextBox.Visible = false;
      this.DummyTextBox.TextChanged += new System.EventHandler(this.DummyTextBox_TextChanged);
      this.DummyTextBox.KeyDown += new System.Windows.Forms.KeyEventHandler(this.DummyTextBox_KeyDown);
      this.DummyTextBox.Leave += new System.EventHandler(this.DummyTextBox_Leave);
      // 
      // btnWriteData
      // 
      this.btnWriteData.Location = new System.Drawing.Point(134, 281);
      this.btnWriteData.Name = "btnWriteData";
      this.btnWriteData.Size = new System.Drawing.Size(65, 20);
      this.btnWriteData.TabIndex = 3;
      this.btnWriteData.Text = "書込";
      this.btnWriteData.UseVisualStyleBackColor = true;
      this.btnWriteData.Click += new System.EventHandler(this.btnWriteData_Click);
      // 
      // label19
      // 
      this.label19.AutoSize = true;
      this.label19.Location = new System.Drawing.Point(14, 24);
      this.label19.Name = "label19";
      this.label19.Size = new System.Drawing.Size(65, 12);
      this.label19.TabIndex = 0;
      this.label19.Text = "オフセット";
      this.label19.TextAlign = System.Drawing.ContentAlignment.BottomLeft;
      // 
      // label21
      // 
      this.label21.AutoSize = true;
      this.label21.Location = new System.Drawing.Point(205, 24);
      this.label21.Name = "label21";
      this.label21.Size = new System.Drawing.Size(11, 12);
      this.label21.TabIndex = 0;
      this.label21.Text = "h";
      this.label21.TextAlign = System.Drawing.ContentAlignment.BottomLeft;
      // 
      // label22
      // 
      this.label22.AutoSize = true;
      this.label22.Location = new System.Drawing.Point(205, 44);
      this.label22.Name = "label22";
      this.label22.Size = new System.Drawing.Size(11, 12);
      this.label22.TabIndex = 0;
      this.label22.Text = "h";
      this.label22.TextAlign = System.Drawing.ContentAlignment.BottomLeft;
      // 
      // label31
      // 
      this.label31.AutoSize = true;
      this.label31.Location = new System.Drawing.Point(318, 24);
      this.label31.Name = "label31";
      this.label31.Size = new System.Drawing.Size(53, 12);
      this.label31.TabIndex = 11;
      this.label31.Text = "電源制御";
      this.label31.TextAlign = System.Drawing.ContentAlignment.BottomLeft;
      // 
      // cmbPower
      // 
      this.cmbPower.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
      this.cmbPower.FormattingEnabled = true;
      this.cmbPower.Location = new System.Drawing.Point(378, 20);
      this.cmbPower.Name = "cmbPower";
      this.cmbPower.Size = new System.Drawing.Size(92, 20);
      this.cmbPower.TabIndex = 2;
      // 
      // axREXUSB61MK2
      // 
      this.axREXUSB61MK2.Enabled = true;
      this.axREXUSB61MK2.Location = new System.Drawing.Point(80, 410);
      this.axREXUSB61MK2.Name = "axREXUSB61MK2";
      this.axREXUSB61MK2.OcxState = ((System.Windows.Forms.AxHost.State)(resources.GetObject("axREXUSB61MK2.OcxState")));
      this.axREXUSB61MK2.Size = new System.Drawing.Size(67, 43);
      this.axREXUSB61MK2.TabIndex = 19;
      // 
      // groupBox4
      // 
      this.groupBox4.Controls.Add(this.btnSetID);
      this.groupBox4.Controls.Add(this.UnitID);
      this.groupBox4.Location = new System.Drawing.Point(18, 5);
      this.groupBox4.Name = "groupBox4";
      this.groupBox4.Size = new System.Drawing.Size(128, 44);
      this.groupBox4.TabIndex = 0;
      this.groupBox4.TabStop = false;
      this.groupBox4.Text = "ユニットID";
      // 
      // btnSetID
      // 
      this.btnSetID.Location = new System.Drawing.Point(57, 15);
      this.btnSetID.Name = "btnSetID";
      this.btnSetID.Size = new System.Drawing.Size(65, 20);
      this.btnSetID.TabIndex = 1;
      this.btnSetID.Text = "設定";
      this.btnSetID.UseVisualStyleBackColor = true;
      this.btnSetID.Click += new System.EventHandler(this.btnSetID_Click);
      // 
      // SlaveSamp
      // 
      this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 12F);
      this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
      this.ClientSize = new System.Drawing.Size(720, 504);
      this.Controls.Add(this.groupBox4);
      this.Controls.Add(this.axREXUSB61MK2);
      this.Controls.Add(this.groupBox9);
      this.Controls.Add(this.label68);
      this.Controls.Add(this.groupBox7);
      this.Controls.Add(this.groupBox3);
      this.Controls.Add(this.Msg);
      this.Controls.Add(this.groupBox8);
      this.Controls.Add(this.label31);
      this.Controls.Add(this.cmbPower);
      this.Font = new System.Drawing.Font("ＭＳ ゴシック", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(128)));
      this.Name = "SlaveSamp";
      this.Text = "I2C Slave";
      this.Load += new System.EventHandler(this.SlaveSamp_Load);
      this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.SlaveSamp_FormClosing);
      this.groupBox9.ResumeLayout(false);
      this.groupBox9.PerformLayout();
      this.groupBox10.ResumeLayout(false);
      this.groupBox6.ResumeLayout(false);
      this.groupBox6.PerformLayout();
      this.groupBox5.ResumeLayout(false);
      this.groupBox5.PerformLayout();
      this.groupBox2.ResumeLayout(false);
      this.groupBox2.PerformLayout();
      this.groupBox1.ResumeLayout(false);
      this.groupBox1.PerformLayout();
      this.groupBox7.ResumeLayout(false);
      this.groupBox3.ResumeLayout(false);
      this.groupBox3.PerformLayout();
      this.groupBox8.ResumeLayout(false);
      this.groupBox8.PerformLayout();
      ((System.ComponentModel.ISupportInitialize)(this.axREXUSB61MK2)).EndInit();
      this.groupBox4.ResumeLayout(false);
      this.groupBox4.PerformLayout();
      this.ResumeLayout(false);
      this.PerformLayout();

    }
    #endregion

    /// <summary>
    /// 使用されているリソースに後処理を実行します。
    /// </summary>
    protected override void Dispose( bool disposing ) {
        // InitializeComponent as shown never assigns components, so it stays null and only the
        // base class disposes the controls.
        if( disposing ) {
            if (components != null) {
                components.Dispose();
            }
        }
        base.Dispose( disposing );
    }

  }
}

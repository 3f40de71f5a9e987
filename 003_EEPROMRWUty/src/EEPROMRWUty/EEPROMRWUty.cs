/*
 * Reads and writes a serial EEPROM through a USB adapter board, driven by an ActiveX control, over
 * either SPI or I2C. ExeCute_Click drives every transfer in a fixed order: it applies the power
 * setting, checks the length limits, switches the board mode, sets the byte interval and bus
 * frequency, shows the frequency the board reports back, and then calls one of the I2C or SPI
 * transfer methods. The transfer methods take the start address and length from the text boxes.
 * They pack a transfer structure into a byte array for the control and show read bytes through
 * DisplayReadData. Bytes to write come from the WriteListview grid, which is edited in place
 * through a hidden two-character text box; its handlers share the ChangeList and fChange fields.
 */
using System;
using System.Windows.Forms;
using System.Runtime.InteropServices;
using USB61MK2;

namespace EEPROMRWUty
{
    public partial class EEPROMRWUty : Form
    {
        // 定数定義
        public const int AT24C02B_I2C_ADDR = 0x50;              // I2Cターゲットアドレス
        /// <summary>
        /// These opcodes go in byte 0 of each SPI packet. Write enable is sent alone before each
        /// write, and the read or write opcode comes before the address bytes.
        /// </summary>
        public const int AT25080A_SPI_WRITE_ENABLE = 0x06;      // SPIライトイネーブル
        public const int AT25080A_SPI_DIR_READ = 0x03;          // SPIリード
        public const int AT25080A_SPI_DIR_WRITE = 0x02;         // SPIライト
        public const int MAX_EDIT_DATA_SIZE = 32;               // 編集データサイズ(Byte)
        public const int DUMMY_WRITE = 1;                       // SPI デバイスアドレス送信バイト数
        public const int SPI_OP_WRITE_LEN = 1;                  // SPI ライトオペコードバイト数
        public const int SPI_OP_READ_LEN = 3;                   // SPI リードオペコードバイト数
        public const int DEFAULT_BUF_SIZE = 0xFF;               // デフォルトバッファサイズ
        public const int MaxUnit = 4;                           // 最大接続台数4

        /// <summary>
        /// Holds the error text built by each failing board call just before it is shown in a
        /// MessageBox.
        /// </summary>
        private string m_csMessage;                             // エラーメッセージ
        /// <summary>
        /// Holds the status of the most recent board call. Every wrapper overwrites it and compares
        /// it with DLL.RS_SUCCESS, so its value only means something right after a call.
        /// </summary>
        private int rsStatus;                                   // API 戻り値

        // DLL Import : Win32API

        [DllImport("kernel32", EntryPoint = "RtlZeroMemory", SetLastError = true)]
        public static extern void ZeroMemory(byte[] ptr, ushort size);


        /// <summary>
        /// Starts with no cell chosen for editing (ChangeList null) and fChange false, so
        /// DummyTextBox_TextChanged will process the first typed character.
        /// </summary>
        public EEPROMRWUty()
        {
            ChangeList = null;
            fChange = false;
            InitializeComponent();
        }

        /// <summary>
        /// I2Cリード
        /// </summary>
        /// <returns>True : 正常終了 / False : 異常終了</returns>
        public bool i2cReadProcess()
        {
            // リード用の変数設定//
            byte targetAdrs;            // ターゲットアドレス
            ushort eeAdrs;              // 開始アドレス            
            ushort addrLength;          // 開始アドレスのバイト数
            ushort writeDataLength;     // 有効データ配列の大きさ
            byte [] StartAdrs;          // 開始アドレス配列
            byte [] readData;           // リードデータ格納バッファ
            bool bRslt = false;

            // The target and EEPROM addresses are typed as hex without a prefix, and DataLength is
            // decimal. Parse throws on bad or out-of-range text, for example a target address
            // above FF, and nothing in this method catches it.
            targetAdrs = byte.Parse(TargetAdrs.Text, System.Globalization.NumberStyles.HexNumber);  //ターゲットデバイスアドレスの格納
            eeAdrs = ushort.Parse(EEPROMAdrs.Text, System.Globalization.NumberStyles.HexNumber);    //EEPROMアドレスの格納
            writeDataLength = ushort.Parse(DataLength.Text); //データ長を格納
            StartAdrs = new byte[2];

            // サブアドレスの取得＆MSB/LSBに分割
            if (EEPROMAdrs.Text.Length > 2)
            {
                // The address width follows the typed text length, not the value. "1F" sends one
                // byte 0x1F, while "01F" or "001F" sends two bytes 0x00, 0x1F, so leading zeros
                // select a two-byte address.
                StartAdrs[0] = (byte)(eeAdrs >> 8);
                StartAdrs[1] = (byte)(eeAdrs & 0xFF);
                addrLength = 2;
            }
            else
            {
                // For one or two hex digits only the low byte is sent, as a single-byte word
                // address.
                StartAdrs[0] = (byte)(eeAdrs);
                addrLength = 1;
            }

            // The buffer has one element more than the requested length; only the first
            // writeDataLength bytes are filled and shown.
            readData = new byte[writeDataLength + 1];
            // Clears the first writeDataLength bytes through RtlZeroMemory before the device data
            // is copied over them.
            ZeroMemory(readData, writeDataLength);

            // 送信するI2Cデータバッファを作成 //

            // 送信するデータバッファを構造体に格納
            DLL.RS_I2C_MASTER_INFO i2cWriteData1 = default(DLL.RS_I2C_MASTER_INFO);
            // This first structure is the address phase of the read. It carries only the 1 or 2
            // bytes of StartAdrs to the device at targetAdrs with StopCondition 0; the data-phase
            // structure below uses 2.
            i2cWriteData1.DeviceAddress = targetAdrs;       // デバイスアドレス
            i2cWriteData1.Speed = 0;                        // 動作クロック (0: Standard Mode / 1: High Speed Mode)
            i2cWriteData1.SubAdrsMode = 0;                  // サブアドレスモード (0: OFF / 1: ON)
            i2cWriteData1.StopCondition = 0;                // ストップコンディション             
            i2cWriteData1.Addr10 = 0;                       // 10ビットアドレスモード (0: オフ / 1: オン)
            i2cWriteData1.SubAddress = 0;                   // サブアドレス
            i2cWriteData1.DataBytes = addrLength;           // データバイト数
            // MarshalでpDataBuf分のメモリをアンマネージドに確保し、IntPtrへの参照を返す            
            i2cWriteData1.pDataBuf = Marshal.AllocCoTaskMem(addrLength);
            // Only addrLength bytes are copied, so with a one-byte address StartAdrs[1] is never
            // sent.
            Marshal.Copy(StartAdrs, 0, i2cWriteData1.pDataBuf, addrLength); // 送信するデータバッファ
            // byte[]へ変換するためのバッファサイズ取得
            ushort size = (ushort)Marshal.SizeOf(i2cWriteData1);
            // アンマネージドメモリに確保
            IntPtr buf1 = Marshal.AllocHGlobal(size);
            // 構造体をbyte[]へ変換
            byte[] buff1 = new byte[size];
            // The ActiveX method takes the structure as a byte array boxed in an object, so the
            // structure is laid out in unmanaged memory and copied out byte by byte. The embedded
            // pDataBuf pointer travels as a raw address, so that CoTaskMem block must stay
            // allocated until the call returns.
            Marshal.StructureToPtr(i2cWriteData1, buf1, false);
            Marshal.Copy(buf1, buff1, 0, size);
            object o1 = buff1;                              // object型に変換

            // 受信するデータバッファを構造体に格納
            DLL.RS_I2C_MASTER_INFO i2cReadData1 = default(DLL.RS_I2C_MASTER_INFO);
            i2cReadData1.DeviceAddress = targetAdrs;        // デバイスアドレス
            i2cReadData1.Speed = 0;                         // 動作クロック (0: Standard Mode / 1: High Speed Mode)
            i2cReadData1.SubAdrsMode = 0;                   // サブアドレスモード (0: OFF / 1: ON)
            i2cReadData1.StopCondition = 2;                 // ストップコンディション             
            i2cReadData1.Addr10 = 0;                        // 10ビットアドレスモード (0: オフ / 1: オン)
            i2cReadData1.SubAddress = 0;                    // サブアドレス
            // The data phase asks for writeDataLength bytes. The result is read from the unmanaged
            // block at pDataBuf after the call, not from the boxed o2.
            i2cReadData1.DataBytes = writeDataLength;       // データバイト数
            // MarshalでpDataBuf分のメモリをアンマネージドに確保し、IntPtrへの参照を返す            
            i2cReadData1.pDataBuf = Marshal.AllocCoTaskMem(writeDataLength);
            // byte[]へ変換するためのバッファサイズ取得
            ushort size2 = (ushort)Marshal.SizeOf(i2cReadData1);
            // アンマネージドメモリに確保
            IntPtr buf2 = Marshal.AllocHGlobal(size2);
            // 構造体をbyte[]へ変換
            byte[] buff2 = new byte[size2];
            Marshal.StructureToPtr(i2cReadData1, buf2, false);
            Marshal.Copy(buf2, buff2, 0, size2);
            object o2 = buff2;                              // object型に変換

            // 送受信バッファの作成完了

            // 
            // USB-RS-I2C/3V (I2Cアダプタ)I2Cリード
            // 
            rsStatus = axREXUSB61MK2.Usb61mk2I2cReadMasterEx(byte.Parse(UnitID.Text), o1, ref o2); 

            // On failure the status code is shown and nothing is displayed. Both paths fall
            // through to the frees below.
            if (rsStatus != DLL.RS_SUCCESS) {
                m_csMessage = string.Format("I2C Read Masterに失敗しました。\nStatus Code : {0:D}", rsStatus);
                MessageBox.Show(m_csMessage, "usb61mk2_i2c_read_master_ex() Failure",
                    MessageBoxButtons.OK, MessageBoxIcon.Error);
                bRslt = false;
            } else {
                // 変換                
                Marshal.Copy(i2cReadData1.pDataBuf, readData, 0, writeDataLength);

                // リードデータ表示
                DisplayReadData(writeDataLength, readData);
                bRslt = true;
            }
            // All four unmanaged blocks are freed on success and on failure, and only after the
            // received bytes were copied out of i2cReadData1.pDataBuf.
            Marshal.FreeCoTaskMem(i2cWriteData1.pDataBuf);
            Marshal.FreeCoTaskMem(i2cReadData1.pDataBuf);
            Marshal.FreeHGlobal(buf1);
            Marshal.FreeHGlobal(buf2);
            return bRslt;
        }

        /// <summary>
        /// I2Cライト
        /// </summary>
        /// <returns>True : 正常終了 / False : 異常終了</returns>
        public bool i2cWriteProcess()
        {
            // ライト用の変数設定//
            byte targetAdrs;            // ターゲットアドレス
            ushort eeAdrs;              // 開始アドレス          
            ushort addrLength;          // 開始アドレスの文字列長
            ushort writeDataLength;     // 有効データ配列の大きさ            
            byte[] writeData;           // 書き込みデータ格納バッファ
            bool bRslt = false;

            // Same parsing rules as the read: hex addresses, decimal length, and exceptions on bad
            // text.
            targetAdrs = byte.Parse(TargetAdrs.Text, System.Globalization.NumberStyles.HexNumber);   // ターゲットアドレスの格納
            eeAdrs = ushort.Parse(EEPROMAdrs.Text, System.Globalization.NumberStyles.HexNumber);     // EEPROMアドレスの格納
            // アドレス文字列長保存（２バイト以上ならMSB・LSB分割して送信）
            if (EEPROMAdrs.Text.Length > 2)
            {
                // Picks a one-byte or two-byte address from the typed length, exactly as
                // i2cReadProcess does.
                addrLength = 2;
            }
            else
            {
                addrLength = 1;
            }
            // データ長＋アドレス分の長さを格納   
            writeDataLength = ushort.Parse(DataLength.Text);
            // writeDataLength now counts the address bytes plus the payload. DataLength "8" with
            // address "10" gives 9 bytes; with address "0010" it gives 10.
            writeDataLength = (ushort)(writeDataLength + addrLength);
            writeData = new byte[writeDataLength];

            // サブアドレスの取得＆開始位置セット
            if (EEPROMAdrs.Text.Length > 2)
            {
                // The address bytes lead the buffer, high byte first, so the payload starts at
                // index addrLength.
                writeData[0] = (byte)(eeAdrs >> 8);
                writeData[1] = (byte)(eeAdrs & 0xFF);
            }
            else
            {
                writeData[0] = (byte)(eeAdrs & 0xFF);
            }

            // WriteListview に入力された値をbyte[]に格納
            for (ushort y = 0; y < writeDataLength - addrLength; y++)
            {
                // Payload byte y comes from row y / 16, sub-item y % 16 + 1, which skips the ADDR
                // column; y = 17 reads row 1, column "01". The payload always starts at the grid's
                // first cell, whatever the EEPROM address, and each cell must parse as a hex byte.
                writeData[addrLength + y] = byte.Parse(WriteListview.Items[y / 16].SubItems[y % 16 + 1].Text, System.Globalization.NumberStyles.HexNumber);
            }

            // 送信するI2Cデータバッファを作成 //

            // 送信するデータバッファを構造体に格納
            DLL.RS_I2C_MASTER_INFO i2cWriteData = default(DLL.RS_I2C_MASTER_INFO);
            // The address and data go out as one write transfer with StopCondition 2, and no read
            // phase follows.
            i2cWriteData.DeviceAddress = targetAdrs;        // デバイスアドレス
            i2cWriteData.Speed = 0;                         // 動作クロック (0: Standard Mode / 1: High Speed Mode)
            i2cWriteData.SubAdrsMode = 0;                   // サブアドレスモード (0: OFF / 1: ON)
            i2cWriteData.StopCondition = 2;                 // ストップコンディション             
            i2cWriteData.Addr10 = 0;                        // 10ビットアドレスモード (0: オフ / 1: オン)
            i2cWriteData.SubAddress = 0;                    // サブアドレス
            i2cWriteData.DataBytes = writeDataLength;       // データバイト数
            // MarshalでpDataBuf分のメモリをアンマネージドに確保し、IntPtrへの参照を返す            
            i2cWriteData.pDataBuf = Marshal.AllocCoTaskMem(writeDataLength);
            Marshal.Copy(writeData, 0, i2cWriteData.pDataBuf, writeDataLength); // 送信するデータバッファ
            // byte[]へ変換するためのバッファサイズ取得
            ushort size = (ushort)Marshal.SizeOf(i2cWriteData);
            // アンマネージドメモリに確保
            IntPtr buf = Marshal.AllocHGlobal(size);
            // 構造体をbyte[]へ変換
            byte[] buff = new byte[size];
            Marshal.StructureToPtr(i2cWriteData, buf, false);
            Marshal.Copy(buf, buff, 0, size);
            object o = buff;                                // object型に変換

            // 送受信バッファの作成完了

            // 
            // USB-RS-I2C/3V ボードI2Cライト
            // 
            rsStatus = axREXUSB61MK2.Usb61mk2I2cWriteMaster(byte.Parse(UnitID.Text), o);

            // On failure the status code is shown. Either way the two unmanaged blocks are freed
            // below, after the call has returned.
            if (rsStatus != DLL.RS_SUCCESS)
            {
                m_csMessage = string.Format("I2C Write Masterに失敗しました。\nStatus Code : {0:D}", rsStatus);
                MessageBox.Show(m_csMessage, "usb61mk2_i2c_write_master() Failure",
                    MessageBoxButtons.OK, MessageBoxIcon.Error);
                bRslt = false;
            }
            else
                bRslt = true;

            Marshal.FreeCoTaskMem(i2cWriteData.pDataBuf);
            Marshal.FreeHGlobal(buf);
            return bRslt;
        }


        /// <summary>
        ///  SPI 送信 (データ送信 / データ受信)
        /// </summary>
        /// <param name="nDirection">転送方向 (AT25080A_SPI_DIR_WRITE / AT25080A_SPI_DIR_READ)</param>
        /// <returns>True : 正常終了 / False : 異常終了</returns>
        public bool spiTransmitProcess(int nDirection)
        {
            // 転送関連データ
            uint spiAdrs;                   // スタートアドレス
            ushort writeDataLength;         // 書き込みデータ配列の文字列長
            ushort upperByte;               // 上位バイト数(アドレスバイト数で判断する)
            byte[] OpAdrs;                  // OPアドレス配列
            byte[] readData;                // リードデータ格納バッファ           
            bool bRslt = false;             // 処理結果返却値
            byte[] buff;

            // The address is parsed as hex into a uint, so up to six digits fit the three-byte
            // form below.
            spiAdrs = uint.Parse(EEPROMAdrs.Text, System.Globalization.NumberStyles.HexNumber); // スタートアドレスの格納            

            writeDataLength = ushort.Parse(DataLength.Text); // データバッファの文字列長取得
            upperByte = 0;

            // アドレスデータサイズ取得
            if (EEPROMAdrs.Text.Length > 4)
            {
                // The address width again follows the text length: 1–2 digits give one byte, 3–4
                // give two, and 5 or more give three. "0" sends 0x00, and "0100" sends 0x01, 0x00.
                upperByte = 3;
            }
            else if (EEPROMAdrs.Text.Length > 2)
            {
                upperByte = 2;
            }
            else
            {
                upperByte = 1;
            }

            // The packet length is opcode plus address bytes plus payload. DataLength "16" with a
            // two-byte address gives 1 + 2 + 16 = 19, and the same length sizes both OpAdrs and
            // readData.
            writeDataLength = (ushort)(1 + upperByte + ushort.Parse(DataLength.Text));

            // ライト用アドレスデータ作成            
            OpAdrs = new byte[writeDataLength];
            // Byte 0 is kept for the opcode and bytes 1..upperByte for the address, most
            // significant first.
            ZeroMemory(OpAdrs, writeDataLength);
            readData = new byte[writeDataLength];
            ZeroMemory(readData, writeDataLength);

            // アドレス情報
            if (EEPROMAdrs.Text.Length > 4)
            {
                // For "12345" this gives 0x01, 0x23, 0x45.
                OpAdrs[1] = (byte)(spiAdrs >> 16);
                OpAdrs[2] = (byte)(spiAdrs >> 8);
                OpAdrs[3] = (byte)(spiAdrs & 0xFF);
            }
            else if (EEPROMAdrs.Text.Length > 2)
            {
                OpAdrs[1] = (byte)(spiAdrs >> 8);
                OpAdrs[2] = (byte)(spiAdrs & 0xFF);
            }
            else
            {
                OpAdrs[1] = (byte)(spiAdrs & 0xFF);
            }

            // Read の場合（アドレスデータ送信＆Read）
            if (nDirection == AT25080A_SPI_DIR_READ)
            {
                // A read is a single transfer that sends the opcode and address, then clocks
                // ReadBytes bytes into pReadDataBuf.
                OpAdrs[0] = AT25080A_SPI_DIR_READ;

                // 転送パケットを構造体に格納                
                DLL.RS_SPI_TRANSFER_INFO spiData = default(DLL.RS_SPI_TRANSFER_INFO);
                spiData.MultiIO = 0;                                                           // Multi I/Oオプション 無効
                spiData.Read = 0;                                                              // アドレスデータ送信中のリードオプション 無効
                spiData.SS = MAX_EDIT_DATA_SIZE;                                               // SSに接続したデバイスを制御する信号からデバイス選択
                spiData.REG = 0;                                                               // ユーザ制御REGからデバイスを制御する信号
                spiData.Transbit = 0;                                                          // データ送受信時に最初に転送するビット位置（ディフォルト設定 0）
                // WriteBytes limits what is sent from OpAdrs, so the zeroed payload area after the
                // address is not transmitted on a read.
                spiData.WriteBytes = (uint)(1 + upperByte);                                    // アドレスデータ送信バイト数
                spiData.ReadBytes = ushort.Parse(DataLength.Text);                             // データ受信バイト数
                spiData.pWriteDataBuf = Marshal.AllocCoTaskMem(1 + upperByte);                 // アドレスデータ送信 アンマネージドメモリ割り当て
                spiData.pReadDataBuf = Marshal.AllocCoTaskMem(writeDataLength);                  // データ受信バッファ アンマネージドメモリ割り当て
                // 転送パケットをIntPtrに変換
                Marshal.Copy(OpAdrs, 0, spiData.pWriteDataBuf, 1 + upperByte);
                // アドレスデータ送信バッファをbyte[]に変換するためのバッファサイズ取得
                ushort size1 = (ushort)Marshal.SizeOf(spiData);
                // アンマネージドメモリに確保
                IntPtr buf1 = Marshal.AllocHGlobal(size1);
                // 構造体をbyte[]へ変換
                buff = new byte[size1];
                Marshal.StructureToPtr(spiData, buf1, false);
                Marshal.Copy(buf1, buff, 0, size1);
                object o1 = buff;                             // object型に変換

                // 送受信バッファの作成完了

                // 
                // USB-RS-SPI/3V ボード Transmit
                // 
                rsStatus = axREXUSB61MK2.Usb61mk2SpiTransmitMaster(byte.Parse(UnitID.Text), ref o1);

                // On success the first DataLength bytes of pReadDataBuf are copied into readData
                // and shown. On failure nothing is shown and false is returned.
                if (rsStatus != DLL.RS_SUCCESS)
                {
                    m_csMessage = string.Format("SPI Transmit Master に失敗しました。\nStatus Code : {0:D}", rsStatus);
                    MessageBox.Show(m_csMessage, "usb61mk2_spi_transmit_master() Failure",
                        MessageBoxButtons.OK, MessageBoxIcon.Error);
                    bRslt = false;
                }
                else
                {
                    // リードデータ読み込み

                    // 表示のためbyte配列に変換                    
                    Marshal.Copy(spiData.pReadDataBuf, readData, 0, ushort.Parse(DataLength.Text));
                    // Readリストビューに表示
                    DisplayReadData(ushort.Parse(DataLength.Text), readData);
                    bRslt = true;
                }
                // The three blocks are freed on both paths, after the copy out of pReadDataBuf.
                Marshal.FreeCoTaskMem(spiData.pWriteDataBuf);
                Marshal.FreeCoTaskMem(spiData.pReadDataBuf);
                Marshal.FreeHGlobal(buf1);
            }
            // Write の場合（WriteEnable設定＆Write）
            else if (nDirection == AT25080A_SPI_DIR_WRITE)
            {
                // ライトイネーブル設定
                OpAdrs[0] = AT25080A_SPI_WRITE_ENABLE;

                // 転送データを構造体に格納                
                DLL.RS_SPI_TRANSFER_INFO spiDataEnable = default(DLL.RS_SPI_TRANSFER_INFO);
                // A write takes two transfers. This one sends only the write-enable opcode in
                // OpAdrs[0], with WriteBytes 1 and nothing read; the data transfer follows only if
                // it succeeds.
                spiDataEnable.MultiIO = 0;                                  // Multi I/Oオプション 無効
                spiDataEnable.Read = 0;                                     // アドレスデータ送信中のリードオプション 無効
                spiDataEnable.SS = MAX_EDIT_DATA_SIZE;                      // SSに接続したデバイスを制御する信号からデバイス選択
                spiDataEnable.REG = 0;                                      // ユーザ制御REGからデバイスを制御する信号
                spiDataEnable.Transbit = 0;                                 // データ送受信時に最初に転送するビット位置（ディフォルト設定 0）
                spiDataEnable.WriteBytes = SPI_OP_WRITE_LEN;                // データ送信バイト数(ライトオペコード分)
                spiDataEnable.ReadBytes = 0;                                // データ受信バイト数
                spiDataEnable.pWriteDataBuf = Marshal.AllocCoTaskMem(1);                 // データ送信 アンマネージドメモリ割り当て
                spiDataEnable.pReadDataBuf = Marshal.AllocCoTaskMem(1);                    // データ受信 アンマネージドメモリ割り当て
                // 転送パケットをIntPtrに変換
                Marshal.Copy(OpAdrs, 0, spiDataEnable.pWriteDataBuf, 1);
                // 転送パケットをbyte[]に変換するためのバッファサイズ取得
                ushort size1 = (ushort)Marshal.SizeOf(spiDataEnable);
                // アンマネージドメモリに確保
                IntPtr buf1 = Marshal.AllocHGlobal(size1);
                // 構造体をbyte[]へ変換
                buff = new byte[size1];
                Marshal.StructureToPtr(spiDataEnable, buf1, false);
                Marshal.Copy(buf1, buff, 0, size1);
                object o1 = buff;                            // object型に変換

                // 送受信バッファの作成完了

                // 
                // USB-RS-SPI/3V ボード Transmit
                // 
                rsStatus = axREXUSB61MK2.Usb61mk2SpiTransmitMaster(byte.Parse(UnitID.Text), ref o1);
                // These buffers are freed right after the call, before the status is checked,
                // because nothing is read back from them.
                Marshal.FreeCoTaskMem(spiDataEnable.pWriteDataBuf);
                Marshal.FreeCoTaskMem(spiDataEnable.pReadDataBuf);
                Marshal.FreeHGlobal(buf1);

                // If write enable fails, the data transfer is never sent and the method returns
                // false.
                if (rsStatus != DLL.RS_SUCCESS)
                {
                    m_csMessage = string.Format("SPI Transmit Master に失敗しました。\nStatus Code : {0:D}", rsStatus);
                    MessageBox.Show(m_csMessage, "usb61mk2_spi_transmit_master() Failure",
                        MessageBoxButtons.OK, MessageBoxIcon.Error);
                    bRslt = false;
                }
                // ライトイネーブル成功時
                else
                {
                    // アドレスデータ送信中にリードデータ受信＆Write設定                    
                    OpAdrs[0] = AT25080A_SPI_DIR_WRITE;

                    // Recomputed to the same value as before: opcode, address and payload bytes.
                    writeDataLength = (ushort)(1 + upperByte + ushort.Parse(DataLength.Text));
                    // 書き込みアドレスとデータをターゲットボードに送信                    
                    for (ushort y = 0; y < writeDataLength - (1 + upperByte); y++)
                    {
                        // The payload comes from the grid the same way as for I2C (row y / 16,
                        // sub-item y % 16 + 1) and is placed after the opcode and address.
                        // OpAdrs[0] now holds the write opcode, which replaced write enable just
                        // above.
                        OpAdrs[(1 + upperByte) + y] = byte.Parse(WriteListview.Items[y / 16].SubItems[y % 16 + 1].Text, System.Globalization.NumberStyles.HexNumber);
                    }

                    // 転送パケットを構造体に格納
                    DLL.RS_SPI_TRANSFER_INFO spiData = default(DLL.RS_SPI_TRANSFER_INFO);
                    spiData.MultiIO = 0;                                        // Multi I/Oオプション 無効
                    spiData.Read = 0;                                           // アドレスデータ送信中のリードオプション 無効
                    spiData.SS = MAX_EDIT_DATA_SIZE;                            // SSに接続したデバイスを制御する信号からデバイス選択
                    spiData.REG = 0;                                            // ユーザ制御REGからデバイスを制御する信号
                    spiData.Transbit = 0;                                       // データ送受信時に最初に転送するビット位置（ディフォルト設定 0）
                    // The whole packet, from opcode to last data byte, goes out in one transfer.
                    // With ReadBytes 0 nothing is expected back.
                    spiData.WriteBytes = writeDataLength;                       // データ送信バイト数
                    spiData.ReadBytes = 0;                                      // データ受信バイト数
                    spiData.pWriteDataBuf = Marshal.AllocCoTaskMem(writeDataLength);           // データ送信 アンマネージドメモリ割り当て
                    spiData.pReadDataBuf = Marshal.AllocCoTaskMem(writeDataLength);              // データ受信 アンマネージドメモリ割り当て
                    // 転送パケットをIntPtrに変換
                    Marshal.Copy(OpAdrs, 0, spiData.pWriteDataBuf, writeDataLength);
                    // 転送パケットをbyte[]に変換するためのバッファサイズ取得
                    ushort size2 = (ushort)Marshal.SizeOf(spiData);
                    // アンマネージドメモリに確保
                    IntPtr buf2 = Marshal.AllocHGlobal(size2);
                    // 構造体をbyte[]へ変換
                    buff = new byte[size2];
                    Marshal.StructureToPtr(spiData, buf2, false);
                    Marshal.Copy(buf2, buff, 0, size2);
                    object o2 = buff;                               // object型に変換

                    // 送受信バッファの作成完了

                    // 
                    // USB-RS-SPI/3V ボード Transmit
                    // 
                    rsStatus = axREXUSB61MK2.Usb61mk2SpiTransmitMaster(byte.Parse(UnitID.Text), ref o2);
                    Marshal.FreeCoTaskMem(spiData.pWriteDataBuf);
                    Marshal.FreeCoTaskMem(spiData.pReadDataBuf);
                    Marshal.FreeHGlobal(buf2);

                    if (rsStatus != DLL.RS_SUCCESS)
                    {
                        m_csMessage = string.Format("SPI Transmit Master に失敗しました。\nStatus Code : {0:D}", rsStatus);
                        MessageBox.Show(m_csMessage, "usb61mk2_spi_transmit_master() Failure",
                            MessageBoxButtons.OK, MessageBoxIcon.Error);
                        bRslt = false;
                    }
                    else
                    {
                        bRslt = true;
                    }
                }
            }
            // For an nDirection other than the read or write opcode, neither branch runs and the
            // method returns false.
            return bRslt;
        }


        /// <summary>
        /// リード結果表示
        /// </summary>
        /// <param name="DataLength">送信データ長</param>
        /// <param name="pReadBuf">送信データ値</param>
        public void DisplayReadData(ushort DataLength, byte[] pReadBuf)
        {
            // 表示用ワーク //                       
            ushort sptimes = 0;                           // 改行用カウント                
            byte times;                         // 回数
            ushort allTimes = 0;                         // print回数

            // リードデータリストビューの表示
            if (DataLength > 0xF)
            {
                // Counts the full rows of 16 bytes. DataLength 40 gives sptimes 2 and amari 8, so
                // rows 0000 and 0010 hold 16 bytes each and row 0020 holds 8.
                sptimes = (ushort)(DataLength / 0x10);       // 16で割って改段処理回数を求める
            }

            ushort amari = (ushort)(DataLength % 0x10);  // 16で割った余りを求める

            // The previous result is cleared, but the column headers added in EEPROMRWUty_Load
            // remain.
            ReadListview.Items.Clear();             // 前回表示内容をクリア
            ushort i = 0;
            allTimes = 0;

            // リードデータリストビューに結果を表示
            if (sptimes > 0)
            {
                for (i = 0; i < sptimes; i++)
                {
                    // Each row's first cell is the offset within this read in four hex digits, not
                    // the EEPROM address.
                    ReadListview.Items.Add(String.Format("{0:X4}", allTimes));        // アドレス領域に、現在のカウントを入力
                    for (times = 0; times < 0x10; times++)
                    {
                        // allTimes + times indexes pReadBuf directly, so the buffer must hold at
                        // least DataLength bytes.
                        ReadListview.Items[i].SubItems.Add(String.Format("{0:X2}", pReadBuf[allTimes + times]));
                    }
                    allTimes += 0x10;                                             // 次行以降先頭文字の表示値の為 + 
                }
            }

            // A last row is always added after the full rows, and i equals sptimes here, so it is
            // that row's index. For DataLength 32 row "0020" gets no bytes; for DataLength 5,
            // sptimes is 0 and this is the only row.
            ReadListview.Items.Add(String.Format("{0:X4}", allTimes));
            // 余りの回数分もprint
            if (amari != 0)
            {
                for (times = 0; times < amari; times++)
                {
                    ReadListview.Items[i].SubItems.Add(String.Format("{0:X2}", pReadBuf[allTimes + times]));
                }
            }
            ReadListview.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize);
        }

        /// <summary>
        /// ボードの電源制御
        /// </summary>
        /// <param name="fPwrSt">出力電圧設定(0～10：各設定値。内容は、仕様書を参照)</param>
        /// <returns>True : 正常終了 / False : 異常終了</returns>
        public bool PowerCtrl(uint fPwrSt)
        {
            bool bRslt = false;

            // 電源制御
            rsStatus = axREXUSB61MK2.Usb61mk2PowerControl(byte.Parse(UnitID.Text), (int)fPwrSt);

            // Like the wrappers below, this calls the board with the unit number parsed from
            // UnitID and stores the status in rsStatus. It shows a message box on failure and
            // returns true only for DLL.RS_SUCCESS.
            if (rsStatus != DLL.RS_SUCCESS)
            {
                m_csMessage = string.Format("ターゲットの電源制御に失敗しました。\nStatus Code : {0:D}", rsStatus);
                MessageBox.Show(m_csMessage, "usb61mk2_power_control() Failure",
                    MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            else
            {
                bRslt = true;
            }

            return bRslt;
        }

        /// <summary>
        /// ボードのモードチェンジ
        /// </summary>
        /// <param name="fDevMode">設定モード(0:SPI , 1:I2C)</param>
        /// <returns>True : 正常終了 / False : 異常終了</returns>
        public bool ChangeDevMode(uint fDevMode)
        {
            // ExeCute_Click passes 0 for SPI or 1 for I2C, calling this first after power control
            // and stopping if it fails.
            bool bRslt = false;

            // ターゲットのデバイスモードチェンジ
            rsStatus = axREXUSB61MK2.Usb61mk2ModeChange(byte.Parse(UnitID.Text), (int)fDevMode);

            if (rsStatus != DLL.RS_SUCCESS)
            {
                m_csMessage = string.Format("動作モードの変更に失敗しました。\nStatus Code : {0:D}", rsStatus);
                MessageBox.Show(m_csMessage, "usb61mk2_mode_change() Failure",
                    MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            else
            {
                bRslt = true;
            }
            return bRslt;
        }

        /// <summary>
        /// I2C ボードのプルアップ設定
        /// </summary>
        /// <param name="fPullup">設定内容(1:ON / 0:OFF)</param>
        /// <returns>True : 正常終了 / False : 異常終了</returns>
        public bool i2cPullup(byte fPullup)
        {
            bool bRslt = false;

            // ExeCute_Click always passes 1 here before an I2C transfer.
            rsStatus = axREXUSB61MK2.Usb61mk2I2cPullup(byte.Parse(UnitID.Text), fPullup);

            if (rsStatus != DLL.RS_SUCCESS)
            {
                m_csMessage = string.Format("プルアップ設定に失敗しました。\nStatus Code : {0:D}", rsStatus);
                MessageBox.Show(m_csMessage, "usb61mk2_i2c_pullup() Failure",
                    MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            else
            {
                bRslt = true;
            }
            return bRslt;
        }

        /// <summary>
        /// I2Cバス周波数設定
        /// </summary>
        /// <param name="i2cFreq">出力周波数(10000～400000値を指定する)</param>
        /// <returns>True : 正常終了 / False : 異常終了</returns>
        public bool i2cFrequency(int i2cFreq)
        {
            bool bRslt = false;

            // The value comes from Freq.Text. ExeCute_Click then reads back the rate actually used
            // with Usb61mk2I2cGetFreqEx.
            rsStatus = axREXUSB61MK2.Usb61mk2I2cSetFreq(byte.Parse(UnitID.Text), i2cFreq);

            if (rsStatus != DLL.RS_SUCCESS)
            {
                m_csMessage = string.Format("I2Cバスの周波数設定に失敗しました。\nStatus Code : {0:D}", rsStatus);
                MessageBox.Show(m_csMessage, "usb61mk2_i2c_set_freq() Failure",
                    MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            else
            {
                bRslt = true;
            }

            return bRslt;
        }

        /// <summary>
        /// SPIバス周波数設定
        /// </summary>
        /// <param name="spiFreq">出力周波数</param>
        /// <returns>True : 正常終了 / False : 異常終了</returns>
        public bool spiFrequency(int spiFreq)
        {
            bool bRslt = false;
            // SPIバス通信関連設定 //
            DLL.RS_SPI_INFO spiInfo;
            // Every call also sends these fixed SampTiming, FB, SS_A and SS_Dis values along with
            // the requested frequency.
            spiInfo.SampTiming = 1;
            spiInfo.FB = 0;
            spiInfo.SS_A = 0;
            spiInfo.SS_Dis = 0;
            spiInfo.dwSPIFreq = spiFreq;            // SPIクロック実効周波数(Hz)
            // byte[]へ変換するためのバッファサイズ取得
            ushort size = (ushort)Marshal.SizeOf(spiInfo);
            // アンマネージドメモリに確保
            IntPtr buf = Marshal.AllocHGlobal(size);
            // 構造体をbyte[]へ変換
            byte[] buff = new byte[size];
            // Uses the same structure-to-byte-array packing as the transfer methods. This
            // structure holds no pointers, so only the staging block needs freeing.
            Marshal.StructureToPtr(spiInfo, buf, false);
            Marshal.Copy(buf, buff, 0, size);
            object o = buff;                                // object型に変換

            rsStatus = axREXUSB61MK2.Usb61mk2SpiSetFreq(byte.Parse(UnitID.Text), o);
            Marshal.FreeHGlobal(buf);

            if (rsStatus != DLL.RS_SUCCESS)
            {
                m_csMessage = string.Format("SPIバスの周波数設定に失敗しました。\nStatus Code : {0:D}", rsStatus);
                MessageBox.Show(m_csMessage, "usb61mk2_spi_set_freq() Failure",
                    MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            else
            {
                bRslt = true;
            }
            return bRslt;
        }

        /// <summary>
        /// 転送間隔時間を設定する。ユニットID指定。
        /// </summary>
        /// <param name="interval">間隔時間</param>
        /// <returns>True : 正常終了 / False : 異常終了</returns>
        public bool SetInterval(ushort interval)
        {
            bool bRslt = false;
            // The interval comes from IntervalTime.Text; a value above 65535 already fails in
            // ushort.Parse before this runs.
            rsStatus = axREXUSB61MK2.Usb61mk2SetInterval(byte.Parse(UnitID.Text), interval);

            if (rsStatus != DLL.RS_SUCCESS)
            {
                m_csMessage = string.Format("送信間隔設定に失敗しました。\nStatus Code : {0:D}", rsStatus);
                MessageBox.Show(m_csMessage, "usb61mk2_set_interval() Failure",
                    MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            else
            {
                bRslt = true;
            }
            return bRslt;
        }


        /// <summary>
        /// 起動時の処理
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void EEPROMRWUty_Load(object sender, EventArgs e)
        {
            // 電源出力のリストボックス値を設定
            cmbPower.Items.Add("電源供給なし");
            cmbPower.Items.Add("出力電圧1.8V");
            cmbPower.Items.Add("出力電圧2.5V");
            cmbPower.Items.Add("出力電圧3.3V");
            cmbPower.Items.Add("出力電圧5.0V");
            // Selecting index 0 and calling PowerCtrl(0) starts with target power off. That is the
            // same code ExeCute_Click sends for index 0 and FormClosed sends on exit.
            cmbPower.SelectedIndex = 0;
            PowerCtrl(0);

            UnitID.Text = "0";
            
            Freq.Text = "100000";               // バス動作周波数
            IntervalTime.Text = "0";            // 送信ごとの待ち時間
            // Hex "50" equals AT24C02B_I2C_ADDR.
            TargetAdrs.Text = "50";             // ターゲットデバイスアドレス
            EEPROMAdrs.Text = "0";              // EEPROMアドレス
            // 256 bytes matches the 16 × 16 cells of WriteListview built below. ExeCute_Click
            // rejects it for writes, which allow at most 32 bytes (SPI) or 8 (I2C).
            DataLength.Text = "256";            // データ長            
            // Setting Checked raises CheckedChanged, so these lines also run the handlers that
            // grey out the I2C target-address controls and lock WriteListview for reading.
            SPIMode.Checked = true;             // SPIモード選択
            DirRead.Checked = true;             // リード設定
            MaxInput.Text = "SPIライト 最大32バイト";
            SPIEEPROM.Text = "SPI EEPROM : AT25080A\n 互換品:\n AT25160A\n AT25320A\n AT25640A";
            I2CEEPROM.Text = "I2C EEPROM : AT24C02B\n 互換品:\n AT24C01A\n AT24C02\n AT24C04\n AT24C08A\n AT24C16A";


            // ライトリスト・ビューの初期化
            WriteListview.Columns.Add("ADDR");
            // Column 0 "ADDR" holds the row offset, so data cell k of a row is sub-item k + 1,
            // which the transfer methods rely on.
            ReadListview.Columns.Add("ADDR");

            string columnTitle;
            for (byte i = 0; i < 16; i++)
            {

                columnTitle = String.Format("{0:X2}", i);

                WriteListview.Columns.Add(columnTitle);
                ReadListview.Columns.Add(columnTitle);
            }
            ReadListview.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize);

            // 初期表示を行う
            for (byte i = 0; i < 16; i++)
            {
                // Rows start at "0000" and step by 0x10 up to "00F0", and every cell starts as
                // "00".
                WriteListview.Items.Add(String.Format("{0:X4}", i * 16));
                for (byte j = 0; j < 16; j++)
                {
                    WriteListview.Items[i].SubItems.Add(String.Format("{0:X2}", 0));
                }
            }
            WriteListview.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize);
        }


        // プログラム終了時処理
        private void EEPROMRWUty_FormClosed(object sender, FormClosedEventArgs e)
        {
            // Power-off on close uses the same PowerCtrl path, so a failure there also shows a
            // message box.
            PowerCtrl(0);       // 電源OFF
        }

        //********** 各ラジオボタンイベントハンドラ ************//
        //*　通信方向ラジオボタン切り替えハンドラ               *//
        //*                                                      *//
        //********************************************************//
        private void DirRead_CheckedChanged(object sender, EventArgs e)
        {
            // In read mode the grid takes no clicks, so no cell editing can start.
            MaxInput.Visible = false;
            WriteListview.Enabled = false;
        }

        private void DirWrite_CheckedChanged(object sender, EventArgs e)
        {
            MaxInput.Visible = true;
            WriteListview.Enabled = true;
        }

        //********************************************************//
        //*　通信モードチェック（SPIorI2C）                      *//
        //*                                                      *//
        //********************************************************//
        private void SPIMode_CheckedChanged(object sender, EventArgs e)
        {
            // In SPI mode the I2C target-address controls are greyed out; spiTransmitProcess never
            // reads TargetAdrs.
            Target.Enabled = false;
            TargetAdrs.Enabled = false;
            TargetHex.Enabled = false;
            MaxInput.Text = "SPIライト 最大32バイト";
        }

        private void I2CMode_CheckedChanged(object sender, EventArgs e)
        {
            // This limit text matches the 8-byte write check in ExeCute_Click.
            Target.Enabled = true;
            TargetAdrs.Enabled = true;
            TargetHex.Enabled = true;
            MaxInput.Text = "I2Cライト 最大8バイト";
        }

        //********** 実行ボタンイベントハンドラ ****************//
        //*　入力値の確認と実行                                 *//
        //*                                                      *//
        //********************************************************//
        private void ExeCute_Click(object sender, EventArgs e)
        {
            bool mode;                              // 動作モード指定用
            bool direction;                         // 転送方向指定用          
            uint forCheck;                          // 入力値確認用
            ushort interval;                        // 送信間隔時間取得
            int useFreq;                            // 通信周波数
            bool bRslt = false;
            uint fPwrSt = 0;

            // 電源制御
            switch (cmbPower.SelectedIndex)
            {
                // The combo index maps to the code passed to PowerCtrl: 0, 3, 5, 7 or 9. Any other
                // index leaves fPwrSt at 0.
                case 0: fPwrSt = 0; break;                          // 電源供給なし
                case 1: fPwrSt = 3; break;                          // 指定電圧 1.8V
                case 2: fPwrSt = 5; break;                          // 指定電圧 2.5V
                case 3: fPwrSt = 7; break;                          // 指定電圧 3.3V
                case 4: fPwrSt = 9; break;                          // 指定電圧 5.0V
            }
            // Power is applied before any input is checked, so it changes even when the transfer
            // is refused later.
            bRslt = PowerCtrl(fPwrSt);
            if (bRslt != true)
            {
                return;
            }

            // 動作モード選択値をboolに格納
            mode = SPIMode.Checked;                 // SPI = true

            // 転送方向選択値をboolに格納
            direction = DirRead.Checked;            // Read = true

            // 入力値が正常になっているかの判断 //

            // EEPROMアドレス情報（データ長）       
            if (direction)                              // Read 時
            {
                // A read only needs a nonzero length; no upper limit is checked here. Empty or
                // non-numeric text makes Parse throw.
                forCheck = uint.Parse(DataLength.Text);
                if (forCheck == 0)
                {
                    MessageBox.Show("1バイト以上の値を入力してください。",
                        "データ転送長入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    return;
                }
            }
            else                                       // Write 時
            {
                forCheck = uint.Parse(DataLength.Text);
                if (mode)       // SPI Mode
                {
                    // SPI writes accept 1 to 0x20 bytes.
                    if (forCheck == 0)
                    {
                        MessageBox.Show("データが入力されていません。",
                           "データ入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                        return;
                    }
                    else if (forCheck > 0x20)
                    {
                        MessageBox.Show("AT25080A (SPI EEPROM) の仕様上、\n一度に32バイトを越えるデータを書き込むことはできません。",
                           "データ転送長入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error);
                        return;
                    }
                }
                else            // I2C Mode
                {
                    // I2C writes accept 1 to 8 bytes.
                    if (forCheck == 0)
                    {
                        MessageBox.Show("データが入力されていません。",
                           "データ入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error);
                        return;
                    }
                    else if (forCheck > 8)
                    {
                        MessageBox.Show("AT24C02B (I2C EEPROM) の仕様上、\n一度に8バイトを越えるデータを書き込むことはできません。",
                            "データ転送長入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error);
                        return;
                    }
                }
            }

            int upClk, upApproFreq;
            if (mode)                                            // SPI Mode
            {
                // SPIバス通信実行処理 //

                //  ターゲットデバイスをSPIモードに変更する
                bRslt = ChangeDevMode(0);                 // 0:SPIモード
                // Each setup step that returns false ends the click before any transfer; the
                // wrapper has already shown the error.
                if (bRslt != true)
                {
                    return;
                }

                // 送信間隔時間
                interval = ushort.Parse(IntervalTime.Text);         // 転送間隔時間  ms
                // On both buses the interval is set before the frequency and before the transfer.
                bRslt = SetInterval(interval);
                if (bRslt != true)
                {
                    return;
                }

                // EEPROMにデータ送信 //
                useFreq = int.Parse(Freq.Text);                     // 周波数設定
                // 周波数設定
                spiFrequency(useFreq);
                
                // The board reports the clock it actually uses. Freq.Text is overwritten with
                // upClk and ApproFreq shows upApproFreq, so the next click sends the adjusted
                // value; if the query fails, both fields keep their text.
                upClk = upApproFreq = 0;
                rsStatus = axREXUSB61MK2.Usb61mk2SpiGetFreqEx(byte.Parse(UnitID.Text), ref upClk, ref upApproFreq);
                if (rsStatus == DLL.RS_SUCCESS)
                {
                    Freq.Text = string.Format("{0:D}", upClk);
                    ApproFreq.Text = string.Format("{0:D}", upApproFreq);
                }

                if (direction == false)             // Write時
                {
                    // EEPROMライト用データをWrite
                    spiTransmitProcess(AT25080A_SPI_DIR_WRITE);
                }
                else                                // Readの時
                {
                    // EEPROMリード用データをWrite
                    spiTransmitProcess(AT25080A_SPI_DIR_READ);
                }
            }
            else                                     // I2C Mode
            {
                // I2Cバス通信実行処理 //

                //  ターゲットデバイスをI2Cモードに変更
                bRslt = ChangeDevMode(1);                 // 1:I2Cモード
                if (bRslt != true)
                {
                    return;
                }

                // 送信記録のインターバルを設定
                interval = ushort.Parse(IntervalTime.Text);         // 転送間隔時間  ms
                bRslt = SetInterval(interval);
                if (bRslt != true)
                {
                    return;
                }

                // プルアップ
                i2cPullup(1);

                // 周波数設定
                useFreq = int.Parse(Freq.Text);                     // 周波数
                i2cFrequency(useFreq);


                // Same read-back as in SPI mode, through the I2C query.
                upClk = upApproFreq = 0;
                rsStatus = axREXUSB61MK2.Usb61mk2I2cGetFreqEx(byte.Parse(UnitID.Text), ref upClk, ref upApproFreq);
                if (rsStatus == DLL.RS_SUCCESS)
                {
                    Freq.Text = string.Format("{0:D}", upClk);
                    ApproFreq.Text = string.Format("{0:D}", upApproFreq);
                }

                // The transfer result is not used here; each transfer method shows its own error.
                if (direction == false)             // Write時
                {
                    // EEPROMライト用データをWrite
                    i2cWriteProcess();
                }
                else                                // Read時
                {
                    // EEPROMリード用データをWrite
                    i2cReadProcess();
                }
            }
        }


        //*****ライトリストビュー操作関連 *************************//
        ListViewHitTestInfo ChangeList;             // 入力を行う行を特定するための配列        
        /// <summary>
        /// fChange guards DummyTextBox_TextChanged. While it is true, text changes are ignored, so
        /// text set by code in MouseDown or inside the handler is not validated again. ChangeList
        /// keeps the last click's hit test, so the handler knows which cell to write.
        /// </summary>
        bool fChange;                               // ダミーテキストボックスの修正状態判別用

        //********** ライトリストビューマウスクリック ***********//
        //*　マウスクリック箇所の数値を読む                     *//
        //*                                                      *//
        //********************************************************//
        private void WriteListview_MouseDown(object sender, MouseEventArgs e)
        {
            // The edit box is shown first and hidden again on the paths that do not edit.
            DummyTextBox.Visible = true;                            // ダミーテキストボックスを最初に表示            
            ChangeList = WriteListview.HitTest(e.X, e.Y);           // マウスで指定した箇所を問い合わせ、SubItemの場所を返す            
            // fChange stays true while DummyTextBox.Text is assigned below, so those assignments
            // are not treated as typing.
            fChange = true;                                         // 修正中に格納
            if (ChangeList.SubItem != null)
            {
                // アドレスの時だけ編集不可
                if (ChangeList.SubItem.Text.Length == 4)
                {
                    // A four-character cell is treated as the ADDR column, since data cells hold
                    // two hex digits.
                    DummyTextBox.Visible = false;
                    fChange = false;                                // 修正中に格納
                    return;
                }
                // 場所が見つかり次第、その場所の文字列をダミーテキストボックスに代入
                DummyTextBox.Text = ChangeList.SubItem.Text;

                // ダミーテキストボックスを入力値が格納されているセルの位置へ移動させる（座標指定）
                DummyTextBox.Left = WriteListview.Location.X + ChangeList.SubItem.Bounds.X;
                // Cell bounds are relative to the list, so the list's Location is added to put the
                // box over the cell in form coordinates.
                DummyTextBox.Width = ChangeList.SubItem.Bounds.Width;
                DummyTextBox.Top = WriteListview.Location.Y + ChangeList.SubItem.Bounds.Y;
                DummyTextBox.Height = ChangeList.SubItem.Bounds.Height;
            }
            // 行の外をクリックした時は編集しない
            else if (ChangeList.Item == null)
            {
                // A click below the last row hits no item and ends editing.
                DummyTextBox.Visible = false;
                fChange = false;
                return;
            }
            else
            {
                // The click is inside a row but right of its last cell. "00" cells are appended
                // and the hit test repeated until it lands on one, appending at most 17 cells.
                DummyTextBox.Text = "00";
                int count = 0;
                while (ChangeList.SubItem == null)
                {
                    WriteListview.Items[ChangeList.Item.Index].SubItems.Add(DummyTextBox.Text);
                    ChangeList = WriteListview.HitTest(e.X, e.Y);
                    count++;
                    if (count > 16) break;
                }

                // If no cell was reached after those attempts, the box keeps its previous
                // position.
                if (ChangeList.SubItem != null)
                {
                    // ダミーテキストボックスを入力値が格納されているセルの位置へ移動させる（座標指定）
                    DummyTextBox.Left = WriteListview.Location.X + ChangeList.SubItem.Bounds.X;
                    DummyTextBox.Width = ChangeList.SubItem.Bounds.Width;
                    DummyTextBox.Top = WriteListview.Location.Y + ChangeList.SubItem.Bounds.Y;
                    DummyTextBox.Height = ChangeList.SubItem.Bounds.Height;
                }

            }
            // Clearing fChange here lets the next typed character be validated.
            fChange = false;
        }



        //********** ごまかしテキストボックスイベントハンドラ ***//
        //*　入力値チェック・不正な値が入力された時の書き直し  *//
        //*                                                      *//
        //********************************************************//
        private void DummyTextBox_TextChanged(object sender, EventArgs e)
        {
            string changeChar;

            // Setting Text inside this block raises TextChanged again. fChange is true at that
            // point, so the nested call returns at once.
            if (!fChange)
            {
                fChange = true;

                // 一桁入力時
                changeChar = DummyTextBox.Text;
                // With one character, anything other than 0–9, A–F or a–f becomes "0"; "G" becomes
                // "0".
                if (DummyTextBox.Text.Length == 1)
                {
                    // 一文字目が数字ではない
                    if (changeChar[0] < '0' || changeChar[0] > '9')
                    {
                        // 一文字目が英字（大文字）ではない
                        if (changeChar[0] < 'A' || changeChar[0] > 'F')
                        {
                            // 一文字目が英字（小文字）ではない
                            if (changeChar[0] < 'a' || changeChar[0] > 'f')
                                DummyTextBox.Text = "0";
                        }
                    }
                }

                // 二桁入力時
                changeChar = DummyTextBox.Text;
                // With two characters, each invalid one is replaced separately: "Z1" becomes "01"
                // and "1Z" becomes "10". "ZZ" becomes "0Z", then "00". Lowercase hex digits are
                // kept as typed.
                if (DummyTextBox.Text.Length == 2)
                {
                    // 一文字目が数字ではない
                    if (changeChar[0] < '0' || changeChar[0] > '9')
                    {
                        // 一文字目が英字（大文字）ではない
                        if (changeChar[0] < 'A' || changeChar[0] > 'F')
                        {
                            // 一文字目が英字（小文字）ではない
                            if (changeChar[0] < 'a' || changeChar[0] > 'f')
                                DummyTextBox.Text = "0" + changeChar[1];
                        }
                    }
                    // The text is read again after the first fix, so the second check sees the
                    // corrected string.
                    changeChar = DummyTextBox.Text;
                    // 二文字目が数字ではない
                    if (changeChar[1] < '0' || changeChar[1] > '9')
                    {
                        // 二文字目が英字（大文字）ではない
                        if (changeChar[1] < 'A' || changeChar[1] > 'F')
                        {
                            // 二文字目が英字（小文字）ではない
                            if (changeChar[1] < 'a' || changeChar[1] > 'f')
                                DummyTextBox.Text = changeChar[0] + "0";
                        }
                    }
                }

                // Cleared before the commit; nothing below changes DummyTextBox.Text, so no nested
                // validation runs.
                fChange = false;

                // ダミーテキストの文字列を確定リストボックスに登録
                if (DummyTextBox.Text.Length == 2)
                {
                    // The cell is written only once two characters are present. A single character
                    // stays in the box until Return pads it with a leading zero in
                    // DummyTextBox_KeyDown.
                    if (ChangeList != null)
                    {
                        if (ChangeList.SubItem != null)
                        {
                            ChangeList.SubItem.Text = DummyTextBox.Text;
                        }
                        // 末尾の場合
                        else
                        {
                            // When the click hit no sub-item, the value is appended to the first
                            // selected row.
                            WriteListview.Items[WriteListview.SelectedItems[0].Index].SubItems.Add(DummyTextBox.Text);
                        }
                    }
                    // Hiding the box ends this edit; the next MouseDown starts a new one.
                    DummyTextBox.Visible = false;           // ダミーテキストボックスを非表示にする
                }
                WriteListview.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize);

            }
        }

        // キーボード入力があった時の処理
        private void DummyTextBox_KeyDown(object sender, KeyEventArgs e)
        {
            // リターン入力のとき
            if (e.KeyData == Keys.Return)
            {
                // 入力文字数が１文字の時0を１文字追加する
                if (DummyTextBox.Text.Length == 1)
                    DummyTextBox.Text = "0" + DummyTextBox.Text;
            }
        }
    }
}

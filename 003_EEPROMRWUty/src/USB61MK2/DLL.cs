/*
 * Declares the managed bindings for the native REXUSB61MK2 library: structs that mirror its
 * parameter blocks, integer constants for its bit-field settings and result codes, and static
 * extern entry points, with no state of its own. A caller fills a struct or buffer, takes its
 * address inside an unsafe block, passes it with a UnitID byte, and can compare the returned int
 * with RS_SUCCESS and the negative RS_* codes. Field order and types define the memory the native
 * side reads and writes through each pointer. Every import sets SetLastError, so
 * Marshal.GetLastWin32Error can be read right after a call.
 */
namespace USB61MK2
{
    /// <summary>
    /// USB61MK2 Driver の DLL をインポートするためのクラスです。
    /// </summary>
    public class DLL
    {
        // ドライバからインポートするオブジェクト
        // 回路設定情報の構造体
        public struct RS_HARDWARE_INFO
        {
            /// <summary>
            /// Structs declared without StructLayout get sequential layout with natural alignment,
            /// so these fields sit in declaration order: DeviceMode 0, PowerCtrl 1, TargetPower
            /// 2–3, Interval 4–5, two padding bytes, then Frequency 8–11; usb61mk2_get_hw_info
            /// receives a pointer to exactly this block, so reordering or widening a field moves
            /// every later offset.
            /// </summary>
            public byte DeviceMode;  //デバイスモード
            public byte PowerCtrl;   //電源状態
            public ushort TargetPower;  //供給する電圧
            public ushort Interval;
            public int Frequency;
            public byte Sign1;
            public byte Sign2;
            public byte Sign3;
            public byte Adjust1;
            public byte Adjust2;
            /// <summary>
            /// Adjust3 ends at offset 17, and because the int Frequency makes the whole struct
            /// 4-byte aligned, two trailing padding bytes bring its size to 20.
            /// </summary>
            public byte Adjust3;
        }

        // 割込み検出情報の構造体
        public struct RS_INTERRUPT_INFO
        {
            /// <summary>
            /// Same 4-byte shape as RS_REG_INFO, two bytes then a ushort at offset 2. It is the
            /// only struct here handed to a native call by value, to usb61mk2_wait_interrupt, so
            /// the callee gets a copy and anything it changes is not seen by the caller.
            /// </summary>
            public byte DIONo;
            public byte Tx;
            /// <summary>
            /// wTime is a 16-bit unsigned value, so it tops out at 65535; an unchecked cast from a
            /// larger int wraps, e.g. (ushort)70000 becomes 4464.
            /// </summary>
            public ushort wTime;
        }

        // レジスタ情報の構造体
        public struct RS_REG_INFO
        {
            /// <summary>
            /// Both usb61mk2_set_reg and usb61mk2_get_reg take a pointer to this block, so the
            /// native side can read the caller's fields and write into them through the same
            /// address.
            /// </summary>
            public byte RegNo;
            public byte Tx;
            /// <summary>
            /// Param is a ushort that lands at offset 2 right after the two bytes, so the block is
            /// 4 bytes with no padding.
            /// </summary>
            public ushort Param;
        }

        // SPI Master ドライバ向け

        // SPI 情報の構造体
        public struct RS_SPI_INFO
        {
            /// <summary>
            /// Four bytes at offsets 0–3 and dwSPIFreq at 4–7 make an 8-byte block;
            /// usb61mk2_spi_set_freq and usb61mk2_spi_get_freq both take a pointer to this same
            /// type.
            /// </summary>
            public byte SampTiming;
            public byte FB;
            public byte SS_A;
            public byte SS_Dis;
            /// <summary>
            /// dwSPIFreq is a signed int; usb61mk2_spi_get_freq_ex reports frequencies through two
            /// separate int pointers instead of this struct.
            /// </summary>
            public int dwSPIFreq;
        }

        // SPI 送受信情報の構造体
        public struct RS_SPI_TRANSFER_INFO
        {
            /// <summary>
            /// MultiIO, Read, SS, REG and Transbit take offsets 0–4, then three padding bytes align
            /// WriteBytes to 8 and ReadBytes to 12.
            /// </summary>
            public byte MultiIO;
            public byte Read;
            public byte SS;
            public byte REG;
            public byte Transbit;
            public uint WriteBytes;
            public uint ReadBytes;
            /// <summary>
            /// These IntPtrs are handed to native code as raw addresses, so the memory behind them
            /// must stay at a fixed address for the whole call: pinned with fixed or GCHandle, or
            /// allocated with Marshal.AllocHGlobal. Their size follows the process, putting
            /// pWriteDataBuf at 16 and pReadDataBuf at 20 in a 32-bit process (24 bytes total), or
            /// at 16 and 24 in a 64-bit one (32 bytes total).
            /// </summary>
            public System.IntPtr pWriteDataBuf;
            public System.IntPtr pReadDataBuf;
        }

        // SPI Slave ドライバ向け

        // SPIスレーブ情報の構造体
        public struct RS_SPI_SLAVE_INFO
        {
            // additinal information
            public byte Channel;
            /// <summary>
            /// Channel, Ring, Ringp and EN fill offsets 0–3; here Ring comes before Ringp, while
            /// RS_I2C_SLAVE_INFO has Ringp before Ring, so copying between the two structs has to
            /// go by field name, not position.
            /// </summary>
            public byte Ring;
            public byte Ringp;
            public byte EN;

            // parameter2
            public byte PageSize;
            /// <summary>
            /// PageSize through SubAdrsSize are 23 consecutive bytes at offsets 4–26 with no
            /// padding, since every field from Channel to WPEN is a single byte.
            /// </summary>
            public byte WriteCycle;
            public byte ReadCode;
            public byte WriteCode;
            public byte WriteEnabelCode;
            public byte WriteDisabelCode;
            public byte ReadStatusReg;
            public byte WriteStatusReg;
            public byte PE;
            public byte CE;
            public byte DOR;
            public byte QOR;
            public byte DFOR;
            public byte QFOR;
            public byte DPP;
            public byte QPP;
            public byte DFPP;
            public byte QFPP;
            public byte EraseValue;
            public byte EraseTime;
            public byte DummyCycle;
            public byte BitWidth;
            public byte SubAdrsSize;

            // spi information
            public byte SampTiming;
            /// <summary>
            /// The three SPI bytes take offsets 27–29, and the four status bytes WIP, WEL, ST and
            /// WPEN follow at 30–33.
            /// </summary>
            public byte FB;
            public byte SS_A;

            // status information
            public byte WIP;
            public byte WEL;
            public byte ST;
            public byte WPEN;

            // address setting
            public uint MemoryAddress;
            /// <summary>
            /// After WPEN at offset 33, two padding bytes align MemoryAddress to 36 and this mask
            /// to 40, for a 44-byte struct that usb61mk2_spi_read_slave_config and
            /// usb61mk2_spi_write_slave_config exchange by pointer together with a Channel byte.
            /// </summary>
            public uint MemoryAddressMask;
        }

        // I2C Master ドライバ向け

        // I2C Master Single通信情報の構造体
        public struct RS_I2C_MASTER_INFO
        {
            /// <summary>
            /// DeviceAddress is a ushort at offset 0, the seven following bytes run 2–8, three
            /// padding bytes align SubAddress to 12 and DataBytes sits at 16; pDataBuf then lands
            /// at 20 in a 32-bit process (24 bytes total) or at 24 in a 64-bit one (32 bytes
            /// total).
            /// </summary>
            public ushort DeviceAddress;
            public byte Addr10;
            public byte StopCondition;
            public byte Speed;
            public byte REG;
            public byte SubAdrsMode;
            public byte Sign;
            public byte Adjust;
            public uint SubAddress;
            public uint DataBytes;
            /// <summary>
            /// pDataBuf is passed as a raw address, so its buffer must stay fixed in memory until
            /// the call returns. The same struct type serves the read, write, config and data
            /// calls, and usb61mk2_i2c_read_master_ex takes two of them, named pI2CWriteInfo and
            /// pI2CReadInfo.
            /// </summary>
            public System.IntPtr pDataBuf;
        }

        // I2Cマスタドライバ向け

        // I2C Master Send通信情報の構造体
        public struct RS_I2C_SEND_INFO
        {
            /// <summary>
            /// Six leading bytes sit at 0–5, two padding bytes align DataBytes to 8, and pDataBuf
            /// follows at 12 in a 32-bit process (16 bytes total) or at 16 in a 64-bit one (24
            /// bytes total).
            /// </summary>
            public byte StopCondition;
            public byte Speed;
            public byte IgnoreNack;
            public byte REG;
            public byte Sign;
            public byte Adjust;
            public uint DataBytes;
            public System.IntPtr pDataBuf;
        }

        // I2C Master Acknowledge情報の構造体
        public struct RS_I2C_ACKNOWLEDGE_INFO
        {
            /// <summary>
            /// Alignment leaves gaps: Status 0, one pad byte, DeviceAddress 2–3, Addr10 4, three
            /// pad bytes, WriteCycle 8–11, Polling 12–13, REG 14 and one trailing pad byte, 16
            /// bytes in all. Both usb61mk2_i2c_acknowledge and usb61mk2_i2c_master_acknowledge take
            /// a pointer to it.
            /// </summary>
            public byte Status; // 0:NG, 1:OK, 2:TimeOut
            public ushort DeviceAddress;
            public byte Addr10;
            public uint WriteCycle; // usec
            public ushort Polling;
            /// <summary>
            /// The two allowed values are the same numbers as RS_I2C_REG_LITERAL (0x00) and
            /// RS_I2C_REG_REGISTER (0x80).
            /// </summary>
            public byte REG; // 0x00 or 0x80
        }

        // I2C Slave ドライバ向け

        // I2Cスレーブ情報の構造体
        public struct RS_I2C_SLAVE_INFO
        {
            /// <summary>
            /// DeviceAddress fills offsets 0–1, then eleven bytes from Addr10 to WriteCycle run
            /// 2–12, and three padding bytes align the first uint, NackAddress, to 16.
            /// </summary>
            public ushort DeviceAddress;
            public byte Addr10;
            public byte SubAdrsSize;
            public byte Nack;
            public byte Clock;
            public byte Channel;
            public byte Ringp;
            public byte Ring;
            public byte EN;
            public byte ClockTime;
            public byte PageSize;
            public byte WriteCycle;
            public uint NackAddress;
            public uint NackAddressMask;
            public uint ClockAddress;
            public uint ClockAddressMask;
            public uint MemoryAddress;
            /// <summary>
            /// The six uints sit at 16, 20, 24, 28, 32 and 36, so this mask ends at offset 39 and
            /// the struct is exactly 40 bytes; usb61mk2_i2c_read_slave_config and
            /// usb61mk2_i2c_write_slave_config exchange it by pointer with a Channel byte.
            /// </summary>
            public uint MemoryAddressMask;
        }

        // 定数

        // 割込み検出用定義
        public const int RS_INT_DIO = 0x00010000;
        /// <summary>
        /// Each interrupt flag is a single bit, from RS_INT_DIO at bit 16 to RS_INT_TICK_OVER at
        /// bit 23, so a combined value is tested per flag with a mask: 0x000C0000 holds START and
        /// END, and (v &amp; RS_INT_END) != 0 is true for it.
        /// </summary>
        public const int RS_INT_PAUSE = 0x00020000;
        public const int RS_INT_START = 0x00040000;
        public const int RS_INT_END = 0x00080000;
        public const int RS_INT_EP1_EMPTY = 0x00100000;
        public const int RS_INT_EP1_FULL = 0x00200000;
        public const int RS_INT_EP2_FULL = 0x00400000;
        public const int RS_INT_TICK_OVER = 0x00800000;

        // LED制御用定義
        public const int RS_LEDCTRL_OFF = 0x00;
        /// <summary>
        /// RS_LEDCTRL_ON is bit 7, while the LED selectors use bits 0–1; RS_LEDCTRL_BOTH_ON (3)
        /// equals LED0_ON | LED1_ON, and RS_LEDCTRL_OFF and RS_LEDCTRL_BOTH_OFF are both zero.
        /// </summary>
        public const int RS_LEDCTRL_ON = 0x80;
        public const int RS_LEDCTRL_BOTH_OFF = 0x00;
        public const int RS_LEDCTRL_LED0_ON = 1;
        public const int RS_LEDCTRL_LED1_ON = 2;
        public const int RS_LEDCTRL_BOTH_ON = 3;

        // 電源制御用定義
        public const int RS_PWRCTRL_OFF = 0x00;
        /// <summary>
        /// Bit 0 is the on/off flag and the voltage codes are even (2, 4, 6, 8), so they never
        /// touch it: RS_PWRCTRL_ON | RS_PWRCTRL_3_3V is 0x07. The voltage codes are not single
        /// bits, since 0x06 equals 1_8V | 2_5V, so compare the masked field, (v &amp; 0x0E) ==
        /// RS_PWRCTRL_3_3V, rather than testing one bit.
        /// </summary>
        public const int RS_PWRCTRL_ON = 0x01;
        public const int RS_PWRCTRL_1_8V = 0x02;
        public const int RS_PWRCTRL_2_5V = 0x04;
        public const int RS_PWRCTRL_3_3V = 0x06;
        public const int RS_PWRCTRL_5_0V = 0x08;

        // デバイスモード設定用定義
        public const int RS_DEVMODE_SPI = 0x00;
        /// <summary>
        /// RS_DEVMODE_I2C and RS_DEVMODE_PACK share 0x01, and RS_DEVMODE_SPI and RS_DEVMODE_SEQ
        /// share 0x00, so each pair names alternatives for whatever value it is used with, not
        /// independent bits.
        /// </summary>
        public const int RS_DEVMODE_I2C = 0x01;
        public const int RS_DEVMODE_SEQ = 0x00;
        public const int RS_DEVMODE_PACK = 0x01;

        // 回路情報取得用定義
        public const int RS_HARDWARE_SPI = 0x00;
        /// <summary>
        /// Unlike the device-mode set, RS_HARDWARE_PACK is 0x02, so SPI/I2C in bit 0 and SEQ/PACK
        /// in bit 1 can coexist in one value, e.g. I2C | PACK = 0x03.
        /// </summary>
        public const int RS_HARDWARE_I2C = 0x01;
        public const int RS_HARDWARE_SEQ = 0x00;
        public const int RS_HARDWARE_PACK = 0x02;
        /// <summary>
        /// The power values repeat the RS_PWRCTRL_* encoding, and 0x02 is both RS_HARDWARE_PACK and
        /// RS_HARDWARE_1_8V, so a value only means something against the group it is tested with.
        /// </summary>
        public const int RS_HARDWARE_OFF = 0x00;
        public const int RS_HARDWARE_ON = 0x01;
        public const int RS_HARDWARE_1_8V = 0x02;
        public const int RS_HARDWARE_2_5V = 0x04;
        public const int RS_HARDWARE_3_3V = 0x06;
        public const int RS_HARDWARE_5_0V = 0x08;

        // I2C Master ドライバ向け

        // I2CマスタSingle向け定義
        public const int RS_I2C_PULLUP_DISABL = 0x00;
        /// <summary>
        /// The pull-up pair is a separate 0/1 choice; the remaining single-transfer values occupy
        /// disjoint bits: 10-bit addressing 0x01, stop 0x02, speed 0x04/0x08, sub-address mode
        /// 0x10–0x40 and register source 0x80.
        /// </summary>
        public const int RS_I2C_PULLUP_ENABLE = 0x01;
        public const int RS_I2C_ADDR_7 = 0x00;
        public const int RS_I2C_ADDR_10 = 0x01;
        public const int RS_I2C_STOP_OFF = 0x00;
        public const int RS_I2C_STOP_ON = 0x02;
        /// <summary>
        /// RS_I2C_SPEED_FAST is zero, so it is the setting left whenever neither 0x04 nor 0x08 is
        /// set.
        /// </summary>
        public const int RS_I2C_SPEED_FAST = 0x00;
        public const int RS_I2C_SPEED_HIGH = 0x04;
        public const int RS_I2C_SPEED_ULTRA = 0x08;
        public const int RS_I2C_REG_LITERAL = 0x00;
        public const int RS_I2C_REG_REGISTER = 0x80;
        public const int RS_I2C_SUBADRS_NO = 0x00;
        /// <summary>
        /// The sub-address modes count up in bits 4–6 (1 to 4 times 0x10) instead of being separate
        /// flags, so 0x30 equals SUBADRS_0 | SUBADRS_01 and has to be compared as a whole field,
        /// e.g. (v &amp; 0x70) == RS_I2C_SUBADRS_012.
        /// </summary>
        public const int RS_I2C_SUBADRS_0 = 0x10;
        public const int RS_I2C_SUBADRS_01 = 0x20;
        public const int RS_I2C_SUBADRS_012 = 0x30;
        public const int RS_I2C_SUBADRS_0123 = 0x40;

        // I2C Master ドライバ向け

        // I2Cマスタ機能のSend向け定義
        public const int RS_I2C_SEND_STOP_OFF = 0x00;
        /// <summary>
        /// These repeat the stop, speed and register-source values of the single-transfer set
        /// above, so both sets put the same settings in the same bits.
        /// </summary>
        public const int RS_I2C_SEND_STOP_ON = 0x02;
        public const int RS_I2C_SEND_SPEED_FAST = 0x00;
        public const int RS_I2C_SEND_SPEED_HIGH = 0x04;
        public const int RS_I2C_SEND_SPEED_ULTRA = 0x08;
        public const int RS_I2C_SEND_REG_LITERAL = 0x00;
        public const int RS_I2C_SEND_REG_REGISTER = 0x80;

        // I2C Slave ドライバ向け

        // I2Cスレーブ機能向け定義
        public const int RS_I2C_SUBADRS_SIZE_0 = 0x00;
        /// <summary>
        /// Sub-address sizes are the byte count times two, in bits 1–3, so size 3 is 0x06, whereas
        /// the SPI slave sizes further down are the plain count.
        /// </summary>
        public const int RS_I2C_SUBADRS_SIZE_1 = 0x02;
        public const int RS_I2C_SUBADRS_SIZE_2 = 0x04;
        public const int RS_I2C_SUBADRS_SIZE_3 = 0x06;
        public const int RS_I2C_SUBADRS_SIZE_4 = 0x08;
        public const int RS_I2C_NACK_OFF = 0x00;
        /// <summary>
        /// NACK 0x10, CLOCK 0x20, RINGP 0x20, RING 0x40 and EN 0x80 are single bits, but CLOCK_ON
        /// and RINGP_ON share 0x20, so one byte cannot carry both flags apart.
        /// </summary>
        public const int RS_I2C_NACK_ON = 0x10;
        public const int RS_I2C_CLOCK_OFF = 0x00;
        public const int RS_I2C_CLOCK_ON = 0x20;
        public const int RS_I2C_RINGP_OFF = 0x00;
        public const int RS_I2C_RINGP_ON = 0x20;
        public const int RS_I2C_RING_OFF = 0x00;
        public const int RS_I2C_RING_ON = 0x40;
        public const int RS_I2C_EN_OFF = 0x00;
        public const int RS_I2C_EN_ON = 0x80;

        // SPI Master, SPI Slave ドライバ向け

        // SPI用定義
        public const int RS_SPI_MODE0 = 0x01;
        /// <summary>
        /// The mode numbers do not map to their values in order: bit 1 equals the mode's high bit
        /// and bit 0 is the inverse of its low bit, so mode 0 is 0x01, mode 1 is 0x00, mode 2 is
        /// 0x03 and mode 3 is 0x02; use the named constants, not the mode number.
        /// </summary>
        public const int RS_SPI_MODE1 = 0x00;
        public const int RS_SPI_MODE2 = 0x03;
        public const int RS_SPI_MODE3 = 0x02;
        /// <summary>
        /// Bit order is bit 2 and select polarity is bit 4; the MSB/LSB and LOW/HIGH names for SSA
        /// are aliases of the same 0x00 and 0x10 values.
        /// </summary>
        public const int RS_SPI_FB_MSB = 0x00;
        public const int RS_SPI_FB_LSB = 0x04;
        public const int RS_SPI_SSA_MSB = 0x00;
        public const int RS_SPI_SSA_LSB = 0x10;
        public const int RS_SPI_SSA_LOW = 0x00;
        public const int RS_SPI_SSA_HIGH = 0x10;
        /// <summary>
        /// The sense is inverted: RS_SPI_SSDIS_ON is the cleared bit, and RS_SPI_SSDIS_OFF sets
        /// 0x20.
        /// </summary>
        public const int RS_SPI_SSDIS_ON = 0x00;
        public const int RS_SPI_SSDIS_OFF = 0x20;

        // SPI Master ドライバ向け

        // SPI Master機能向け定義
        public const int RS_SPITRANSFER_MULTI_SINGLE = 0x00;
        /// <summary>
        /// The multi-IO width is a counted field (0–3) in bits 0–1, read mode is bit 4, select bit
        /// 5 and register source bit 7, so they combine without overlap, e.g. DUAL | READ_ONLY |
        /// SS_ON = 0x31.
        /// </summary>
        public const int RS_SPITRANSFER_MULTI_DUAL = 0x01;
        public const int RS_SPITRANSFER_MULTI_QUAD = 0x02;
        public const int RS_SPITRANSFER_MULTI_DISABLE = 0x03;
        public const int RS_SPITRANSFER_READ_RESPONSE = 0x00;
        public const int RS_SPITRANSFER_READ_ONLY = 0x10;
        public const int RS_SPITRANSFER_SS_OFF = 0x00;
        public const int RS_SPITRANSFER_SS_ON = 0x20;
        public const int RS_SPITRANSFER_REG_LITERAL = 0x00;
        public const int RS_SPITRANSFER_REG_REGISTER = 0x80;

        // SPI Slave ドライバ向け

        // SPI Slave機能向け定義
        public const int RS_SPISLAVE_SUBADRS_SIZE_0 = 0x00;
        /// <summary>
        /// Sizes are the plain byte count in bits 0–2, so size 4 is 0x04, half the matching I2C
        /// slave value.
        /// </summary>
        public const int RS_SPISLAVE_SUBADRS_SIZE_1 = 0x01;
        public const int RS_SPISLAVE_SUBADRS_SIZE_2 = 0x02;
        public const int RS_SPISLAVE_SUBADRS_SIZE_3 = 0x03;
        public const int RS_SPISLAVE_SUBADRS_SIZE_4 = 0x04;
        /// <summary>
        /// The modes follow the same permutation as the master RS_SPI_MODE* values, shifted left
        /// four bits: 0x01 becomes 0x10, 0x00 stays 0x00, 0x03 becomes 0x30 and 0x02 becomes 0x20.
        /// </summary>
        public const int RS_SPISLAVE_MODE0 = 0x10;
        public const int RS_SPISLAVE_MODE1 = 0x00;
        public const int RS_SPISLAVE_MODE2 = 0x30;
        public const int RS_SPISLAVE_MODE3 = 0x20;
        /// <summary>
        /// Several groups reuse bits 6 and 7: FB_LSB, DUAL and RING_ON are all 0x40, while QUAD,
        /// SSA_ON, SSA_HIGH, WPEN_ON and EN_ON are all 0x80, so each value has to be read against
        /// its own group.
        /// </summary>
        public const int RS_SPISLAVE_FB_MSB = 0x00;
        public const int RS_SPISLAVE_FB_LSB = 0x40;
        /// <summary>
        /// The I/O width is a two-bit field in bits 6–7 where SINGLE2 (0xC0) equals DUAL | QUAD, so
        /// test it as (v &amp; 0xC0) == RS_SPISLAVE_QUAD rather than checking one bit.
        /// </summary>
        public const int RS_SPISLAVE_SINGLE = 0x00;
        public const int RS_SPISLAVE_DUAL = 0x40;
        public const int RS_SPISLAVE_QUAD = 0x80;
        public const int RS_SPISLAVE_SINGLE2 = 0xC0;
        public const int RS_SPISLAVE_SSA_OFF = 0x00;
        public const int RS_SPISLAVE_SSA_ON = 0x80;
        public const int RS_SPISLAVE_SSA_LOW = 0x00;
        public const int RS_SPISLAVE_SSA_HIGH = 0x80;
        public const int RS_SPISLAVE_WIP_OFF = 0x00;
        public const int RS_SPISLAVE_WIP_ON = 0x01;
        public const int RS_SPISLAVE_WEL_OFF = 0x00;
        public const int RS_SPISLAVE_WEL_ON = 0x02;
        public const int RS_SPISLAVE_ST_OFF = 0x00;
        public const int RS_SPISLAVE_ST_ON = 0x04;
        public const int RS_SPISLAVE_WPEN_OFF = 0x00;
        public const int RS_SPISLAVE_WPEN_ON = 0x80;
        /// <summary>
        /// RINGP 0x20, RING 0x40 and EN 0x80 use the same bits as the I2C slave RINGP, RING and EN
        /// flags.
        /// </summary>
        public const int RS_SPISLAVE_RING_OFF = 0x00;
        public const int RS_SPISLAVE_RING_ON = 0x40;
        public const int RS_SPISLAVE_RINGP_OFF = 0x00;
        public const int RS_SPISLAVE_RINGP_ON = 0x20;
        public const int RS_SPISLAVE_EN_OFF = 0x00;
        public const int RS_SPISLAVE_EN_ON = 0x80;

        // レジスタの接続先指定定義
        public const int RS_REG_TX_DIO = 0x00;
        /// <summary>
        /// Two 0–3 groups share these values: the source selection DIO, READ, LITERAL and
        /// DISABLE/REGISTER (both 0x03), and the level pattern LOW, HIGH, LOWHIGH and HIGHLOW; a
        /// value is only meaningful against the group it came from.
        /// </summary>
        public const int RS_REG_TX_READ = 0x01;
        public const int RS_REG_TX_LITERAL = 0x02;
        public const int RS_REG_TX_DISABLE = 0x03;
        public const int RS_REG_TX_REGISTER = 0x03;
        public const int RS_REG_TX_LOW = 0x00;
        public const int RS_REG_TX_HIGH = 0x01;
        public const int RS_REG_TX_LOWHIGH = 0x02;
        public const int RS_REG_TX_HIGHLOW = 0x03;

        // DLLエラー値定義
        public const int RS_SUCCESS = 0;
        /// <summary>
        /// Zero is success and every error code defined here is negative, -1 to -8, so ret &lt; 0
        /// and ret != RS_SUCCESS give the same answer for these codes.
        /// </summary>
        public const int RS_OTHER_ERROR = -1;
        public const int RS_INIT_ERROR = -2;
        public const int RS_CONTROL_ERROR = -3;
        public const int RS_WRITE_ERROR = -4;
        public const int RS_READ_ERROR = -5;
        public const int RS_INT_ERROR = -6;
        public const int RS_OUT_OF_RANGE = -7;
        public const int RS_TIMEOUT_ERROR = -8;

        //*********************************************************************************
        // ベースドライバ関数

        // コントロール転送
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int RsControlTransfer(byte UnitID, byte bRequestType, byte bRequest, ushort wValue, ushort wIndex, ushort DataLength, byte* pData);

        // バルク転送
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int RsBulkTransfer(byte UnitID, byte* pSendData, uint SendLength, byte* pRecvData, uint RecvLength);

        //  デバイスドライバ初期化
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static extern int usb61mk2_init(uint hwnd);

        // 割込み機構開始
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static extern int usb61mk2_start_interrupt(byte UnitID);

        // 割込み機構停止
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static extern int usb61mk2_stop_interrupt(byte UnitID);

        // USB61MK2 リセット
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static extern int usb61mk2_reset(byte UnitID);

        // ファームウェアバージョン取得
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_get_fw_version(byte UnitID, byte* pFWMajorVer, byte* pFWMinorVer, byte* pFPGAMajorVer, byte* pFPGAMinorVer);

        // LED制御
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static extern int usb61mk2_led_control(byte UnitID, uint fLedState);

        // 電源制御
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static extern int usb61mk2_power_control(byte UnitID, uint fPowerState);

        // デバイスモード変更 (0:SPI系, 1:I2C系)
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static extern int usb61mk2_mode_change(byte UnitID, uint fDeviceMode);

        // USB61MK2の通信速度制御パラメータ設定
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static extern int usb61mk2_set_interval(byte UnitID, ushort IntervalCnt);

        // USB61MK2の回路・通信速度取得
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static extern unsafe int usb61mk2_get_hw_info(byte UnitID, DLL.RS_HARDWARE_INFO* pHardwareInfo);

        // DIO初期設定
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static extern int usb61mk2_set_dio_mode(byte UnitID, byte bDir, byte bInt, byte bPol, byte bTrg);

        // DIOピン入出力方向取得
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_get_dio_mode(byte UnitID, byte* pDir, byte* pInt, byte* pPol, byte* pTrg);

        // DIO出力
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static extern int usb61mk2_set_dio(byte UnitID, byte bData);

        // DIO入力
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_get_dio(byte UnitID, byte* pData);

        // DIOチャタリング防止時間設定
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static extern int usb61mk2_set_dio_chattering(byte UnitID, short wTime);

        // DIOチャタリング防止時間取得
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_get_dio_chattering(byte UnitID, short* pTime);

        // I2C系関数

        // I2CプルアップON/OFF
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static extern int usb61mk2_i2c_pullup(byte UnitID, byte fI2cPullup);

        // I2Cバスリセット
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static extern int usb61mk2_i2c_bus_reset(byte UnitID);

        // I2Cクロック周波数設定
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static extern int usb61mk2_i2c_set_freq(byte UnitID, int dwI2cFreq);

        // I2C周波数取得
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_i2c_get_freq_ex(byte UnitID, int* pI2cFreq, int* pI2cApproFreq);

        // I2C通信 Master & Single
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_i2c_read_master(byte UnitID, DLL.RS_I2C_MASTER_INFO* pI2CMasterInfo);
        /// <summary>
        /// Same parameter block as usb61mk2_i2c_read_master. The entry point is taken from the
        /// method name, so it has to match the export exactly. The struct and the buffer behind its
        /// pDataBuf must stay at fixed addresses for the whole call, which taking the address of a
        /// local or using fixed guarantees.
        /// </summary>
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_i2c_write_master(byte UnitID, DLL.RS_I2C_MASTER_INFO* pI2CMasterInfo);

        // I2Cマスタ系関数

        // I2C通信 Master & Send, Ack, Read_Master
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_i2c_read_master_ex(byte UnitID, DLL.RS_I2C_MASTER_INFO* pI2CWriteInfo, DLL.RS_I2C_MASTER_INFO* pI2CReadInfo);

        // send
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_i2c_send(byte UnitID, DLL.RS_I2C_SEND_INFO* pI2CSendInfo);

        // スレーブタイム初期化
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static extern int usb61mk2_i2c_reset_device(byte UnitID, byte mode);

        // acknowledge
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_i2c_acknowledge(byte UnitID, DLL.RS_I2C_ACKNOWLEDGE_INFO* pI2CAcknowledgeInfo);

        // Master acknowledge
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_i2c_master_acknowledge(byte UnitID, DLL.RS_I2C_ACKNOWLEDGE_INFO* pI2CAcknowledgeInfo);

        // I2Cスレーブ系関数

        // I2Cスレーブ機能開始
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static extern int usb61mk2_i2c_slave_start(byte UnitID);

        // I2Cスレーブ機能中断
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static extern int usb61mk2_i2c_slave_end(byte UnitID);

        // I2Cスレーブデータ読み出し
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static extern int usb61mk2_i2c_read_slave_data(byte UnitID, byte Channel, ushort Offset, ushort DataLength, ref byte pData);

        // I2Cスレーブデータ書き込み
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static extern int usb61mk2_i2c_write_slave_data(byte UnitID, byte Channel, ushort Offset, ushort DataLength, byte[] pData);

        // I2Cスレーブ設定取得
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_i2c_read_slave_config(byte UnitID, byte Channel, DLL.RS_I2C_SLAVE_INFO* pI2CSlaveInfo);

        // I2Cスレーブ設定書き込み
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_i2c_write_slave_config(byte UnitID, byte Channel, DLL.RS_I2C_SLAVE_INFO* pI2CSlaveInfo);

        // I2Cマスタ設定取得
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_i2c_read_master_config(byte UnitID, DLL.RS_I2C_MASTER_INFO* pI2CMasterInfo);

        // I2Cマスタ設定書き込み
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_i2c_write_master_config(byte UnitID, byte fDevAdrs, byte fAdrs10, byte fSpeed, DLL.RS_I2C_MASTER_INFO* pI2CMasterInfo);

        // I2Cマスタデータ読み出し
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_i2c_read_master_data(byte UnitID, DLL.RS_I2C_MASTER_INFO* pI2CMasterInfo);

        // I2Cマスタデータ書き込み
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_i2c_write_master_data(byte UnitID, DLL.RS_I2C_MASTER_INFO* pI2CMasterInfo);

        // SPI系関数

        // SPIスレーブステータス読み出し
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_spi_read_slave_status(byte UnitID, byte* pInst0, byte* pReg0, byte* pInst1, byte* pReg1);

        // SPIスレーブステータス書き込み
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static extern int usb61mk2_spi_write_slave_status(byte UnitID, byte Enable0, byte Reg0, byte Enable1, byte Reg1);

        // SPIクロック周波数設定
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static extern unsafe int usb61mk2_spi_set_freq(byte UnitID, DLL.RS_SPI_INFO* pSPIInfo);

        // SPIクロック周波数取得
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_spi_get_freq(byte UnitID, DLL.RS_SPI_INFO* pSPIInfo);

        // SPIクロック周波数取得
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_spi_get_freq_ex(byte UnitID, int* pSpiFreq, int* pSpiApproFreq);

        // SPIマスタ系関数

        // SPIマスタ送受信
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_spi_transmit_master(byte UnitID, DLL.RS_SPI_TRANSFER_INFO* pSPITransferInfo);

        // SPIマスタ設定取得
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_spi_read_master_config(byte UnitID, DLL.RS_SPI_TRANSFER_INFO* pSPITransferInfo);

        // SPIマスタ設定書き込み
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_spi_write_master_config(byte UnitID, byte fMulti, byte fTransbit, DLL.RS_SPI_TRANSFER_INFO* pSPITransferInfo);

        // SPIスレーブ系関数

        // SPIスレーブ送受信
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_spi_transmit(byte UnitID, DLL.RS_SPI_TRANSFER_INFO* pSPITransferInfo);

        // spi 送受信高速化関数
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_spi_transmit_master_fast(byte UnitID, DLL.RS_SPI_TRANSFER_INFO* pWRENInfo, DLL.RS_SPI_TRANSFER_INFO* pSPITransferInfo, byte RDSR,byte bit, byte Value, uint dwTime);

        // spi 送受信高速化(クワッド)
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_spi_transmit_master_quad_fast(byte UnitID, DLL.RS_SPI_TRANSFER_INFO* pWRENInfo, DLL.RS_SPI_TRANSFER_INFO* pSPITransferInfo, byte RDSR, byte bit, byte Value, uint dwTime);

        // SPIスレーブ機能開始
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static extern int usb61mk2_spi_slave_start(byte UnitID);

        // SPIスレーブ機能中断
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static extern int usb61mk2_spi_slave_end(byte UnitID);

        // SPIスレーブデータ読み出し
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static extern int usb61mk2_spi_read_slave_data(byte UnitID, byte Channel, ushort Offset, ushort DataLength, ref byte pData);

        // SPIスレーブデータ書き込み
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static extern int usb61mk2_spi_write_slave_data(byte UnitID, byte Channel, ushort Offset, ushort DataLength, byte[] pData);

        // SPIスレーブ機能設定取得
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_spi_read_slave_config(byte UnitID, byte Channel, DLL.RS_SPI_SLAVE_INFO* pSPISlaveInfo);

        // SPIスレーブ機能設定書き込み
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_spi_write_slave_config(byte UnitID, byte Channel, DLL.RS_SPI_SLAVE_INFO* pSPISlaveInfo);

        // SPIスレーブセレクト指定取得
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_spi_get_slave_select(byte UnitID, byte* pMode, byte* pState);

        // SPIスレーブセレクト指定
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static extern int usb61mk2_spi_set_slave_select(byte UnitID, byte bMode, byte bSelect);

        // レジスタ書き込み
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_set_reg(byte UnitID, DLL.RS_REG_INFO* pRegInfo);

        // レジスタ読み出し
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_get_reg(byte UnitID, DLL.RS_REG_INFO* pRegInfo);

        // xμsec待機
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static extern int usb61mk2_wait_process(byte UnitID, ushort wTime);

        // 割込み発生待ち
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static extern int usb61mk2_wait_interrupt(byte UnitID, DLL.RS_INTERRUPT_INFO IntInfo);

        // ステータス値一致待ち
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static extern int usb61mk2_wait_readstatus(byte UnitID, byte RDSR, byte bit, byte Value, uint dwTime);

        // CPUリセット制御（リセット時間指定） 
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static extern int usb61mk2_reset_code(byte UnitID, uint WaitTime);

        // CPUリセット制御（ラッチ値のみ書き込み）
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_execute_code(byte UnitID, byte* pData);

        // CPUリセット状態確認
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_get_reset_status(byte UnitID, byte* pStatus);

        // ANシグナル選択
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static extern int usb61mk2_set_mode(byte UnitID, byte fmode);

        // デバイス状態確認
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_get_state_device(byte UnitID, byte* pData);

        // データバッファサイズ確認
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_get_buffer_size(byte UnitID, byte* pData);

        // レジスタ数確認
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_get_regist_value(byte UnitID, byte* pData);

        // ハードウェア状態確認
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_get_state_hw(byte UnitID, byte* pData);

        // ファームウェアバージョン確認
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_get_version_fw(byte UnitID, byte* pData);

        // オーバーティック状態確認
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_get_over_tick(byte UnitID, byte* pData);

        // EEPROMメモリ読み出し
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_read_eeprom(byte UnitID, ushort Address, ushort DataLength, byte* pData);

        // EEPROMメモリ書き込み
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_write_eeprom(byte UnitID, ushort Address, ushort DataLength, byte* pData);

        // CPUメモリ読み出し
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_read_cpu_memory(byte UnitID, uint Address, ushort DataLength, byte* pData);

        // CPUメモリ書き込み
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_write_cpu_memory(byte UnitID, uint Address, ushort DataLength, byte* pData);

        // PLDメモリ読み出し
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_read_pld(byte UnitID, ushort Address, ushort DataLength, byte* pData);

        // PLDメモリ書き込み
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_write_pld(byte UnitID, ushort Address, ushort DataLength, byte* pData);

        // Serial 読み出し
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static unsafe extern int usb61mk2_get_serial(byte UnitID, ushort DataLength, byte* pData);

        // ファームアップグレード対応
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static extern int usb61mk2_lock(byte UnitID);

        // ファームアップグレード対応
        [System.Runtime.InteropServices.DllImport("REXUSB61MK2", SetLastError = true)]
        public static extern int usb61mk2_unlock(byte UnitID);

    }
}

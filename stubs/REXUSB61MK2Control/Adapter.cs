// Stand-in for the adapter itself, the device model behind the ActiveX control's stand-in: one
// adapter per process, unit ID 0, as shared/DESIGN.md describes. Its public members are the
// control's methods that the programs call, with the control's signatures.
namespace AxREXUSB61MK2Lib
{
    using System;
    using System.Collections.Generic;
    using System.Globalization;
    using System.IO;
    using System.Runtime.InteropServices;
    using static USB61MK2.DLL;

    internal sealed class Adapter
    {
        internal static readonly Adapter Instance = new Adapter();

        private const byte UnitID = 0;

        private readonly List<REXUSB61MK2Lib._DREXUSB61MK2Events> sinks = new List<REXUSB61MK2Lib._DREXUSB61MK2Events>();
        private int windowHandle;
        private int powerState;
        private byte dioDirection;
        private byte interruptPins;
        private byte trigger;
        private short chattering;
        private System.Windows.Forms.Timer interruptTimer;
        private byte lastLevels;
        private int deviceMode;
        private int interval;
        private byte i2cPullup;
        private int i2cFrequency;
        private int spiFrequency;

        // The I2C master bus's one target: an AT24C02B-like EEPROM at 50h, with its word address.
        private const ushort I2cEepromAddress = 0x50;
        private readonly byte[] i2cEeprom = Filled(256, 0xFF);
        private byte i2cWordAddress;

        // The SPI master bus's one target: an AT25080A-like EEPROM with its write-enable latch.
        private readonly byte[] spiEeprom = Filled(1024, 0xFF);
        private bool spiWriteEnabled;

        // The SPI slave emulation: channels 0 and 1, and the status register of each.
        private byte executionMode;
        private readonly SlaveChannel[] spiSlave = { new SlaveChannel(typeof(RS_SPI_SLAVE_INFO)), new SlaveChannel(typeof(RS_SPI_SLAVE_INFO)) };
        private readonly byte[] spiSlaveStatus = new byte[2];
        private bool spiSlaveRunning;

        // The I2C slave emulation: channels 0 and 1.
        private readonly SlaveChannel[] i2cSlave = { new SlaveChannel(typeof(RS_I2C_SLAVE_INFO)), new SlaveChannel(typeof(RS_I2C_SLAVE_INFO)) };
        private bool i2cSlaveRunning;

        /// <summary>
        /// One slave channel: its config image, kept as written, and its 64 KiB data memory.
        /// </summary>
        private sealed class SlaveChannel
        {
            internal readonly byte[] Config;
            internal readonly byte[] Memory = new byte[0x10000];

            internal SlaveChannel(Type info)
            {
                this.Config = new byte[Marshal.SizeOf(info)];
            }
        }

        private Adapter()
        {
        }

        internal void Advise(REXUSB61MK2Lib._DREXUSB61MK2Events sink)
        {
            this.sinks.Add(sink);
        }

        internal void Unadvise(REXUSB61MK2Lib._DREXUSB61MK2Events sink)
        {
            this.sinks.Remove(sink);
        }

        private static byte[] Filled(int length, byte value)
        {
            byte[] bytes = new byte[length];
            for (int i = 0; i < length; i++)
            {
                bytes[i] = value;
            }
            return bytes;
        }

        /// <summary>
        /// Reads a struct image that arrives as a byte array boxed in object.
        /// </summary>
        private static T Image<T>(object image)
        {
            GCHandle pinned = GCHandle.Alloc((byte[])image, GCHandleType.Pinned);
            try
            {
                return (T)Marshal.PtrToStructure(pinned.AddrOfPinnedObject(), typeof(T));
            }
            finally
            {
                pinned.Free();
            }
        }

        private static byte[] Received(IntPtr buffer, uint length)
        {
            byte[] bytes = new byte[length];
            Marshal.Copy(buffer, bytes, 0, (int)length);
            return bytes;
        }

        /// <summary>
        /// The input pins' levels, from the file named by REXUSB61MK2_DIO (one hex byte); all low
        /// without it.
        /// </summary>
        private static byte InputLevels()
        {
            string path = Environment.GetEnvironmentVariable("REXUSB61MK2_DIO");
            int levels;
            if (string.IsNullOrEmpty(path) || !File.Exists(path)
                || !int.TryParse(File.ReadAllText(path).Trim(), NumberStyles.HexNumber, CultureInfo.InvariantCulture, out levels))
            {
                return 0;
            }
            return (byte)levels;
        }

        public int Usb61mk2Init(int hwnd)
        {
            this.windowHandle = hwnd;
            return RS_SUCCESS;
        }

        public int Usb61mk2PowerControl(byte unitID, int fPowerState)
        {
            if (unitID != UnitID)
            {
                return RS_CONTROL_ERROR;
            }
            this.powerState = fPowerState;
            return RS_SUCCESS;
        }

        public int Usb61mk2SetDioMode(byte unitID, byte bDir, byte bInt, byte bPol, byte bTrg)
        {
            if (unitID != UnitID)
            {
                return RS_CONTROL_ERROR;
            }
            this.dioDirection = bDir;
            this.interruptPins = bInt;
            this.trigger = bTrg;
            return RS_SUCCESS;
        }

        public int Usb61mk2GetDio(byte unitID, ref byte pData)
        {
            if (unitID != UnitID)
            {
                return RS_CONTROL_ERROR;
            }
            // Output pins read their latch, which no program sets through the control: low.
            pData = (byte)(InputLevels() & ~this.dioDirection);
            return RS_SUCCESS;
        }

        public int Usb61mk2SetDioChattering(byte unitID, short wTime)
        {
            if (unitID != UnitID)
            {
                return RS_CONTROL_ERROR;
            }
            this.chattering = wTime;
            return RS_SUCCESS;
        }

        public int Usb61mk2GetDioChattering(byte unitID, ref short pTime)
        {
            if (unitID != UnitID)
            {
                return RS_CONTROL_ERROR;
            }
            pTime = this.chattering;
            return RS_SUCCESS;
        }

        /// <summary>
        /// Polls the input levels on the calling (UI) thread every max(chattering, 50) ms and
        /// raises OnEventMsg while the trigger holds on one of the interrupt pins.
        /// </summary>
        public int Usb61mk2StartInterrupt(byte unitID)
        {
            if (unitID != UnitID)
            {
                return RS_CONTROL_ERROR;
            }
            this.Usb61mk2StopInterrupt(unitID);
            this.lastLevels = InputLevels();
            this.interruptTimer = new System.Windows.Forms.Timer { Interval = Math.Max((int)this.chattering, 50) };
            this.interruptTimer.Tick += (sender, e) => this.PollInterrupt();
            this.interruptTimer.Start();
            return RS_SUCCESS;
        }

        public int Usb61mk2StopInterrupt(byte unitID)
        {
            if (unitID != UnitID)
            {
                return RS_CONTROL_ERROR;
            }
            if (this.interruptTimer != null)
            {
                this.interruptTimer.Dispose();
                this.interruptTimer = null;
            }
            return RS_SUCCESS;
        }

        public int Usb61mk2ModeChange(byte unitID, int fDeviceMode)
        {
            if (unitID != UnitID)
            {
                return RS_CONTROL_ERROR;
            }
            this.deviceMode = fDeviceMode;
            return RS_SUCCESS;
        }

        public int Usb61mk2SetInterval(byte unitID, int intervalCnt)
        {
            if (unitID != UnitID)
            {
                return RS_CONTROL_ERROR;
            }
            this.interval = intervalCnt;
            return RS_SUCCESS;
        }

        public int Usb61mk2I2cPullup(byte unitID, byte fI2cPullup)
        {
            if (unitID != UnitID)
            {
                return RS_CONTROL_ERROR;
            }
            this.i2cPullup = fI2cPullup;
            return RS_SUCCESS;
        }

        public int Usb61mk2I2cSetFreq(byte unitID, int dwI2cFreq)
        {
            if (unitID != UnitID)
            {
                return RS_CONTROL_ERROR;
            }
            this.i2cFrequency = dwI2cFreq;
            return RS_SUCCESS;
        }

        public int Usb61mk2I2cGetFreqEx(byte unitID, ref int pI2cFreq, ref int pI2cApproFreq)
        {
            if (unitID != UnitID)
            {
                return RS_CONTROL_ERROR;
            }
            pI2cFreq = pI2cApproFreq = this.i2cFrequency;
            return RS_SUCCESS;
        }

        public int Usb61mk2SpiSetFreq(byte unitID, object sPIInfo)
        {
            if (unitID != UnitID)
            {
                return RS_CONTROL_ERROR;
            }
            this.spiFrequency = Image<RS_SPI_INFO>(sPIInfo).dwSPIFreq;
            return RS_SUCCESS;
        }

        public int Usb61mk2SpiGetFreqEx(byte unitID, ref int pSpiFreq, ref int pSpiApproFreq)
        {
            if (unitID != UnitID)
            {
                return RS_CONTROL_ERROR;
            }
            pSpiFreq = pSpiApproFreq = this.spiFrequency;
            return RS_SUCCESS;
        }

        /// <summary>
        /// The first data byte sets the EEPROM's word address; the rest is stored from there.
        /// </summary>
        public int Usb61mk2I2cWriteMaster(byte unitID, object i2CMasterInfo)
        {
            if (unitID != UnitID)
            {
                return RS_CONTROL_ERROR;
            }
            RS_I2C_MASTER_INFO frame = Image<RS_I2C_MASTER_INFO>(i2CMasterInfo);
            if (frame.DeviceAddress != I2cEepromAddress)
            {
                return RS_WRITE_ERROR;
            }
            byte[] data = Received(frame.pDataBuf, frame.DataBytes);
            if (data.Length > 0)
            {
                this.i2cWordAddress = data[0];
            }
            for (int i = 1; i < data.Length; i++)
            {
                // The byte word address wraps from 255 to 0, so a long write carries on across the
                // whole 256 bytes, whereas an AT24C02B rolls a multi-byte write over within its
                // 8-byte page.
                this.i2cEeprom[this.i2cWordAddress++] = data[i];
            }
            return RS_SUCCESS;
        }

        /// <summary>
        /// The write frame's first byte sets the word address; the read frame's buffer receives
        /// its DataBytes bytes from there.
        /// </summary>
        public int Usb61mk2I2cReadMasterEx(byte unitID, object pI2CWriteInfo, ref object pI2CReadInfo)
        {
            if (unitID != UnitID)
            {
                return RS_CONTROL_ERROR;
            }
            RS_I2C_MASTER_INFO write = Image<RS_I2C_MASTER_INFO>(pI2CWriteInfo);
            RS_I2C_MASTER_INFO read = Image<RS_I2C_MASTER_INFO>(pI2CReadInfo);
            if (write.DeviceAddress != I2cEepromAddress || read.DeviceAddress != I2cEepromAddress)
            {
                return RS_READ_ERROR;
            }
            if (write.DataBytes > 0)
            {
                this.i2cWordAddress = Received(write.pDataBuf, 1)[0];
            }
            byte[] data = new byte[read.DataBytes];
            for (int i = 0; i < data.Length; i++)
            {
                data[i] = this.i2cEeprom[this.i2cWordAddress++];
            }
            Marshal.Copy(data, 0, read.pDataBuf, data.Length);
            return RS_SUCCESS;
        }

        /// <summary>
        /// One frame to the SPI EEPROM: opcode, two address bytes (big-endian), then data.
        /// </summary>
        public int Usb61mk2SpiTransmitMaster(byte unitID, ref object pSPITransferInfo)
        {
            if (unitID != UnitID)
            {
                return RS_CONTROL_ERROR;
            }
            RS_SPI_TRANSFER_INFO transfer = Image<RS_SPI_TRANSFER_INFO>(pSPITransferInfo);
            byte[] frame = Received(transfer.pWriteDataBuf, transfer.WriteBytes);
            if (frame.Length == 0)
            {
                return RS_SUCCESS;
            }
            int address = ((frame.Length > 1 ? frame[1] : 0) << 8) | (frame.Length > 2 ? frame[2] : 0);
            switch (frame[0])
            {
                case 0x06:
                    this.spiWriteEnabled = true;
                    break;
                case 0x02:
                    for (int i = 3; this.spiWriteEnabled && i < frame.Length; i++)
                    {
                        // Data wraps modulo the whole 1024 bytes, whereas an AT25080A rolls a
                        // write over within its 32-byte page.
                        this.spiEeprom[(address + i - 3) % this.spiEeprom.Length] = frame[i];
                    }
                    this.spiWriteEnabled = false;
                    break;
                case 0x03:
                    byte[] data = new byte[transfer.ReadBytes];
                    for (int i = 0; i < data.Length; i++)
                    {
                        data[i] = this.spiEeprom[(address + i) % this.spiEeprom.Length];
                    }
                    Marshal.Copy(data, 0, transfer.pReadDataBuf, data.Length);
                    // Any other opcode, such as a status read, does nothing here and leaves the
                    // read buffer as it was.
                    break;
            }
            return RS_SUCCESS;
        }

        public int Usb61mk2SetMode(byte unitID, byte fmode)
        {
            if (unitID != UnitID)
            {
                return RS_CONTROL_ERROR;
            }
            this.executionMode = fmode;
            return RS_SUCCESS;
        }

        public int Usb61mk2SpiSlaveStart(byte unitID)
        {
            if (unitID != UnitID)
            {
                return RS_CONTROL_ERROR;
            }
            this.spiSlaveRunning = true;
            return RS_SUCCESS;
        }

        public int Usb61mk2SpiSlaveEnd(byte unitID)
        {
            if (unitID != UnitID)
            {
                return RS_CONTROL_ERROR;
            }
            this.spiSlaveRunning = false;
            return RS_SUCCESS;
        }

        public int Usb61mk2SpiReadSlaveData(byte unitID, byte channel, int offset, int dataLength, ref object pData)
        {
            return ReadSlaveData(this.spiSlave, unitID, channel, offset, dataLength, ref pData);
        }

        public int Usb61mk2SpiWriteSlaveData(byte unitID, byte channel, int offset, int dataLength, object pData)
        {
            return WriteSlaveData(this.spiSlave, unitID, channel, offset, dataLength, pData);
        }

        public int Usb61mk2SpiReadSlaveConfig(byte unitID, byte channel, ref object pSPISlaveInfo)
        {
            return ReadSlaveConfig(this.spiSlave, unitID, channel, ref pSPISlaveInfo);
        }

        public int Usb61mk2SpiWriteSlaveConfig(byte unitID, byte channel, object sPISlaveInfo)
        {
            return WriteSlaveConfig(this.spiSlave, unitID, channel, sPISlaveInfo);
        }

        /// <summary>
        /// The instruction is 0 on both channels: no master has sent one.
        /// </summary>
        public int Usb61mk2SpiReadSlaveStatus(byte unitID, ref byte pInst0, ref byte pReg0, ref byte pInst1, ref byte pReg1)
        {
            if (unitID != UnitID)
            {
                return RS_CONTROL_ERROR;
            }
            pInst0 = pInst1 = 0;
            pReg0 = this.spiSlaveStatus[0];
            pReg1 = this.spiSlaveStatus[1];
            return RS_SUCCESS;
        }

        public int Usb61mk2SpiWriteSlaveStatus(byte unitID, byte enable0, byte reg0, byte enable1, byte reg1)
        {
            if (unitID != UnitID)
            {
                return RS_CONTROL_ERROR;
            }
            if (enable0 == 1)
            {
                this.spiSlaveStatus[0] = reg0;
            }
            if (enable1 == 1)
            {
                this.spiSlaveStatus[1] = reg1;
            }
            return RS_SUCCESS;
        }

        public int Usb61mk2I2cSlaveStart(byte unitID)
        {
            if (unitID != UnitID)
            {
                return RS_CONTROL_ERROR;
            }
            this.i2cSlaveRunning = true;
            return RS_SUCCESS;
        }

        public int Usb61mk2I2cSlaveEnd(byte unitID)
        {
            if (unitID != UnitID)
            {
                return RS_CONTROL_ERROR;
            }
            this.i2cSlaveRunning = false;
            return RS_SUCCESS;
        }

        public int Usb61mk2I2cReadSlaveData(byte unitID, byte channel, int offset, int dataLength, ref object pData)
        {
            return ReadSlaveData(this.i2cSlave, unitID, channel, offset, dataLength, ref pData);
        }

        public int Usb61mk2I2cWriteSlaveData(byte unitID, byte channel, int offset, int dataLength, object pData)
        {
            return WriteSlaveData(this.i2cSlave, unitID, channel, offset, dataLength, pData);
        }

        public int Usb61mk2I2cReadSlaveConfig(byte unitID, byte channel, ref object pI2CSlaveInfo)
        {
            return ReadSlaveConfig(this.i2cSlave, unitID, channel, ref pI2CSlaveInfo);
        }

        public int Usb61mk2I2cWriteSlaveConfig(byte unitID, byte channel, object i2CSlaveInfo)
        {
            return WriteSlaveConfig(this.i2cSlave, unitID, channel, i2CSlaveInfo);
        }

        /// <summary>
        /// Fills the array passed in from the channel's memory and hands it back.
        /// </summary>
        private static int ReadSlaveData(SlaveChannel[] channels, byte unitID, byte channel, int offset, int dataLength, ref object pData)
        {
            if (unitID != UnitID)
            {
                return RS_CONTROL_ERROR;
            }
            if (channel >= channels.Length || offset + dataLength > channels[channel].Memory.Length)
            {
                return RS_OUT_OF_RANGE;
            }
            byte[] data = (byte[])pData;
            Array.Copy(channels[channel].Memory, offset, data, 0, dataLength);
            pData = data;
            return RS_SUCCESS;
        }

        private static int WriteSlaveData(SlaveChannel[] channels, byte unitID, byte channel, int offset, int dataLength, object pData)
        {
            if (unitID != UnitID)
            {
                return RS_CONTROL_ERROR;
            }
            if (channel >= channels.Length || offset + dataLength > channels[channel].Memory.Length)
            {
                return RS_OUT_OF_RANGE;
            }
            Array.Copy((byte[])pData, 0, channels[channel].Memory, offset, dataLength);
            return RS_SUCCESS;
        }

        private static int ReadSlaveConfig(SlaveChannel[] channels, byte unitID, byte channel, ref object info)
        {
            if (unitID != UnitID)
            {
                return RS_CONTROL_ERROR;
            }
            if (channel >= channels.Length)
            {
                return RS_OUT_OF_RANGE;
            }
            byte[] image = (byte[])info;
            Array.Copy(channels[channel].Config, image, channels[channel].Config.Length);
            info = image;
            return RS_SUCCESS;
        }

        private static int WriteSlaveConfig(SlaveChannel[] channels, byte unitID, byte channel, object info)
        {
            if (unitID != UnitID)
            {
                return RS_CONTROL_ERROR;
            }
            if (channel >= channels.Length)
            {
                return RS_OUT_OF_RANGE;
            }
            Array.Copy((byte[])info, channels[channel].Config, channels[channel].Config.Length);
            return RS_SUCCESS;
        }

        private void PollInterrupt()
        {
            byte levels = InputLevels();
            int fired;
            switch (this.trigger)
            {
                case 0: fired = ~levels; break;
                case 1: fired = levels; break;
                case 2: fired = levels & ~this.lastLevels; break;
                default: fired = ~levels & this.lastLevels; break;
            }
            this.lastLevels = levels;
            if ((fired & this.interruptPins) == 0)
            {
                return;
            }
            foreach (REXUSB61MK2Lib._DREXUSB61MK2Events sink in this.sinks.ToArray())
            {
                sink.OnEventMsg(UnitID, RS_INT_DIO | levels);
            }
        }
    }
}

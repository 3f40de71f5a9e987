// Stand-in for the adapter itself, the device model behind the ActiveX control's stand-in: one
// adapter per process, unit ID 0, as shared/DESIGN.md describes. Its public members are the
// control's methods that the programs call, with the control's signatures.
namespace AxREXUSB61MK2Lib
{
    using System;
    using System.Collections.Generic;
    using System.Globalization;
    using System.IO;
    using static USB61MK2.DLL;

    public sealed class Adapter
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

/*
 * Exposes a creatable COM control to managed code. Each of its 85 extern methods is sent by the
 * runtime to the COM object registered under the class ID, in the order DispId 1 to 85. The COM
 * object holds all device state. The managed class has no fields and does no checks, so a call
 * carries only its arguments and hands back the object's int result. Usb61mk2Init takes a window
 * handle. Every other method takes a byte UnitID first, so one instance can address up to 256 unit
 * numbers (0 to 255). Results come back in three ways: through ref byte, short or int arguments,
 * through in/out VARIANTs, or as the OnEventMsg event.
 */
namespace REXUSB61MK2Lib
{
    /// <summary>
    /// ComImport together with the Guid means that `new REXUSB61MK2Class()` asks COM to create the
    /// object by this class ID, so creation fails unless the server is registered on the machine.
    /// The TypeLibType flags mark the class as creatable and as a control. ClassInterfaceType.None
    /// stops the runtime from inventing a class interface, so only the listed interfaces are
    /// exposed. The ComSourceInterfaces string lists event interface names separated by null
    /// characters, and the double null ends the list. That single name is what lets OnEventMsg
    /// connect to the object's events.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.GuidAttribute("6A1BB26D-6DB7-4C7C-BBF1-26DCA79A44B3")]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(global::System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate | global::System.Runtime.InteropServices.TypeLibTypeFlags.FControl)]
    [global::System.Runtime.InteropServices.ClassInterfaceAttribute(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
    [global::System.Runtime.InteropServices.ComSourceInterfacesAttribute("REXUSB61MK2Lib._DREXUSB61MK2Events\0\0")]
    public class REXUSB61MK2Class : _DREXUSB61MK2, REXUSB61MK2, _DREXUSB61MK2Events_Event
    {
        /// <summary>
        /// Takes the window handle as a 32-bit int and is the only method without a UnitID.
        /// PreserveSig, which every method here uses, hands the int result back as is instead of
        /// turning a failure code into an exception. Callers must therefore test each return value
        /// themselves. DispId 1 is the number the object is called by when it is used through
        /// IDispatch. Renumbering any DispId would send late-bound calls to a different method.
        /// Nothing on the managed side makes Init run before the other calls.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(1)]
        public virtual extern int Usb61mk2Init(int hwnd);

        /// <summary>
        /// Takes only the unit number. The managed class keeps no record of whether interrupts were
        /// started, so pairing this with Usb61mk2StopInterrupt on the same UnitID is left to the
        /// caller.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(2)]
        public virtual extern int Usb61mk2StartInterrupt(byte UnitID);

        /// <summary>
        /// Counterpart of Usb61mk2StartInterrupt under DispId 3. A call on a unit that was never
        /// started is still passed through, and only the returned int shows how the object handled
        /// it.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(3)]
        public virtual extern int Usb61mk2StopInterrupt(byte UnitID);

        /// <summary>
        /// Takes only the unit number and returns the object's status code. Because PreserveSig is
        /// set, a failed reset shows up only in that int and never as an exception.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(4)]
        public virtual extern int Usb61mk2Reset(byte UnitID);

        /// <summary>
        /// The four version bytes are passed by reference. The caller's current values go in, and
        /// whatever the object writes comes back in the same variables. Each result is limited to 0
        /// to 255 by the byte type. If the call fails, the variables may still hold the caller's
        /// original values, so check the return before using them.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(5)]
        public virtual extern int Usb61mk2GetFwVersion(byte UnitID, ref byte pFWMajorVer, ref byte pFWMinorVer, ref byte pFPGAMajorVer, ref byte pFPGAMinorVer);

        /// <summary>
        /// The state flag is a full int, not a bool or a byte. Any 32-bit value reaches the object
        /// unchanged, because the managed side does no range check.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(6)]
        public virtual extern int Usb61mk2LedControl(byte UnitID, int fLedState);

        /// <summary>
        /// Like Usb61mk2LedControl, this passes a 32-bit int flag through unchanged. How values
        /// other than the expected states are treated is up to the COM object.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(7)]
        public virtual extern int Usb61mk2PowerControl(byte UnitID, int fPowerState);

        /// <summary>
        /// Takes the mode as an int, unlike Usb61mk2SetMode (DispId 58), which takes a byte. The
        /// two are separate dispatch entries and must not be swapped.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(8)]
        public virtual extern int Usb61mk2ModeChange(byte UnitID, int fDeviceMode);

        /// <summary>
        /// IntervalCnt is a signed int, so negative numbers reach the object unless the caller
        /// rules them out.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(9)]
        public virtual extern int Usb61mk2SetInterval(byte UnitID, int IntervalCnt);

        /// <summary>
        /// MarshalAs Struct on an object parameter marshals it as a VARIANT, and ref makes that
        /// VARIANT in/out. The object can hand back a value of a different type from the one passed
        /// in, so inspect the returned object's type before casting it. A null argument goes in as
        /// an empty VARIANT.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(10)]
        public virtual extern int Usb61mk2GetHwInfo(byte UnitID, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pHardwareInfo);

        /// <summary>
        /// Takes only UnitID. Like every method here, it reports the outcome only through its int
        /// result.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(11)]
        public virtual extern int Usb61mk2CmdEnd(byte UnitID);

        /// <summary>
        /// Shares its signature with Usb61mk2CmdEnd but has its own DispId (12). Calling either
        /// method by dispatch number depends on keeping 11 and 12 distinct.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(12)]
        public virtual extern int Usb61mk2CmdPause(byte UnitID);

        /// <summary>
        /// The four mode bytes are taken in the order Dir, Int, Pol, Trg. Usb61mk2GetDioMode
        /// returns the same four in the same positions, so values read back can be passed straight
        /// into this call.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(13)]
        public virtual extern int Usb61mk2SetDioMode(byte UnitID, byte bDir, byte bInt, byte bPol, byte bTrg);

        /// <summary>
        /// Reads back the four DIO mode bytes through ref variables, in the same order as
        /// Usb61mk2SetDioMode's arguments. The caller's values are overwritten only where the
        /// object writes them.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(14)]
        public virtual extern int Usb61mk2GetDioMode(byte UnitID, ref byte pDir, ref byte pInt, ref byte pPol, ref byte pTrg);

        /// <summary>
        /// Passes a single byte, so at most 8 bits of data travel per call.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(15)]
        public virtual extern int Usb61mk2SetDio(byte UnitID, byte bData);

        /// <summary>
        /// The read value comes back through the ref byte. Initialise it first if a failed call
        /// must be told apart from a real reading, because the variable is left as the caller set
        /// it unless the object writes it.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(16)]
        public virtual extern int Usb61mk2GetDio(byte UnitID, ref byte pData);

        /// <summary>
        /// The pull-up flag is typed as a byte here, while the LED, power and mode flags are ints.
        /// A caller holding an int must cast it, and values above 255 cannot be passed.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(17)]
        public virtual extern int Usb61mk2I2cPullup(byte UnitID, byte fI2cPullup);

        /// <summary>
        /// Takes only UnitID and reports success or failure solely through the returned int.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(18)]
        public virtual extern int Usb61mk2I2cBusReset(byte UnitID);

        /// <summary>
        /// The frequency is a signed int. Usb61mk2I2cGetFreqEx (DispId 78) returns two ints, the
        /// requested and an approximated frequency, so the value set here can be checked against
        /// what the object reports back.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(19)]
        public virtual extern int Usb61mk2I2cSetFreq(byte UnitID, int dwI2cFreq);

        /// <summary>
        /// The I2C master info is an in/out VARIANT. After the call, the object may have replaced
        /// it with a new value holding the read result, so read from the variable and not from any
        /// copy taken before the call.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(20)]
        public virtual extern int Usb61mk2I2cReadMaster(byte UnitID, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pI2CMasterInfo);

        /// <summary>
        /// Here the info is passed by value as a VARIANT, without ref. Anything the object changes
        /// in it does not come back to the caller, unlike in Usb61mk2I2cReadMaster.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(21)]
        public virtual extern int Usb61mk2I2cWriteMaster(byte UnitID, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object I2CMasterInfo);

        /// <summary>
        /// Pairs with Usb61mk2I2cSlaveEnd. The managed class keeps no flag for slave mode, so the
        /// caller tracks whether it is active.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(22)]
        public virtual extern int Usb61mk2I2cSlaveStart(byte UnitID);

        /// <summary>
        /// Stops slave operation started by Usb61mk2I2cSlaveStart (DispId 22). Only the returned
        /// int shows whether there was anything to stop.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(23)]
        public virtual extern int Usb61mk2I2cSlaveEnd(byte UnitID);

        /// <summary>
        /// Channel, Offset and DataLength are passed unchecked. The managed side does not compare
        /// DataLength with the size of the buffer in pData, so any mismatch is handled only by the
        /// object. The data comes back through the in/out VARIANT.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(24)]
        public virtual extern int Usb61mk2I2cReadSlaveData(byte UnitID, byte Channel, int Offset, int DataLength, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pData);

        /// <summary>
        /// Takes the same arguments as Usb61mk2I2cReadSlaveData, but pData is by value. The write
        /// data goes in, and nothing comes back through it.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(25)]
        public virtual extern int Usb61mk2I2cWriteSlaveData(byte UnitID, byte Channel, int Offset, int DataLength, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object pData);

        /// <summary>
        /// Frequency settings are passed as a by-value VARIANT rather than an int as in
        /// Usb61mk2I2cSetFreq, so the caller builds whatever object the server expects.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(26)]
        public virtual extern int Usb61mk2SpiSetFreq(byte UnitID, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object SPIInfo);

        /// <summary>
        /// Reads SPI settings through an in/out VARIANT. Usb61mk2SpiGetFreqEx (DispId 79) returns
        /// two plain ints instead.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(27)]
        public virtual extern int Usb61mk2SpiGetFreq(byte UnitID, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pSPIInfo);

        /// <summary>
        /// The transfer info is an in/out VARIANT, so one variable both carries the request in and
        /// receives the object's replacement value on return.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(28)]
        public virtual extern int Usb61mk2SpiTransmitMaster(byte UnitID, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pSPITransferInfo);

        /// <summary>
        /// Pairs with Usb61mk2SpiSlaveEnd. As with the I2C pair, the managed class tracks no slave
        /// state.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(29)]
        public virtual extern int Usb61mk2SpiSlaveStart(byte UnitID);

        /// <summary>
        /// Ends SPI slave operation for the given unit and returns the object's status code.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(30)]
        public virtual extern int Usb61mk2SpiSlaveEnd(byte UnitID);

        /// <summary>
        /// Mirrors Usb61mk2I2cReadSlaveData for SPI: Channel, Offset and DataLength pass unchecked,
        /// and the data returns through the in/out VARIANT.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(31)]
        public virtual extern int Usb61mk2SpiReadSlaveData(byte UnitID, byte Channel, int Offset, int DataLength, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pData);

        /// <summary>
        /// Write counterpart of Usb61mk2SpiReadSlaveData. The by-value pData sends data one way
        /// only.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(32)]
        public virtual extern int Usb61mk2SpiWriteSlaveData(byte UnitID, byte Channel, int Offset, int DataLength, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object pData);

        /// <summary>
        /// The register description goes in as a by-value VARIANT, so changes the object makes to
        /// it are not visible afterwards.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(33)]
        public virtual extern int Usb61mk2SetReg(byte UnitID, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object RegInfo);

        /// <summary>
        /// Returns register contents by replacing the in/out VARIANT. Pass a value that describes
        /// the request, and read the result from the same variable after the call.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(34)]
        public virtual extern int Usb61mk2GetReg(byte UnitID, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pRegInfo);

        /// <summary>
        /// wTime is a signed int passed through unchanged. Usb61mk2WaitInterrupt takes the same
        /// kind of value under its own DispId (36).
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(35)]
        public virtual extern int Usb61mk2WaitProcess(byte UnitID, int wTime);

        /// <summary>
        /// Like Usb61mk2WaitProcess, this takes a unit number and an int time, and reports the
        /// outcome only through the int result. The call blocks until the COM object returns.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(36)]
        public virtual extern int Usb61mk2WaitInterrupt(byte UnitID, int wTime);

        /// <summary>
        /// WaitTime is a signed int passed as is, and the managed side places no bound on it.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(37)]
        public virtual extern int Usb61mk2ResetCode(byte UnitID, int WaitTime);

        /// <summary>
        /// The code data is a by-value VARIANT, sent to the object without any data coming back
        /// through it.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(38)]
        public virtual extern int Usb61mk2ExecuteCode(byte UnitID, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object pData);

        /// <summary>
        /// DispIds 39 to 44 all share this shape: a UnitID and one in/out VARIANT. Results come
        /// back by the object replacing pData, so each call needs its own variable if the results
        /// are kept.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(39)]
        public virtual extern int Usb61mk2GetStateDevice(byte UnitID, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pData);

        /// <summary>
        /// Same shape as Usb61mk2GetStateDevice. Inspect the type of the returned pData before
        /// casting, because the VARIANT may come back holding a different type.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(40)]
        public virtual extern int Usb61mk2GetBufferSize(byte UnitID, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pData);

        /// <summary>
        /// Another UnitID plus in/out VARIANT query, under DispId 41.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(41)]
        public virtual extern int Usb61mk2GetRegistValue(byte UnitID, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pData);

        /// <summary>
        /// Same in/out VARIANT pattern as the calls around it, under DispId 42.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(42)]
        public virtual extern int Usb61mk2GetStateHw(byte UnitID, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pData);

        /// <summary>
        /// Returns data through an in/out VARIANT. Usb61mk2GetFwVersion (DispId 5) returns version
        /// parts through four ref bytes instead, and the two are separate entries.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(43)]
        public virtual extern int Usb61mk2GetVersionFw(byte UnitID, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pData);

        /// <summary>
        /// Last of the in/out VARIANT queries that take nothing but UnitID.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(44)]
        public virtual extern int Usb61mk2GetOverTick(byte UnitID, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pData);
        
        /// <summary>
        /// Address and DataLength are signed ints passed unchecked. The read data comes back by the
        /// object replacing the in/out pData. The EEPROM, CPU memory and PLD calls (DispIds 45 to
        /// 50) share this address, length and data layout.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(45)]
        public virtual extern int Usb61mk2ReadEeprom(byte UnitID, int Address, int DataLength, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pData);

        /// <summary>
        /// Same layout as Usb61mk2ReadEeprom, but pData is by value, so data only flows toward the
        /// object.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(46)]
        public virtual extern int Usb61mk2WriteEeprom(byte UnitID, int Address, int DataLength, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object pData);
        
        /// <summary>
        /// Read half of the CPU memory pair, with the same in/out pData and unchecked Address and
        /// DataLength as the EEPROM read.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(47)]
        public virtual extern int Usb61mk2ReadCpuMemory(byte UnitID, int Address, int DataLength, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pData);

        /// <summary>
        /// By-value counterpart of Usb61mk2ReadCpuMemory, so the object gets the data without
        /// returning it.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(48)]
        public virtual extern int Usb61mk2WriteCpuMemory(byte UnitID, int Address, int DataLength, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object pData);
        
        /// <summary>
        /// Read half of the PLD pair. The result comes back through the in/out VARIANT.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(49)]
        public virtual extern int Usb61mk2ReadPld(byte UnitID, int Address, int DataLength, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pData);

        /// <summary>
        /// Write half of the PLD pair, with pData by value.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(50)]
        public virtual extern int Usb61mk2WritePld(byte UnitID, int Address, int DataLength, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object pData);
        
        /// <summary>
        /// Takes control transfer fields, bRequestType and bRequest as bytes and wValue and wIndex
        /// as ints. These fields are 16 bits wide in the USB setup packet, but the managed
        /// signature accepts any int, for example 70000. Keeping them in 0 to 65535 is up to the
        /// caller. Data returns through the in/out pData.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(51)]
        public virtual extern int USB61mk2CtrlGetTransfer(byte UnitID, byte bRequestType, byte bRequest, int wValue, int wIndex, int DataLength, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pData);

        /// <summary>
        /// Same fields as USB61mk2CtrlGetTransfer, but pData is by value, so the outgoing data is
        /// not written back.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(52)]
        public virtual extern int USB61mk2CtrlSetTransfer(byte UnitID, byte bRequestType, byte bRequest, int wValue, int wIndex, int DataLength, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object pData);

        /// <summary>
        /// pSendData goes in by value and pRecvData is in/out. Each comes with its own int length,
        /// and the managed side does not check either length against the objects' actual sizes.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(53)]
        public virtual extern int USB61mk2BulkTransfer(byte UnitID, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object pSendData, int SendLength, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pRecvData, int RecvLength);

        /// <summary>
        /// The slave configuration for the given Channel comes back through the in/out VARIANT.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(54)]
        public virtual extern int Usb61mk2I2cReadSlaveConfig(byte UnitID, byte Channel, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pI2CSlaveInfo);
        
        /// <summary>
        /// Write counterpart of Usb61mk2I2cReadSlaveConfig, taking the configuration by value for
        /// one Channel.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(55)]
        public virtual extern int Usb61mk2I2cWriteSlaveConfig(byte UnitID, byte Channel, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object I2CSlaveInfo);

        /// <summary>
        /// SPI version of the slave configuration read, using the same Channel plus in/out VARIANT
        /// shape.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(56)]
        public virtual extern int Usb61mk2SpiReadSlaveConfig(byte UnitID, byte Channel, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pSPISlaveInfo);
        
        /// <summary>
        /// SPI slave configuration write, with the configuration passed one way as a by-value
        /// VARIANT.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(57)]
        public virtual extern int Usb61mk2SpiWriteSlaveConfig(byte UnitID, byte Channel, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object SPISlaveInfo);
        
        /// <summary>
        /// The mode is a byte here, while Usb61mk2ModeChange (DispId 8) takes an int. They are
        /// distinct dispatch entries.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(58)]
        public virtual extern int Usb61mk2SetMode(byte UnitID, byte fmode);
        
        /// <summary>
        /// RDSR, bit and Value are bytes, each 0 to 255, and dwTime is a signed int. The same four
        /// arguments, in the same order, end Usb61mk2SpiTransmitMasterFast and
        /// Usb61mk2SpiTransmitMasterQuadFast.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(59)]
        public virtual extern int Usb61mk2WaitReadStatus(byte UnitID, byte RDSR, byte bit, byte Value, int dwTime);
        
        /// <summary>
        /// WRENInfo is a by-value VARIANT, and pSPITransferInfo is in/out. The final four arguments
        /// match Usb61mk2WaitReadStatus, so values built for one call can be reused in the other.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(60)]
        public virtual extern int Usb61mk2SpiTransmitMasterFast(byte UnitID, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object WRENInfo, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pSPITransferInfo, byte RDSR, byte bit, byte Value, int dwTime);
        
        /// <summary>
        /// Has the same signature as Usb61mk2SpiTransmitMasterFast and differs only in DispId (61).
        /// Swapping the two numbers would silently call the other method.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(61)]
        public virtual extern int Usb61mk2SpiTransmitMasterQuadFast(byte UnitID, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object WRENInfo, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pSPITransferInfo, byte RDSR, byte bit, byte Value, int dwTime);
        
        /// <summary>
        /// The four bytes are ref, in the order Inst0, Reg0, Inst1, Reg1. Each returns 0 to 255, or
        /// keeps the caller's value if the object leaves it untouched.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(62)]
        public virtual extern int Usb61mk2SpiReadSlaveStatus(byte UnitID, ref byte pInst0, ref byte pReg0, ref byte pInst1, ref byte pReg1);

        /// <summary>
        /// The write side takes four plain bytes in the order Enable0, Reg0, Enable1, Reg1. The
        /// first and third positions differ in name from the Inst values read back by
        /// Usb61mk2SpiReadSlaveStatus.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(63)]
        public virtual extern int Usb61mk2SpiWriteSlaveStatus(byte UnitID, byte Enable0, byte Reg0, byte Enable1, byte Reg1);
        
        /// <summary>
        /// The send description is a by-value VARIANT, so the data goes one way.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(64)]
        public virtual extern int Usb61mk2I2cSend(byte UnitID, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object I2CSendInfo);

        /// <summary>
        /// The reset mode is a single byte, so 256 values are possible, and the managed side checks
        /// none of them.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(65)]
        public virtual extern int Usb61mk2I2cResetDevice(byte UnitID, byte mode);
        
        /// <summary>
        /// Acknowledge settings go in as a by-value VARIANT. Usb61mk2I2cMasterAcknowledge (DispId
        /// 71) takes the same kind of argument under its own number.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(66)]
        public virtual extern int Usb61mk2I2cAcknowledge(byte UnitID, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object I2CAcknowledgeInfo);
        
        /// <summary>
        /// The master configuration is read back through the in/out VARIANT.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(67)]
        public virtual extern int Usb61mk2I2cReadMasterConfig(byte UnitID, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pI2CMasterInfo);

        /// <summary>
        /// Three byte settings, fDevAdrs, fAdrs10 and fSpeed, come before the by-value
        /// configuration VARIANT. The read counterpart returns everything in one VARIANT, so the
        /// two are not shaped alike.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(68)]
        public virtual extern int Usb61mk2I2cWriteMasterConfig(byte UnitID, byte fDevAdrs, byte fAdrs10, byte fSpeed, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object I2CMasterInfo);
        
        /// <summary>
        /// Master data is read through the in/out VARIANT, separately from the configuration read
        /// under DispId 67.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(69)]
        public virtual extern int Usb61mk2I2cReadMasterData(byte UnitID, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pI2CMasterInfo);
        
        /// <summary>
        /// Master data goes out as a by-value VARIANT.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(70)]
        public virtual extern int Usb61mk2I2cWriteMasterData(byte UnitID, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object I2CMasterInfo);

        /// <summary>
        /// Same signature as Usb61mk2I2cAcknowledge, reached by DispId 71 instead of 66.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(71)]
        public virtual extern int Usb61mk2I2cMasterAcknowledge(byte UnitID, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object I2CAcknowledgeInfo);
        
        /// <summary>
        /// Mode and state come back through two ref bytes, in the same order as
        /// Usb61mk2SpiSetSlaveSelect's arguments.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(72)]
        public virtual extern int Usb61mk2SpiGetSlaveSelect(byte UnitID, ref byte pMode, ref byte pState);
        
        /// <summary>
        /// Takes mode and state as plain bytes, matching the order that Usb61mk2SpiGetSlaveSelect
        /// returns them in.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(73)]
        public virtual extern int Usb61mk2SpiSetSlaveSelect(byte UnitID, byte bMode, byte bState);

        /// <summary>
        /// The master configuration is returned by replacing the in/out VARIANT.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(74)]
        public virtual extern int Usb61mk2SpiReadMasterConfig(byte UnitID, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pSPITransferInfo);
        
        /// <summary>
        /// fMulti and fTransbit are bytes passed before the by-value configuration VARIANT.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(75)]
        public virtual extern int Usb61mk2SpiWriteMasterConfig(byte UnitID, byte fMulti, byte fTransbit, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object pSPITransferInfo);

        /// <summary>
        /// Transfer info is in/out, like Usb61mk2SpiTransmitMaster, but it goes through a separate
        /// DispId (76).
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(76)]
        public virtual extern int Usb61mk2SpiTransmit(byte UnitID, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pSPITransferInfo);

        /// <summary>
        /// The status byte comes back by reference. Check the return code before trusting it,
        /// because the variable keeps the caller's value unless the object writes it.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(77)]
        public virtual extern int Usb61mk2GetResetStatus(byte UnitID, ref byte pStatus);
        
        /// <summary>
        /// Two ref ints come back, the frequency and an approximated frequency, so a set value can
        /// be compared with what the object reports.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(78)]
        public virtual extern int Usb61mk2I2cGetFreqEx(byte UnitID, ref int pI2cFreq, ref int pI2cApproFreq);

        /// <summary>
        /// SPI version of Usb61mk2I2cGetFreqEx, with the same pair of ref ints in the same order.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(79)]
        public virtual extern int Usb61mk2SpiGetFreqEx(byte UnitID, ref int pSpiFreq, ref int pSpiApproFreq);
        
        /// <summary>
        /// wTime is a 16-bit short, so only values from -32768 to 32767 fit. For example, an int of
        /// 40000 cannot be passed without a cast, and an unchecked cast turns it into -25536.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(80)]
        public virtual extern int Usb61mk2SetDioChattering(byte UnitID, short wTime);

        /// <summary>
        /// Reads the chattering time back as a short by reference. The range matches
        /// Usb61mk2SetDioChattering, so a value read here can be passed straight back to it.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(81)]
        public virtual extern int Usb61mk2GetDioChattering(byte UnitID, ref short pTime);
        
        /// <summary>
        /// DataLength is passed unchecked next to the in/out VARIANT that receives the serial data.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(82)]
        public virtual extern int Usb61mk2GetSerial(byte UnitID, int DataLength, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pData);

        /// <summary>
        /// Pairs with Usb61mk2Unlock. The managed class keeps no lock count, so the caller must
        /// match each lock with an unlock on the same UnitID.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(83)]
        public virtual extern int Usb61mk2Lock(byte UnitID);
        
        /// <summary>
        /// Releases what Usb61mk2Lock took for the unit, with the outcome reported only through the
        /// int result.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(84)]
        public virtual extern int Usb61mk2Unlock(byte UnitID);

        /// <summary>
        /// Takes a by-value write description followed by an in/out read description. The object
        /// can return read results only through pI2CReadInfo.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall), global::System.Runtime.InteropServices.DispIdAttribute(85)]
        public virtual extern int Usb61mk2I2cReadMasterEx(byte UnitID, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object pI2CWriteInfo, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pI2CReadInfo);

        /// <summary>
        /// An extern event. Adding or removing a handler is routed by the runtime through
        /// _DREXUSB61MK2Events_Event to the COM object's connection point for the source interface
        /// named in ComSourceInterfaces.
        /// </summary>
        public virtual extern event _DREXUSB61MK2Events_OnEventMsgEventHandler OnEventMsg;
    }
}

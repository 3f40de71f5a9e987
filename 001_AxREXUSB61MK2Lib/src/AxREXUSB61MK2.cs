/*
 * Hosts a COM control, identified by the CLSID given both in the class attribute and to the base
 * constructor, as a Windows Forms control, so managed code can call the control's methods and
 * receive its OnEventMsg event. AxHost drives the lifecycle through the overrides at the end of
 * the class. AttachInterfaces stores the control's typed interface in ocx, CreateSink connects the
 * control's event interface to an event multicaster, and DetachSink breaks that connection. Each
 * public method first tests ocx and throws AxHost.InvalidActiveXStateException when it is null.
 * Otherwise it forwards its arguments unchanged and returns the control's int result untouched.
 * RaiseOnOnEventMsg is the internal entry point that re-raises an event to OnEventMsg subscribers.
 */
namespace AxREXUSB61MK2Lib {
    using System;
    using System.ComponentModel;
    using System.Windows.Forms;
    

    /// <summary>
    /// DefaultEvent makes the Forms designer pick OnEventMsg when it generates a handler for this
    /// control. ClsidAttribute repeats the CLSID that the constructor passes to AxHost, so the two
    /// strings must stay identical. DesignTimeVisible(true) lets the control show in designers.
    /// </summary>
    [DefaultEvent("OnEventMsg")]
    [AxHost.ClsidAttribute("{6a1bb26d-6db7-4c7c-bbf1-26dca79a44b3}")]
    [DesignTimeVisibleAttribute(true)]
    public class AxREXUSB61MK2 : AxHost {
        
        /// <summary>
        /// Typed interface to the live COM control. It stays null until AttachInterfaces casts
        /// GetOcx() successfully. Every wrapper below tests it before calling through, so an attach
        /// that failed or has not yet run surfaces as InvalidActiveXStateException rather than as a
        /// NullReferenceException.
        /// </summary>
        private REXUSB61MK2Lib._DREXUSB61MK2 ocx;
        
        /// <summary>
        /// Receives the control's events. CreateSink builds it with a reference back to this host
        /// and hands it to the ConnectionPointCookie as the sink object, so it must exist before
        /// the cookie is created.
        /// </summary>
        private AxREXUSB61MK2EventMulticaster eventMulticaster;
        
        /// <summary>
        /// Live link between the control's connection point for _DREXUSB61MK2Events and
        /// eventMulticaster, broken again by DetachSink. It stays null if CreateSink threw before
        /// the cookie was assigned.
        /// </summary>
        private ConnectionPointCookie cookie;
        
        /// <summary>
        /// AxHost uses this CLSID string to create the COM object. All other setup is left to the
        /// AxHost overrides at the end of the class, so the constructor does nothing else.
        /// </summary>
        public AxREXUSB61MK2() : 
                base("6a1bb26d-6db7-4c7c-bbf1-26dca79a44b3") {
        }
        
        /// <summary>
        /// Subscribers receive exactly the sender and argument object that RaiseOnOnEventMsg is
        /// given. While nobody is subscribed, the field is null and RaiseOnOnEventMsg skips the
        /// call.
        /// </summary>
        public event _DREXUSB61MK2Events_OnEventMsgEventHandler OnEventMsg;
        
        /// <summary>
        /// hwnd reaches the control as a 32-bit int, so any handle must be converted by the caller
        /// before this call. The int the control returns is handed back as is; this wrapper
        /// attaches no meaning to any value of it.
        /// </summary>
        public virtual int Usb61mk2Init(int hwnd) {
            // This guard appears in every wrapper. ocx is null before AttachInterfaces has run or
            // when its cast threw. The exception carries the member name, here "Usb61mk2Init", and
            // the kind MethodInvoke, so the stack shows which call was made too early.
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2Init", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2Init(hwnd);
        }
        
        /// <summary>
        /// unitID is a byte, so only 0 to 255 can reach the control. An int must be cast first, and
        /// an unchecked cast of 256 yields 0, which is what the control then receives, with no
        /// error raised here.
        /// </summary>
        public virtual int Usb61mk2StartInterrupt(byte unitID) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2StartInterrupt", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2StartInterrupt(unitID);
        }
        
        /// <summary>
        /// All wrappers are virtual, so a derived host can override one to add checks or logging.
        /// The base behaviour stays the same: the null test, then a direct forward.
        /// </summary>
        public virtual int Usb61mk2StopInterrupt(byte unitID) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2StopInterrupt", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2StopInterrupt(unitID);
        }
        
        /// <summary>
        /// No state is kept in this class, so nothing is cleared or reset on the managed side.
        /// Whatever the call changes happens only inside the control.
        /// </summary>
        public virtual int Usb61mk2Reset(byte unitID) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2Reset", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2Reset(unitID);
        }
        
        /// <summary>
        /// All four version bytes are ref, so C# requires the caller to assign them before the
        /// call. Their values after return are whatever the control left in them, and the wrapper
        /// does not look at the returned int before handing them back.
        /// </summary>
        public virtual int Usb61mk2GetFwVersion(byte unitID, ref byte pFWMajorVer, ref byte pFWMinorVer, ref byte pFPGAMajorVer, ref byte pFPGAMinorVer) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2GetFwVersion", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2GetFwVersion(unitID, ref pFWMajorVer, ref pFWMinorVer, ref pFPGAMajorVer, ref pFPGAMinorVer);
        }
        
        /// <summary>
        /// fLedState is an int rather than a bool, so any int value passes through. No range check
        /// happens here; validation, if any, is the control's.
        /// </summary>
        public virtual int Usb61mk2LedControl(byte unitID, int fLedState) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2LedControl", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2LedControl(unitID, fLedState);
        }
        
        /// <summary>
        /// Same pattern as Usb61mk2LedControl: fPowerState is an int forwarded without checks.
        /// </summary>
        public virtual int Usb61mk2PowerControl(byte unitID, int fPowerState) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2PowerControl", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2PowerControl(unitID, fPowerState);
        }
        
        /// <summary>
        /// fDeviceMode is forwarded as given. This wrapper records no mode, so later calls are not
        /// adjusted to the mode chosen here.
        /// </summary>
        public virtual int Usb61mk2ModeChange(byte unitID, int fDeviceMode) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2ModeChange", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2ModeChange(unitID, fDeviceMode);
        }
        
        /// <summary>
        /// intervalCnt is passed unchanged. Zero or negative values are not rejected by the
        /// wrapper.
        /// </summary>
        public virtual int Usb61mk2SetInterval(byte unitID, int intervalCnt) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2SetInterval", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2SetInterval(unitID, intervalCnt);
        }
        
        /// <summary>
        /// pHardwareInfo is a ref object, so the control may replace the caller's reference with a
        /// new object. The caller has to inspect the runtime type after the call, because no
        /// conversion is done here.
        /// </summary>
        public virtual int Usb61mk2GetHwInfo(byte unitID, ref object pHardwareInfo) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2GetHwInfo", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2GetHwInfo(unitID, ref pHardwareInfo);
        }
        
        /// <summary>
        /// Takes only the unit byte and returns the control's int unchanged, as does
        /// Usb61mk2CmdPause below.
        /// </summary>
        public virtual int Usb61mk2CmdEnd(byte unitID) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2CmdEnd", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2CmdEnd(unitID);
        }
        
        public virtual int Usb61mk2CmdPause(byte unitID) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2CmdPause", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2CmdPause(unitID);
        }
        
        /// <summary>
        /// The four mode bytes are positional and share one type, so swapping two of them still
        /// compiles. Keep the order bDir, bInt, bPol, bTrg.
        /// </summary>
        public virtual int Usb61mk2SetDioMode(byte unitID, byte bDir, byte bInt, byte bPol, byte bTrg) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2SetDioMode", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2SetDioMode(unitID, bDir, bInt, bPol, bTrg);
        }
        
        /// <summary>
        /// Mirrors Usb61mk2SetDioMode, with ref bytes in the same order. The values read back pass
        /// through without conversion.
        /// </summary>
        public virtual int Usb61mk2GetDioMode(byte unitID, ref byte pDir, ref byte pInt, ref byte pPol, ref byte pTrg) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2GetDioMode", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2GetDioMode(unitID, ref pDir, ref pInt, ref pPol, ref pTrg);
        }
        
        /// <summary>
        /// bData is a single byte passed by value; the wrapper does no masking or bit selection.
        /// </summary>
        public virtual int Usb61mk2SetDio(byte unitID, byte bData) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2SetDio", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2SetDio(unitID, bData);
        }
        
        /// <summary>
        /// pData must be assigned before the call because it is ref. After return it holds the byte
        /// the control wrote.
        /// </summary>
        public virtual int Usb61mk2GetDio(byte unitID, ref byte pData) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2GetDio", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2GetDio(unitID, ref pData);
        }
        
        /// <summary>
        /// fI2cPullup is a byte here, while the LED and power flags above are ints. Pass the type
        /// this signature demands.
        /// </summary>
        public virtual int Usb61mk2I2cPullup(byte unitID, byte fI2cPullup) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2I2cPullup", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2I2cPullup(unitID, fI2cPullup);
        }
        
        public virtual int Usb61mk2I2cBusReset(byte unitID) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2I2cBusReset", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2I2cBusReset(unitID);
        }
        
        /// <summary>
        /// dwI2cFreq is an int forwarded without unit conversion or range check. The value read
        /// back by Usb61mk2I2cGetFreqEx arrives through its own ref ints.
        /// </summary>
        public virtual int Usb61mk2I2cSetFreq(byte unitID, int dwI2cFreq) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2I2cSetFreq", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2I2cSetFreq(unitID, dwI2cFreq);
        }
        
        /// <summary>
        /// Reads use ref object so the control can return data by replacing the caller's reference.
        /// The matching write below takes the object by value instead.
        /// </summary>
        public virtual int Usb61mk2I2cReadMaster(byte unitID, ref object pI2CMasterInfo) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2I2cReadMaster", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2I2cReadMaster(unitID, ref pI2CMasterInfo);
        }
        
        /// <summary>
        /// i2CMasterInfo is passed by value, so the control cannot reassign the caller's variable.
        /// </summary>
        public virtual int Usb61mk2I2cWriteMaster(byte unitID, object i2CMasterInfo) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2I2cWriteMaster", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2I2cWriteMaster(unitID, i2CMasterInfo);
        }
        
        /// <summary>
        /// Start and end calls form a pair, but this class keeps no flag. Nothing here prevents
        /// ending without starting, or starting twice; any such rule belongs to the control.
        /// </summary>
        public virtual int Usb61mk2I2cSlaveStart(byte unitID) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2I2cSlaveStart", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2I2cSlaveStart(unitID);
        }
        
        public virtual int Usb61mk2I2cSlaveEnd(byte unitID) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2I2cSlaveEnd", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2I2cSlaveEnd(unitID);
        }
        
        /// <summary>
        /// channel, offset and dataLength are forwarded exactly as given. The wrapper never checks
        /// dataLength against the object in pData; that is left to the control.
        /// </summary>
        public virtual int Usb61mk2I2cReadSlaveData(byte unitID, byte channel, int offset, int dataLength, ref object pData) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2I2cReadSlaveData", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2I2cReadSlaveData(unitID, channel, offset, dataLength, ref pData);
        }
        
        /// <summary>
        /// Write counterpart of Usb61mk2I2cReadSlaveData. pData goes by value, so the caller's
        /// variable is not replaced.
        /// </summary>
        public virtual int Usb61mk2I2cWriteSlaveData(byte unitID, byte channel, int offset, int dataLength, object pData) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2I2cWriteSlaveData", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2I2cWriteSlaveData(unitID, channel, offset, dataLength, pData);
        }
        
        /// <summary>
        /// The setting travels as a plain object whose expected shape is defined by the control,
        /// not by this wrapper. A wrong shape is reported, if at all, by the control.
        /// </summary>
        public virtual int Usb61mk2SpiSetFreq(byte unitID, object sPIInfo) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2SpiSetFreq", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2SpiSetFreq(unitID, sPIInfo);
        }
        
        /// <summary>
        /// Getter counterpart. The result comes back by replacing pSPIInfo.
        /// </summary>
        public virtual int Usb61mk2SpiGetFreq(byte unitID, ref object pSPIInfo) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2SpiGetFreq", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2SpiGetFreq(unitID, ref pSPIInfo);
        }
        
        /// <summary>
        /// One ref argument serves both directions: the caller's object goes in, and the control
        /// may hand back a different object in the same variable.
        /// </summary>
        public virtual int Usb61mk2SpiTransmitMaster(byte unitID, ref object pSPITransferInfo) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2SpiTransmitMaster", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2SpiTransmitMaster(unitID, ref pSPITransferInfo);
        }
        
        /// <summary>
        /// Like the I2C slave pair, start and end are not tracked or ordered by this class.
        /// </summary>
        public virtual int Usb61mk2SpiSlaveStart(byte unitID) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2SpiSlaveStart", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2SpiSlaveStart(unitID);
        }
        
        public virtual int Usb61mk2SpiSlaveEnd(byte unitID) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2SpiSlaveEnd", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2SpiSlaveEnd(unitID);
        }
        
        /// <summary>
        /// Same argument layout as Usb61mk2I2cReadSlaveData: channel, offset, length, then a ref
        /// object for the result.
        /// </summary>
        public virtual int Usb61mk2SpiReadSlaveData(byte unitID, byte channel, int offset, int dataLength, ref object pData) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2SpiReadSlaveData", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2SpiReadSlaveData(unitID, channel, offset, dataLength, ref pData);
        }
        
        /// <summary>
        /// pData is sent by value, with dataLength passed separately and not derived from it.
        /// </summary>
        public virtual int Usb61mk2SpiWriteSlaveData(byte unitID, byte channel, int offset, int dataLength, object pData) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2SpiWriteSlaveData", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2SpiWriteSlaveData(unitID, channel, offset, dataLength, pData);
        }
        
        /// <summary>
        /// regInfo is an object in, while Usb61mk2GetReg below returns through a ref object.
        /// </summary>
        public virtual int Usb61mk2SetReg(byte unitID, object regInfo) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2SetReg", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2SetReg(unitID, regInfo);
        }
        
        public virtual int Usb61mk2GetReg(byte unitID, ref object pRegInfo) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2GetReg", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2GetReg(unitID, ref pRegInfo);
        }
        
        /// <summary>
        /// wTime is an int forwarded unchanged. The wrapper itself neither waits nor times out, so
        /// how long the call takes to return depends solely on the control.
        /// </summary>
        public virtual int Usb61mk2WaitProcess(byte unitID, int wTime) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2WaitProcess", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2WaitProcess(unitID, wTime);
        }
        
        /// <summary>
        /// Same waiting contract as Usb61mk2WaitProcess: the wrapper adds no timeout of its own.
        /// </summary>
        public virtual int Usb61mk2WaitInterrupt(byte unitID, int wTime) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2WaitInterrupt", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2WaitInterrupt(unitID, wTime);
        }
        
        /// <summary>
        /// waitTime is forwarded as is; no delay is applied on the managed side.
        /// </summary>
        public virtual int Usb61mk2ResetCode(byte unitID, int waitTime) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2ResetCode", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2ResetCode(unitID, waitTime);
        }
        
        /// <summary>
        /// pData is passed by value, so the control cannot replace the caller's object.
        /// </summary>
        public virtual int Usb61mk2ExecuteCode(byte unitID, object pData) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2ExecuteCode", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2ExecuteCode(unitID, pData);
        }
        
        /// <summary>
        /// The following getters share one shape: the unit byte, then a ref object that the control
        /// may replace with its result.
        /// </summary>
        public virtual int Usb61mk2GetStateDevice(byte unitID, ref object pData) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2GetStateDevice", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2GetStateDevice(unitID, ref pData);
        }
        
        public virtual int Usb61mk2GetBufferSize(byte unitID, ref object pData) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2GetBufferSize", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2GetBufferSize(unitID, ref pData);
        }
        
        public virtual int Usb61mk2GetRegistValue(byte unitID, ref object pData) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2GetRegistValue", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2GetRegistValue(unitID, ref pData);
        }
        
        public virtual int Usb61mk2GetStateHw(byte unitID, ref object pData) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2GetStateHw", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2GetStateHw(unitID, ref pData);
        }
        
        public virtual int Usb61mk2GetVersionFw(byte unitID, ref object pData) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2GetVersionFw", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2GetVersionFw(unitID, ref pData);
        }
        
        public virtual int Usb61mk2GetOverTick(byte unitID, ref object pData) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2GetOverTick", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2GetOverTick(unitID, ref pData);
        }
        
        /// <summary>
        /// address and dataLength are both ints, so negative values compile and are forwarded. The
        /// read and write pairs for the other memory regions below follow the same layout.
        /// </summary>
        public virtual int Usb61mk2ReadEeprom(byte unitID, int address, int dataLength, ref object pData) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2ReadEeprom", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2ReadEeprom(unitID, address, dataLength, ref pData);
        }
        
        /// <summary>
        /// The write forms take pData by value and a separate dataLength. The wrapper does not
        /// compare the two.
        /// </summary>
        public virtual int Usb61mk2WriteEeprom(byte unitID, int address, int dataLength, object pData) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2WriteEeprom", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2WriteEeprom(unitID, address, dataLength, pData);
        }
        
        public virtual int Usb61mk2ReadCpuMemory(byte unitID, int address, int dataLength, ref object pData) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2ReadCpuMemory", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2ReadCpuMemory(unitID, address, dataLength, ref pData);
        }
        
        public virtual int Usb61mk2WriteCpuMemory(byte unitID, int address, int dataLength, object pData) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2WriteCpuMemory", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2WriteCpuMemory(unitID, address, dataLength, pData);
        }
        
        /// <summary>
        /// Same address and length contract as the EEPROM and CPU memory calls above.
        /// </summary>
        public virtual int Usb61mk2ReadPld(byte unitID, int address, int dataLength, ref object pData) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2ReadPld", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2ReadPld(unitID, address, dataLength, ref pData);
        }
        
        public virtual int Usb61mk2WritePld(byte unitID, int address, int dataLength, object pData) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2WritePld", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2WritePld(unitID, address, dataLength, pData);
        }
        
        /// <summary>
        /// bRequestType and bRequest are bytes, while wValue, wIndex and dataLength are ints. None
        /// of them is converted or range-checked before reaching the control.
        /// </summary>
        public virtual int USB61mk2CtrlGetTransfer(byte unitID, byte bRequestType, byte bRequest, int wValue, int wIndex, int dataLength, ref object pData) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("USB61mk2CtrlGetTransfer", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.USB61mk2CtrlGetTransfer(unitID, bRequestType, bRequest, wValue, wIndex, dataLength, ref pData);
        }
        
        /// <summary>
        /// Outbound form of the previous call. pData goes by value instead of by ref.
        /// </summary>
        public virtual int USB61mk2CtrlSetTransfer(byte unitID, byte bRequestType, byte bRequest, int wValue, int wIndex, int dataLength, object pData) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("USB61mk2CtrlSetTransfer", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.USB61mk2CtrlSetTransfer(unitID, bRequestType, bRequest, wValue, wIndex, dataLength, pData);
        }
        
        /// <summary>
        /// Sends pSendData and receives into ref pRecvData in a single call. sendLength and
        /// recvLength are passed as given and are not checked against the objects.
        /// </summary>
        public virtual int USB61mk2BulkTransfer(byte unitID, object pSendData, int sendLength, ref object pRecvData, int recvLength) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("USB61mk2BulkTransfer", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.USB61mk2BulkTransfer(unitID, pSendData, sendLength, ref pRecvData, recvLength);
        }
        
        /// <summary>
        /// channel selects which slave configuration the control reads. The result replaces
        /// pI2CSlaveInfo.
        /// </summary>
        public virtual int Usb61mk2I2cReadSlaveConfig(byte unitID, byte channel, ref object pI2CSlaveInfo) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2I2cReadSlaveConfig", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2I2cReadSlaveConfig(unitID, channel, ref pI2CSlaveInfo);
        }
        
        /// <summary>
        /// Write counterpart, taking the configuration object by value.
        /// </summary>
        public virtual int Usb61mk2I2cWriteSlaveConfig(byte unitID, byte channel, object i2CSlaveInfo) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2I2cWriteSlaveConfig", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2I2cWriteSlaveConfig(unitID, channel, i2CSlaveInfo);
        }
        
        /// <summary>
        /// SPI version of Usb61mk2I2cReadSlaveConfig, with an identical argument layout.
        /// </summary>
        public virtual int Usb61mk2SpiReadSlaveConfig(byte unitID, byte channel, ref object pSPISlaveInfo) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2SpiReadSlaveConfig", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2SpiReadSlaveConfig(unitID, channel, ref pSPISlaveInfo);
        }
        
        /// <summary>
        /// SPI version of Usb61mk2I2cWriteSlaveConfig.
        /// </summary>
        public virtual int Usb61mk2SpiWriteSlaveConfig(byte unitID, byte channel, object sPISlaveInfo) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2SpiWriteSlaveConfig", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2SpiWriteSlaveConfig(unitID, channel, sPISlaveInfo);
        }
        
        /// <summary>
        /// fmode is a byte, unlike the int fDeviceMode of Usb61mk2ModeChange. These are separate
        /// control calls.
        /// </summary>
        public virtual int Usb61mk2SetMode(byte unitID, byte fmode) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2SetMode", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2SetMode(unitID, fmode);
        }
        
        /// <summary>
        /// rDSR, bit, value and dwTime are forwarded together. Any polling or waiting happens
        /// inside the control, not in this wrapper.
        /// </summary>
        public virtual int Usb61mk2WaitReadStatus(byte unitID, byte rDSR, byte bit, byte value, int dwTime) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2WaitReadStatus", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2WaitReadStatus(unitID, rDSR, bit, value, dwTime);
        }
        
        /// <summary>
        /// Mixes passing styles: wRENInfo is input only, pSPITransferInfo may be replaced, and the
        /// last four arguments match Usb61mk2WaitReadStatus in name and type.
        /// </summary>
        public virtual int Usb61mk2SpiTransmitMasterFast(byte unitID, object wRENInfo, ref object pSPITransferInfo, byte rDSR, byte bit, byte value, int dwTime) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2SpiTransmitMasterFast", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2SpiTransmitMasterFast(unitID, wRENInfo, ref pSPITransferInfo, rDSR, bit, value, dwTime);
        }
        
        /// <summary>
        /// Same argument list as Usb61mk2SpiTransmitMasterFast; only the control method called
        /// differs.
        /// </summary>
        public virtual int Usb61mk2SpiTransmitMasterQuadFast(byte unitID, object wRENInfo, ref object pSPITransferInfo, byte rDSR, byte bit, byte value, int dwTime) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2SpiTransmitMasterQuadFast", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2SpiTransmitMasterQuadFast(unitID, wRENInfo, ref pSPITransferInfo, rDSR, bit, value, dwTime);
        }
        
        /// <summary>
        /// Returns four bytes through ref parameters, which must be assigned before the call.
        /// </summary>
        public virtual int Usb61mk2SpiReadSlaveStatus(byte unitID, ref byte pInst0, ref byte pReg0, ref byte pInst1, ref byte pReg1) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2SpiReadSlaveStatus", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2SpiReadSlaveStatus(unitID, ref pInst0, ref pReg0, ref pInst1, ref pReg1);
        }
        
        /// <summary>
        /// Write side, taking four bytes by value. The names here differ from the read side (enable
        /// rather than inst), so match the arguments by position.
        /// </summary>
        public virtual int Usb61mk2SpiWriteSlaveStatus(byte unitID, byte enable0, byte reg0, byte enable1, byte reg1) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2SpiWriteSlaveStatus", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2SpiWriteSlaveStatus(unitID, enable0, reg0, enable1, reg1);
        }
        
        /// <summary>
        /// i2CSendInfo is passed by value; nothing is returned to the caller except the int.
        /// </summary>
        public virtual int Usb61mk2I2cSend(byte unitID, object i2CSendInfo) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2I2cSend", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2I2cSend(unitID, i2CSendInfo);
        }
        
        /// <summary>
        /// mode is a byte forwarded without checks.
        /// </summary>
        public virtual int Usb61mk2I2cResetDevice(byte unitID, byte mode) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2I2cResetDevice", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2I2cResetDevice(unitID, mode);
        }
        
        /// <summary>
        /// Takes the acknowledge object by value. Usb61mk2I2cMasterAcknowledge below has the same
        /// shape.
        /// </summary>
        public virtual int Usb61mk2I2cAcknowledge(byte unitID, object i2CAcknowledgeInfo) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2I2cAcknowledge", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2I2cAcknowledge(unitID, i2CAcknowledgeInfo);
        }
        
        /// <summary>
        /// The configuration comes back by replacing pI2CMasterInfo.
        /// </summary>
        public virtual int Usb61mk2I2cReadMasterConfig(byte unitID, ref object pI2CMasterInfo) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2I2cReadMasterConfig", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2I2cReadMasterConfig(unitID, ref pI2CMasterInfo);
        }
        
        /// <summary>
        /// The three byte settings travel alongside the object rather than inside it. All four are
        /// forwarded in this order.
        /// </summary>
        public virtual int Usb61mk2I2cWriteMasterConfig(byte unitID, byte fDevAdrs, byte fAdrs10, byte fSpeed, object i2CMasterInfo) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2I2cWriteMasterConfig", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2I2cWriteMasterConfig(unitID, fDevAdrs, fAdrs10, fSpeed, i2CMasterInfo);
        }
        
        /// <summary>
        /// Data read and data write are separate calls from the configuration calls above. The
        /// wrapper does not link them.
        /// </summary>
        public virtual int Usb61mk2I2cReadMasterData(byte unitID, ref object pI2CMasterInfo) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2I2cReadMasterData", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2I2cReadMasterData(unitID, ref pI2CMasterInfo);
        }
        
        public virtual int Usb61mk2I2cWriteMasterData(byte unitID, object i2CMasterInfo) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2I2cWriteMasterData", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2I2cWriteMasterData(unitID, i2CMasterInfo);
        }
        
        public virtual int Usb61mk2I2cMasterAcknowledge(byte unitID, object i2CAcknowledgeInfo) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2I2cMasterAcknowledge", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2I2cMasterAcknowledge(unitID, i2CAcknowledgeInfo);
        }
        
        /// <summary>
        /// pMode and pState are ref bytes that must be assigned before the call.
        /// </summary>
        public virtual int Usb61mk2SpiGetSlaveSelect(byte unitID, ref byte pMode, ref byte pState) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2SpiGetSlaveSelect", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2SpiGetSlaveSelect(unitID, ref pMode, ref pState);
        }
        
        /// <summary>
        /// Setter counterpart, taking the same two values by value.
        /// </summary>
        public virtual int Usb61mk2SpiSetSlaveSelect(byte unitID, byte bMode, byte bState) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2SpiSetSlaveSelect", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2SpiSetSlaveSelect(unitID, bMode, bState);
        }
        
        /// <summary>
        /// Reads the SPI master configuration into a replaced object.
        /// </summary>
        public virtual int Usb61mk2SpiReadMasterConfig(byte unitID, ref object pSPITransferInfo) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2SpiReadMasterConfig", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2SpiReadMasterConfig(unitID, ref pSPITransferInfo);
        }
        
        /// <summary>
        /// fMulti and fTransbit are separate bytes next to the transfer object, forwarded in this
        /// order.
        /// </summary>
        public virtual int Usb61mk2SpiWriteMasterConfig(byte unitID, byte fMulti, byte fTransbit, object pSPITransferInfo) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2SpiWriteMasterConfig", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2SpiWriteMasterConfig(unitID, fMulti, fTransbit, pSPITransferInfo);
        }
        
        /// <summary>
        /// Like Usb61mk2SpiTransmitMaster, a single ref object carries data in and results out.
        /// </summary>
        public virtual int Usb61mk2SpiTransmit(byte unitID, ref object pSPITransferInfo) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2SpiTransmit", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2SpiTransmit(unitID, ref pSPITransferInfo);
        }
        
        /// <summary>
        /// pStatus receives one byte; the wrapper does not interpret it.
        /// </summary>
        public virtual int Usb61mk2GetResetStatus(byte unitID, ref byte pStatus) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2GetResetStatus", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2GetResetStatus(unitID, ref pStatus);
        }
        
        /// <summary>
        /// Returns two ints through ref parameters, so both must be assigned before the call.
        /// </summary>
        public virtual int Usb61mk2I2cGetFreqEx(byte unitID, ref int pI2cFreq, ref int pI2cApproFreq) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2I2cGetFreqEx", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2I2cGetFreqEx(unitID, ref pI2cFreq, ref pI2cApproFreq);
        }
        
        /// <summary>
        /// SPI counterpart with the same two-int layout.
        /// </summary>
        public virtual int Usb61mk2SpiGetFreqEx(byte unitID, ref int pSpiFreq, ref int pSpiApproFreq) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2SpiGetFreqEx", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2SpiGetFreqEx(unitID, ref pSpiFreq, ref pSpiApproFreq);
        }
        
        /// <summary>
        /// wTime is a short here, while other wait times are ints. Values above 32767 need an
        /// explicit cast and wrap: unchecked (short)40000 gives -25536, which is what the control
        /// receives.
        /// </summary>
        public virtual int Usb61mk2SetDioChattering(byte unitID, short wTime) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2SetDioChattering", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2SetDioChattering(unitID, wTime);
        }
        
        /// <summary>
        /// pTime is a ref short, so the caller's variable must also be a short.
        /// </summary>
        public virtual int Usb61mk2GetDioChattering(byte unitID, ref short pTime) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2GetDioChattering", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2GetDioChattering(unitID, ref pTime);
        }
        
        /// <summary>
        /// dataLength is passed alongside ref pData. It is not derived from the object returned.
        /// </summary>
        public virtual int Usb61mk2GetSerial(byte unitID, int dataLength, ref object pData) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2GetSerial", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2GetSerial(unitID, dataLength, ref pData);
        }
        
        /// <summary>
        /// Lock and Unlock are not paired or counted by this class; a missed Unlock is not detected
        /// here.
        /// </summary>
        public virtual int Usb61mk2Lock(byte unitID) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2Lock", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2Lock(unitID);
        }
        
        public virtual int Usb61mk2Unlock(byte unitID) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2Unlock", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2Unlock(unitID);
        }
        
        /// <summary>
        /// pI2CWriteInfo goes in by value, and the result comes back through ref pI2CReadInfo in
        /// the same call.
        /// </summary>
        public virtual int Usb61mk2I2cReadMasterEx(byte unitID, object pI2CWriteInfo, ref object pI2CReadInfo) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Usb61mk2I2cReadMasterEx", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Usb61mk2I2cReadMasterEx(unitID, pI2CWriteInfo, ref pI2CReadInfo);
        }
        
        /// <summary>
        /// Creates the multicaster first because the cookie needs it as the sink. Construction uses
        /// ocx, so it relies on AttachInterfaces having set it. Any exception is swallowed, so the
        /// methods may still work while no events arrive and cookie stays null.
        /// </summary>
        protected override void CreateSink() {
            try {
                this.eventMulticaster = new AxREXUSB61MK2EventMulticaster(this);
                this.cookie = new ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(REXUSB61MK2Lib._DREXUSB61MK2Events));
            }
            catch (System.Exception) {
            }
        }
        
        /// <summary>
        /// Breaks the connection made in CreateSink. Any exception is swallowed, including the one
        /// thrown when cookie was left null by a failed CreateSink, so AxHost teardown continues.
        /// </summary>
        protected override void DetachSink() {
            try {
                this.cookie.Disconnect();
            }
            catch (System.Exception) {
            }
        }
        
        /// <summary>
        /// The cast to _DREXUSB61MK2 throws if the COM object does not expose that interface. The
        /// catch swallows that and leaves ocx null, after which every wrapper throws
        /// InvalidActiveXStateException.
        /// </summary>
        protected override void AttachInterfaces() {
            try {
                this.ocx = ((REXUSB61MK2Lib._DREXUSB61MK2)(this.GetOcx()));
            }
            catch (System.Exception) {
            }
        }
        
        /// <summary>
        /// Being internal, this can be called only from code in this assembly. Handlers run
        /// synchronously on the calling thread, in subscription order, and receive sender and e
        /// unchanged.
        /// </summary>
        internal void RaiseOnOnEventMsg(object sender, _DREXUSB61MK2Events_OnEventMsgEvent e) {
            if ((this.OnEventMsg != null)) {
                this.OnEventMsg(sender, e);
            }
        }
    }
}

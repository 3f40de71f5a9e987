/*
 * Declares a late-bound COM dispatch interface for driving a USB unit. The runtime routes every
 * call through IDispatch::Invoke using the member's DispId, so only the DispId numbers pick the
 * COM method; names and declaration order do not. Apart from Usb61mk2Init, each member takes a
 * byte UnitID first, so the target unit is chosen anew on every call. Arguments typed object
 * travel as VARIANTs: those declared ref may come back replaced by the COM side, and ref byte or
 * ref int arguments are written back into the caller's variables. Each member returns its int
 * result directly, and the caller must check it.
 */
namespace REXUSB61MK2Lib
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ComImport with this Guid ties the interface to a fixed interface identifier, so casting a
    /// COM object to it queries for that exact Guid, and changing the Guid makes the cast fail.
    /// InterfaceIsIDispatch means no vtable layout is assumed, so reordering or inserting members
    /// is harmless as long as every DispId is kept.
    /// </summary>
    [ComImport, Guid("B8255347-7268-4258-A509-2C2408F85B25"), TypeLibType(TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DREXUSB61MK2
    {
        /// <summary>
        /// InternalCall with no body marks these as runtime-provided stubs. DispIds run from 1 to
        /// 85 with no gaps, mixing decimal and hex (for example 15 is followed by 0x10, which is
        /// 16), so check a DispId's value, not its notation, before adding or moving a member. Init
        /// is the only member without a UnitID, and its int hwnd travels as a 4-byte integer.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1), PreserveSig]
        int Usb61mk2Init(int hwnd);
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig, DispId(2)]
        int Usb61mk2StartInterrupt(byte UnitID);
        [DispId(3), PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        int Usb61mk2StopInterrupt(byte UnitID);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(4), PreserveSig]
        int Usb61mk2Reset(byte UnitID);
        /// <summary>
        /// Each of the four ref byte arguments is passed by reference, so the caller must supply
        /// assignable variables and read the results from them after the call, not from the int
        /// return value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(5), PreserveSig]
        int Usb61mk2GetFwVersion(byte UnitID, ref byte pFWMajorVer, ref byte pFWMinorVer, ref byte pFPGAMajorVer, ref byte pFPGAMinorVer);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), DispId(6)]
        int Usb61mk2LedControl(byte UnitID, int fLedState);
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig, DispId(7)]
        int Usb61mk2PowerControl(byte UnitID, int fPowerState);
        [DispId(8), MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        int Usb61mk2ModeChange(byte UnitID, int fDeviceMode);
        [DispId(9), MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        int Usb61mk2SetInterval(byte UnitID, int IntervalCnt);
        /// <summary>
        /// A ref object marked UnmanagedType.Struct is passed as a VARIANT by reference, so after
        /// the call the caller's variable holds whatever the COM side stored in it.
        /// </summary>
        [DispId(10), PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        int Usb61mk2GetHwInfo(byte UnitID, [MarshalAs(UnmanagedType.Struct)] ref object pHardwareInfo);
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig, DispId(11)]
        int Usb61mk2CmdEnd(byte UnitID);
        [DispId(12), MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        int Usb61mk2CmdPause(byte UnitID);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), DispId(13)]
        int Usb61mk2SetDioMode(byte UnitID, byte bDir, byte bInt, byte bPol, byte bTrg);
        /// <summary>
        /// GetDioMode hands back Dir, Int, Pol and Trg in the same order that SetDioMode takes
        /// them, so values read by one line up position for position with the arguments of the
        /// other.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig, DispId(14)]
        int Usb61mk2GetDioMode(byte UnitID, ref byte pDir, ref byte pInt, ref byte pPol, ref byte pTrg);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), DispId(15)]
        int Usb61mk2SetDio(byte UnitID, byte bData);
        /// <summary>
        /// The data byte comes back through pData, separate from the int that the method returns.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig, DispId(0x10)]
        int Usb61mk2GetDio(byte UnitID, ref byte pData);
        [PreserveSig, DispId(0x11), MethodImpl(MethodImplOptions.InternalCall)]
        int Usb61mk2I2cPullup(byte UnitID, byte fI2cPullup);
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig, DispId(0x12)]
        int Usb61mk2I2cBusReset(byte UnitID);
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig, DispId(0x13)]
        int Usb61mk2I2cSetFreq(byte UnitID, int dwI2cFreq);
        [DispId(20), MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        int Usb61mk2I2cReadMaster(byte UnitID, [MarshalAs(UnmanagedType.Struct)] ref object pI2CMasterInfo);
        /// <summary>
        /// Unlike ReadMaster's ref argument, the info here is passed by value, so any change the
        /// COM side makes to that VARIANT is not seen by the caller.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig, DispId(0x15)]
        int Usb61mk2I2cWriteMaster(byte UnitID, [MarshalAs(UnmanagedType.Struct)] object I2CMasterInfo);
        [PreserveSig, DispId(0x16), MethodImpl(MethodImplOptions.InternalCall)]
        int Usb61mk2I2cSlaveStart(byte UnitID);
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig, DispId(0x17)]
        int Usb61mk2I2cSlaveEnd(byte UnitID);
        /// <summary>
        /// The slave data read/write pairs for I2C and SPI share the shape Channel, Offset,
        /// DataLength, pData; the read forms take pData by ref and the write forms by value.
        /// </summary>
        [PreserveSig, DispId(0x18), MethodImpl(MethodImplOptions.InternalCall)]
        int Usb61mk2I2cReadSlaveData(byte UnitID, byte Channel, int Offset, int DataLength, [MarshalAs(UnmanagedType.Struct)] ref object pData);
        [PreserveSig, DispId(0x19), MethodImpl(MethodImplOptions.InternalCall)]
        int Usb61mk2I2cWriteSlaveData(byte UnitID, byte Channel, int Offset, int DataLength, [MarshalAs(UnmanagedType.Struct)] object pData);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), DispId(0x1a)]
        int Usb61mk2SpiSetFreq(byte UnitID, [MarshalAs(UnmanagedType.Struct)] object SPIInfo);
        [PreserveSig, DispId(27), MethodImpl(MethodImplOptions.InternalCall)]
        int Usb61mk2SpiGetFreq(byte UnitID, [MarshalAs(UnmanagedType.Struct)] ref object pSPIInfo);
        /// <summary>
        /// The single ref VARIANT serves as both input and output of the transfer, so results must
        /// be read from the caller's variable after the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig, DispId(0x1c)]
        int Usb61mk2SpiTransmitMaster(byte UnitID, [MarshalAs(UnmanagedType.Struct)] ref object pSPITransferInfo);
        [PreserveSig, DispId(0x1d), MethodImpl(MethodImplOptions.InternalCall)]
        int Usb61mk2SpiSlaveStart(byte UnitID);
        [DispId(30), MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        int Usb61mk2SpiSlaveEnd(byte UnitID);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), DispId(0x1f)]
        int Usb61mk2SpiReadSlaveData(byte UnitID, byte Channel, int Offset, int DataLength, [MarshalAs(UnmanagedType.Struct)] ref object pData);
        [DispId(0x20), PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        int Usb61mk2SpiWriteSlaveData(byte UnitID, byte Channel, int Offset, int DataLength, [MarshalAs(UnmanagedType.Struct)] object pData);
        [DispId(0x21), PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        int Usb61mk2SetReg(byte UnitID, [MarshalAs(UnmanagedType.Struct)] object RegInfo);
        [DispId(0x22), MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        int Usb61mk2GetReg(byte UnitID, [MarshalAs(UnmanagedType.Struct)] ref object pRegInfo);
        [DispId(0x23), MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        int Usb61mk2WaitProcess(byte UnitID, int wTime);
        [PreserveSig, DispId(0x24), MethodImpl(MethodImplOptions.InternalCall)]
        int Usb61mk2WaitInterrupt(byte UnitID, int wTime);
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig, DispId(0x25)]
        int Usb61mk2ResetCode(byte UnitID, int WaitTime);
        [DispId(0x26), MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        int Usb61mk2ExecuteCode(byte UnitID, [MarshalAs(UnmanagedType.Struct)] object pData);
        [PreserveSig, DispId(0x27), MethodImpl(MethodImplOptions.InternalCall)]
        int Usb61mk2GetStateDevice(byte UnitID, [MarshalAs(UnmanagedType.Struct)] ref object pData);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(40), PreserveSig]
        int Usb61mk2GetBufferSize(byte UnitID, [MarshalAs(UnmanagedType.Struct)] ref object pData);
        [DispId(0x29), PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        int Usb61mk2GetRegistValue(byte UnitID, [MarshalAs(UnmanagedType.Struct)] ref object pData);
        [DispId(0x2a), PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        int Usb61mk2GetStateHw(byte UnitID, [MarshalAs(UnmanagedType.Struct)] ref object pData);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x2b), PreserveSig]
        int Usb61mk2GetVersionFw(byte UnitID, [MarshalAs(UnmanagedType.Struct)] ref object pData);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), DispId(0x2c)]
        int Usb61mk2GetOverTick(byte UnitID, [MarshalAs(UnmanagedType.Struct)] ref object pData);
        /// <summary>
        /// Eeprom, CPU memory and PLD accessors all share the shape Address, DataLength, pData,
        /// with reads taking pData by ref and writes by value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x2d), PreserveSig]
        int Usb61mk2ReadEeprom(byte UnitID, int Address, int DataLength, [MarshalAs(UnmanagedType.Struct)] ref object pData);
        [DispId(0x2e), MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        int Usb61mk2WriteEeprom(byte UnitID, int Address, int DataLength, [MarshalAs(UnmanagedType.Struct)] object pData);
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig, DispId(0x2f)]
        int Usb61mk2ReadCpuMemory(byte UnitID, int Address, int DataLength, [MarshalAs(UnmanagedType.Struct)] ref object pData);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x30), PreserveSig]
        int Usb61mk2WriteCpuMemory(byte UnitID, int Address, int DataLength, [MarshalAs(UnmanagedType.Struct)] object pData);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x31), PreserveSig]
        int Usb61mk2ReadPld(byte UnitID, int Address, int DataLength, [MarshalAs(UnmanagedType.Struct)] ref object pData);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(50), PreserveSig]
        int Usb61mk2WritePld(byte UnitID, int Address, int DataLength, [MarshalAs(UnmanagedType.Struct)] object pData);
        /// <summary>
        /// This member and the next are spelled with an upper-case USB prefix, which does not
        /// matter for dispatch: DispIds 0x33 and 0x34 select them. The get form receives pData by
        /// ref, while the set form sends it by value with the same request fields.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x33), PreserveSig]
        int USB61mk2CtrlGetTransfer(byte UnitID, byte bRequestType, byte bRequest, int wValue, int wIndex, int DataLength, [MarshalAs(UnmanagedType.Struct)] ref object pData);
        [DispId(0x34), PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        int USB61mk2CtrlSetTransfer(byte UnitID, byte bRequestType, byte bRequest, int wValue, int wIndex, int DataLength, [MarshalAs(UnmanagedType.Struct)] object pData);
        /// <summary>
        /// Both directions happen in one call: pSendData goes in by value with SendLength, and
        /// pRecvData comes back by ref with RecvLength.
        /// </summary>
        [DispId(0x35), PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        int USB61mk2BulkTransfer(byte UnitID, [MarshalAs(UnmanagedType.Struct)] object pSendData, int SendLength, [MarshalAs(UnmanagedType.Struct)] ref object pRecvData, int RecvLength);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x36), PreserveSig]
        int Usb61mk2I2cReadSlaveConfig(byte UnitID, byte Channel, [MarshalAs(UnmanagedType.Struct)] ref object pI2CSlaveInfo);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x37), PreserveSig]
        int Usb61mk2I2cWriteSlaveConfig(byte UnitID, byte Channel, [MarshalAs(UnmanagedType.Struct)] object I2CSlaveInfo);
        [DispId(0x38), PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        int Usb61mk2SpiReadSlaveConfig(byte UnitID, byte Channel, [MarshalAs(UnmanagedType.Struct)] ref object pSPISlaveInfo);
        [PreserveSig, DispId(0x39), MethodImpl(MethodImplOptions.InternalCall)]
        int Usb61mk2SpiWriteSlaveConfig(byte UnitID, byte Channel, [MarshalAs(UnmanagedType.Struct)] object SPISlaveInfo);
        [DispId(0x3a), MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        int Usb61mk2SetMode(byte UnitID, byte fmode);
        /// <summary>
        /// The trailing RDSR, bit, Value and dwTime parameters are the same four that end
        /// SpiTransmitMasterFast and SpiTransmitMasterQuadFast.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig, DispId(0x3b)]
        int Usb61mk2WaitReadStatus(byte UnitID, byte RDSR, byte bit, byte Value, int dwTime);
        /// <summary>
        /// Fast and QuadFast have identical signatures and differ only in DispId, 60 versus 0x3d
        /// (61). Because dispatch ignores names, swapping those two numbers would silently call the
        /// other method with no compile-time error.
        /// </summary>
        [DispId(60), MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        int Usb61mk2SpiTransmitMasterFast(byte UnitID, [MarshalAs(UnmanagedType.Struct)] object WRENInfo, [MarshalAs(UnmanagedType.Struct)] ref object pSPITransferInfo, byte RDSR, byte bit, byte Value, int dwTime);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), DispId(0x3d)]
        int Usb61mk2SpiTransmitMasterQuadFast(byte UnitID, [MarshalAs(UnmanagedType.Struct)] object WRENInfo, [MarshalAs(UnmanagedType.Struct)] ref object pSPITransferInfo, byte RDSR, byte bit, byte Value, int dwTime);
        /// <summary>
        /// ReadSlaveStatus returns Inst0, Reg0, Inst1 and Reg1 through refs, while WriteSlaveStatus
        /// takes Enable0, Reg0, Enable1 and Reg1 by value in matching positions.
        /// </summary>
        [DispId(0x3e), PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        int Usb61mk2SpiReadSlaveStatus(byte UnitID, ref byte pInst0, ref byte pReg0, ref byte pInst1, ref byte pReg1);
        [DispId(0x3f), MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        int Usb61mk2SpiWriteSlaveStatus(byte UnitID, byte Enable0, byte Reg0, byte Enable1, byte Reg1);
        [PreserveSig, DispId(0x40), MethodImpl(MethodImplOptions.InternalCall)]
        int Usb61mk2I2cSend(byte UnitID, [MarshalAs(UnmanagedType.Struct)] object I2CSendInfo);
        [DispId(0x41), PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        int Usb61mk2I2cResetDevice(byte UnitID, byte mode);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x42), PreserveSig]
        int Usb61mk2I2cAcknowledge(byte UnitID, [MarshalAs(UnmanagedType.Struct)] object I2CAcknowledgeInfo);
        [DispId(0x43), MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        int Usb61mk2I2cReadMasterConfig(byte UnitID, [MarshalAs(UnmanagedType.Struct)] ref object pI2CMasterInfo);
        /// <summary>
        /// The write form takes three byte flags before the info object, while ReadMasterConfig
        /// returns only the ref object.
        /// </summary>
        [DispId(0x44), MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        int Usb61mk2I2cWriteMasterConfig(byte UnitID, byte fDevAdrs, byte fAdrs10, byte fSpeed, [MarshalAs(UnmanagedType.Struct)] object I2CMasterInfo);
        [PreserveSig, DispId(0x45), MethodImpl(MethodImplOptions.InternalCall)]
        int Usb61mk2I2cReadMasterData(byte UnitID, [MarshalAs(UnmanagedType.Struct)] ref object pI2CMasterInfo);
        [DispId(70), MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        int Usb61mk2I2cWriteMasterData(byte UnitID, [MarshalAs(UnmanagedType.Struct)] object I2CMasterInfo);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), DispId(0x47)]
        int Usb61mk2I2cMasterAcknowledge(byte UnitID, [MarshalAs(UnmanagedType.Struct)] object I2CAcknowledgeInfo);
        /// <summary>
        /// GetSlaveSelect returns mode and state through two refs, in the same order that
        /// SetSlaveSelect takes them.
        /// </summary>
        [PreserveSig, DispId(0x48), MethodImpl(MethodImplOptions.InternalCall)]
        int Usb61mk2SpiGetSlaveSelect(byte UnitID, ref byte pMode, ref byte pState);
        [DispId(0x49), PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        int Usb61mk2SpiSetSlaveSelect(byte UnitID, byte bMode, byte bState);
        [DispId(0x4a), PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        int Usb61mk2SpiReadMasterConfig(byte UnitID, [MarshalAs(UnmanagedType.Struct)] ref object pSPITransferInfo);
        /// <summary>
        /// fMulti and fTransbit are passed as separate bytes here, but SpiReadMasterConfig returns
        /// only the transfer object.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig, DispId(0x4b)]
        int Usb61mk2SpiWriteMasterConfig(byte UnitID, byte fMulti, byte fTransbit, [MarshalAs(UnmanagedType.Struct)] object pSPITransferInfo);
        [DispId(0x4c), MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        int Usb61mk2SpiTransmit(byte UnitID, [MarshalAs(UnmanagedType.Struct)] ref object pSPITransferInfo);
        [PreserveSig, DispId(0x4d), MethodImpl(MethodImplOptions.InternalCall)]
        int Usb61mk2GetResetStatus(byte UnitID, ref byte pStatus);
        /// <summary>
        /// Each of these Ex getters returns two ints through refs, whereas I2cSetFreq takes a
        /// single int.
        /// </summary>
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), DispId(0x4e)]
        int Usb61mk2I2cGetFreqEx(byte UnitID, ref int pI2cFreq, ref int pI2cApproFreq);
        [PreserveSig, DispId(0x4f), MethodImpl(MethodImplOptions.InternalCall)]
        int Usb61mk2SpiGetFreqEx(byte UnitID, ref int pSpiFreq, ref int pSpiApproFreq);
        /// <summary>
        /// wTime is a short, so only values from -32768 to 32767 can be passed; a larger count such
        /// as 40000 must be cast and would wrap to a negative value.
        /// </summary>
        [PreserveSig, DispId(80), MethodImpl(MethodImplOptions.InternalCall)]
        int Usb61mk2SetDioChattering(byte UnitID, short wTime);
        [DispId(0x51), PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        int Usb61mk2GetDioChattering(byte UnitID, ref short pTime);
        /// <summary>
        /// DataLength is passed separately from the ref VARIANT that receives the serial data.
        /// </summary>
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), DispId(0x52)]
        int Usb61mk2GetSerial(byte UnitID, int DataLength, [MarshalAs(UnmanagedType.Struct)] ref object pData);
        /// <summary>
        /// Lock and Unlock take only a UnitID; nothing in this interface pairs them, so the caller
        /// is responsible for matching each Lock with an Unlock.
        /// </summary>
        [PreserveSig, DispId(0x53), MethodImpl(MethodImplOptions.InternalCall)]
        int Usb61mk2Lock(byte UnitID);
        [DispId(0x54), MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        int Usb61mk2Unlock(byte UnitID);
        /// <summary>
        /// The write info goes in by value and the read info comes back by ref, so a combined
        /// write-then-read needs only one call.
        /// </summary>
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), DispId(0x55)]
        int Usb61mk2I2cReadMasterEx(byte UnitID, [MarshalAs(UnmanagedType.Struct)] object pI2CWriteInfo, [MarshalAs(UnmanagedType.Struct)] ref object pI2CReadInfo);
    }
}

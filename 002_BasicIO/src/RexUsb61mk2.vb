''' <summary>
''' The adapter's driver functions that BasicIO calls, as DLL.cs declares them.
''' </summary>
Module RexUsb61mk2
  ''' <summary>
  ''' Each entry point takes the unit number as a Byte and returns an Integer status code. The tests
  ''' expect code -3 when unit 1 is chosen.
  ''' </summary>
  Declare Function usb61mk2_power_control Lib "REXUSB61MK2" (ByVal UnitID As Byte, ByVal fPowerState As Integer) As Integer
  ''' <summary>
  ''' The get functions hand back their values through ByRef Byte parameters that the driver fills
  ''' in. The matching set functions take the same values ByVal.
  ''' </summary>
  Declare Function usb61mk2_get_dio_mode Lib "REXUSB61MK2" (ByVal UnitID As Byte, ByRef pDir As Byte, ByRef pInt As Byte, ByRef pPol As Byte, ByRef pTrg As Byte) As Integer
  Declare Function usb61mk2_set_dio_mode Lib "REXUSB61MK2" (ByVal UnitID As Byte, ByVal bDir As Byte, ByVal bInt As Byte, ByVal bPol As Byte, ByVal bTrg As Byte) As Integer
  Declare Function usb61mk2_get_dio Lib "REXUSB61MK2" (ByVal UnitID As Byte, ByRef pData As Byte) As Integer
  Declare Function usb61mk2_set_dio Lib "REXUSB61MK2" (ByVal UnitID As Byte, ByVal bData As Byte) As Integer
End Module

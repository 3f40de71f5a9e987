/*
 * Declares a COM dispatch event interface whose one event passes two integers, plus a matching
 * delegate so .NET handlers can receive that event.
 */
namespace REXUSB61MK2Lib
{
  using System;
  using System.Runtime.CompilerServices;
  using System.Runtime.InteropServices;

  [Guid("0A67F213-846E-4A17-867B-1DB893CF381E")]
  [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
  [TypeLibType(TypeLibTypeFlags.FDispatchable)]
  [ComImport]
  public interface _DREXUSB61MK2Events
  {
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(1)]
    void OnEventMsg(int wParam, int lParam);
  }

  /// <summary>
  /// The delegate's parameters match OnEventMsg, and it is hidden from COM.
  /// </summary>
  [ComVisible(false)]
  public delegate void _DREXUSB61MK2Events_OnEventMsgEventHandler(int wParam, int lParam);
}

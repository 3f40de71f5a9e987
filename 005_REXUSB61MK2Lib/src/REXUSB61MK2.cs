namespace REXUSB61MK2Lib
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The .NET event face of the control's source interface; the provider connects its handlers.
    /// </summary>
    [ComEventInterface(typeof(_DREXUSB61MK2Events), typeof(_DREXUSB61MK2Events_EventProvider))]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ComVisible(false)]
    public interface _DREXUSB61MK2Events_Event
    {
        event _DREXUSB61MK2Events_OnEventMsgEventHandler OnEventMsg;
    }

    /// <summary>
    /// The coclass interface: the control's dispatch interface with its events.
    /// </summary>
    [ComImport]
    [Guid("B8255347-7268-4258-A509-2C2408F85B25")]
    [CoClass(typeof(REXUSB61MK2Class))]
    public interface REXUSB61MK2 : _DREXUSB61MK2, _DREXUSB61MK2Events_Event
    {
    }
}

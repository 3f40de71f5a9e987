using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace AxREXUSB61MK2Lib
{
    /// <summary>
    ///_DREXUSB61MK2Events_OnEventMsgEvent
    /// </summary>
    public class _DREXUSB61MK2Events_OnEventMsgEvent
    {
        public int wParam;
        public int lParam;

        public _DREXUSB61MK2Events_OnEventMsgEvent(int wParam, int lParam)
        {
            this.wParam = wParam;
            this.lParam = lParam;
        }
    } // _DREXUSB61MK2Events_OnEventMsgEvent

    /// <summary>
    /// A class to handle event multicasting
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxREXUSB61MK2EventMulticaster : REXUSB61MK2Lib._DREXUSB61MK2Events
    {
        private AxREXUSB61MK2 parent;
        public AxREXUSB61MK2EventMulticaster(AxREXUSB61MK2 parent)
        {
            this.parent = parent;
        }

        /// <summary>
        /// Called through the event interface for each notification; both message parameters are
        /// forwarded unchanged.
        /// </summary>
        public virtual void OnEventMsg(int wParam, int lParam)
        {
            // Each notification gets its own arguments object.
            // Passes the wrapper control, not this multicaster, as sender, so subscribers see the
            // control that owns the event.
            parent.RaiseOnOnEventMsg(this.parent, new _DREXUSB61MK2Events_OnEventMsgEvent(wParam, lParam));
        }
    }

    /// <summary>
    /// A delegate to handle event multicasting
    /// </summary>
    public delegate void _DREXUSB61MK2Events_OnEventMsgEventHandler(object sender, _DREXUSB61MK2Events_OnEventMsgEvent e);
}

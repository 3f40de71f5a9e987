/*
 * Bridges COM connection-point events from a device object to .NET delegates. The provider wraps
 * the object's IConnectionPointContainer. On the first subscription it finds the connection point
 * for the _DREXUSB61MK2Events interface, then advises one sink helper per handler and keeps the
 * helpers in a list. When the COM object raises OnEventMsg, each advised helper passes wParam and
 * lParam to its delegate. Removing the last handler releases the connection point, so a later
 * subscription starts over.
 */
namespace REXUSB61MK2Lib {
    using System;
    using System.Runtime.InteropServices;
    
    
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class _DREXUSB61MK2Events_SinkHelper : _DREXUSB61MK2Events {
        
        public _DREXUSB61MK2Events_OnEventMsgEventHandler m_OnEventMsgDelegate;

        /// <summary>
        /// Cookie returned by Advise; Unadvise needs it to detach this sink.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// Called by COM through the advised connection. It does nothing while no delegate is set.
        /// </summary>
        public void OnEventMsg(int wParam, int lParam) {
            if ((m_OnEventMsgDelegate != null)) {
                m_OnEventMsgDelegate(wParam, lParam);
            }
        }

        internal _DREXUSB61MK2Events_SinkHelper() {
            m_dwCookie = 0;
            m_OnEventMsgDelegate = null;
        }
    }

    internal sealed class _DREXUSB61MK2Events_EventProvider : _DREXUSB61MK2Events_Event, IDisposable {
        
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        /// <summary>
        /// Runs lazily under the lock on the first subscription. It also creates a fresh helper
        /// list alongside the connection point.
        /// </summary>
        private void Init() {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint pCP = null;
            Guid eventInterfaceId = typeof(_DREXUSB61MK2Events).GUID;
            this.m_ConnectionPointContainer.FindConnectionPoint(ref eventInterfaceId, out pCP);
            this.m_ConnectionPoint = pCP;
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        public void add_OnEventMsg(_DREXUSB61MK2Events_OnEventMsgEventHandler handler) {
            bool lockTaken = false;
            try {
                // Locks on this instance so that add and remove cannot interleave their updates to
                // the list and the connection point.
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DREXUSB61MK2Events_SinkHelper helper = new _DREXUSB61MK2Events_SinkHelper();
                int cookie = 0;
                // Advise happens before the delegate is assigned. An event arriving in that gap
                // reaches a helper with a null delegate and is dropped.
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_OnEventMsgDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Removes only the first helper whose delegate equals handler. A handler that was never
        /// added leaves everything unchanged.
        /// </summary>
        public void remove_OnEventMsg(_DREXUSB61MK2Events_OnEventMsgEventHandler handler) {
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if ((this.m_aEventSinkHelpers != null)) {
                    int helperIdx = 0;
                    int count = this.m_aEventSinkHelpers.Count;
                    if ((0 < count)) {
                        do {
                            _DREXUSB61MK2Events_SinkHelper helper = ((_DREXUSB61MK2Events_SinkHelper)(this.m_aEventSinkHelpers[helperIdx]));
                            if (((helper.m_OnEventMsgDelegate != null) 
                                        && helper.m_OnEventMsgDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(helperIdx);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // count is the size before removal, so count > 1 means other sinks
                                // remain. With one helper, count is 1: the connection point is
                                // released and both fields become null, so the next add runs Init
                                // again.
                                if ((count > 1)) {
                                    break;
                                }
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            helperIdx = (helperIdx + 1);
                        }
                        while ((helperIdx < count));
                    }
                }
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// The explicit interface event routes += and -= to the two methods above.
        /// </summary>
        event _DREXUSB61MK2Events_OnEventMsgEventHandler _DREXUSB61MK2Events_Event.OnEventMsg {
            add { this.add_OnEventMsg(value); }
            remove { this.remove_OnEventMsg(value); }
        }

        /// <summary>
        /// The cast throws InvalidCastException if container does not implement
        /// IConnectionPointContainer.
        /// </summary>
        public _DREXUSB61MK2Events_EventProvider(object container) {
            this.m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(container));
        }

        public void Dispose() {
            // Invokes Object.Finalize through reflection on this instance, then suppresses any
            // later finalization by the garbage collector.
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            GC.SuppressFinalize(this);
        }
    }
}

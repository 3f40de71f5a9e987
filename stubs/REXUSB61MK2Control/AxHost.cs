// Stand-in for Windows Forms' ActiveX host (System.Windows.Forms.AxHost), which cannot create a
// control under Mono. It holds only what the control wrapper and the forms' designers use, and
// hosts the stand-in of the adapter's ActiveX control (ControlProxy) instead of a COM object.
namespace AxREXUSB61MK2Lib
{
    using System;
    using System.ComponentModel;
    using System.Windows.Forms;

    public class AxHost : Control, ISupportInitialize
    {
        private object ocx;

        protected AxHost(string clsid)
        {
        }

        public System.Windows.Forms.AxHost.State OcxState { get; set; }

        public void BeginInit()
        {
        }

        /// <summary>
        /// Creates the control, then lets the wrapper take its interface and connect its events.
        /// </summary>
        public void EndInit()
        {
            this.ocx = new ControlProxy(Adapter.Instance).GetTransparentProxy();
            this.AttachInterfaces();
            this.CreateSink();
        }

        protected object GetOcx()
        {
            return this.ocx;
        }

        protected virtual void AttachInterfaces()
        {
        }

        protected virtual void CreateSink()
        {
        }

        protected virtual void DetachSink()
        {
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && this.ocx != null)
            {
                this.DetachSink();
                this.ocx = null;
            }
            base.Dispose(disposing);
        }

        [AttributeUsage(AttributeTargets.Class)]
        public sealed class ClsidAttribute : Attribute
        {
            public ClsidAttribute(string clsid)
            {
            }
        }

        public enum ActiveXInvokeKind
        {
            MethodInvoke,
            PropertyGet,
            PropertySet
        }

        public class InvalidActiveXStateException : Exception
        {
            public InvalidActiveXStateException(string name, ActiveXInvokeKind kind)
                : base(name + " (" + kind + ") needs the control, which has not been created.")
            {
            }
        }

        /// <summary>
        /// Connects an event sink to the adapter behind the control until Disconnect.
        /// </summary>
        public class ConnectionPointCookie
        {
            private readonly Adapter adapter;
            private REXUSB61MK2Lib._DREXUSB61MK2Events sink;

            public ConnectionPointCookie(object source, object sink, Type eventInterface)
            {
                this.adapter = ((ControlProxy)System.Runtime.Remoting.RemotingServices.GetRealProxy(source)).Adapter;
                this.sink = (REXUSB61MK2Lib._DREXUSB61MK2Events)sink;
                this.adapter.Advise(this.sink);
            }

            public void Disconnect()
            {
                this.adapter.Unadvise(this.sink);
                this.sink = null;
            }
        }
    }
}

// Stand-in for the adapter's ActiveX control: a transparent proxy for its dispatch interface
// that, as IDispatch would, hands each call by member name to the adapter model.
namespace AxREXUSB61MK2Lib
{
    using System;
    using System.Reflection;
    using System.Runtime.Remoting.Messaging;
    using System.Runtime.Remoting.Proxies;

    internal sealed class ControlProxy : RealProxy
    {
        internal ControlProxy(Adapter adapter)
            : base(typeof(REXUSB61MK2Lib._DREXUSB61MK2))
        {
            this.Adapter = adapter;
        }

        internal Adapter Adapter { get; }

        public override IMessage Invoke(IMessage msg)
        {
            IMethodCallMessage call = (IMethodCallMessage)msg;
            MethodInfo member = typeof(Adapter).GetMethod(call.MethodName);
            if (member == null)
            {
                return new ReturnMessage(new MissingMethodException("REXUSB61MK2", call.MethodName), call);
            }
            object[] args = call.Args;
            try
            {
                object result = member.Invoke(this.Adapter, args);
                return new ReturnMessage(result, args, args.Length, call.LogicalCallContext, call);
            }
            catch (TargetInvocationException e)
            {
                return new ReturnMessage(e.InnerException, call);
            }
        }
    }
}

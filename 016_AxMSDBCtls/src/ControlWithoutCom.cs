namespace AxMSDBCtls
{
    using System;
    using System.Reflection;
    using System.Windows.Forms;

    /// <summary>
    /// Where AxHost cannot create an ActiveX control (no COM), the class carrying the host's CLSID
    /// in the assembly MSDBCtls beside the program stands in for the control, and each of its
    /// managed events is connected to the multicaster's method of the same name.
    /// </summary>
    internal static class ControlWithoutCom
    {
        internal static object Create(Type host)
        {
            Guid clsid = new Guid(((AxHost.ClsidAttribute)Attribute.GetCustomAttribute(host, typeof(AxHost.ClsidAttribute))).Value);
            return Activator.CreateInstance(Array.Find(Assembly.Load("MSDBCtls").GetTypes(), t => t.GUID == clsid));
        }

        internal static void Connect(object control, Type events, object multicaster)
        {
            foreach (EventInfo e in events.GetEvents())
            {
                e.AddEventHandler(control, Delegate.CreateDelegate(e.EventHandlerType, multicaster, e.Name));
            }
        }
    }
}

using System.Runtime.InteropServices;

namespace PCIGPIBAXLib
{
    /// <summary>
    /// Managed event interface of the control: OnEventMsg is served by the event provider, which
    /// advises a sink helper on the control's connection point.
    /// </summary>
    [ComEventInterface(typeof(_DPCIGPIBAXEvents), typeof(_DPCIGPIBAXEvents_EventProvider))]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ComVisible(false)]
    public interface _DPCIGPIBAXEvents_Event
    {
        event _DPCIGPIBAXEvents_OnEventMsgEventHandler OnEventMsg;
    }

    /// <summary>
    /// Coclass interface of the control: its methods and its events.
    /// </summary>
    [ComImport, Guid("CCD2E866-8A58-46D7-A97D-22A2265A7073"), CoClass(typeof(PCIGPIBAXClass))]
    public interface PCIGPIBAX : _DPCIGPIBAX, _DPCIGPIBAXEvents_Event
    {
    }

    internal sealed partial class _DPCIGPIBAXEvents_EventProvider
    {
        event _DPCIGPIBAXEvents_OnEventMsgEventHandler _DPCIGPIBAXEvents_Event.OnEventMsg
        {
            add { add_OnEventMsg(value); }
            remove { remove_OnEventMsg(value); }
        }
    }
}

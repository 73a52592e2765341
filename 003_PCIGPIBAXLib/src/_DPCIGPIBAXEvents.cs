/*
 * Declares the outgoing dispatch interface the control uses to report events, with one member
 * carrying two short values. It also declares a managed delegate whose signature mirrors that
 * member, so handlers can be typed against it.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace PCIGPIBAXLib
{
    [ComImport, TypeLibType(TypeLibTypeFlags.FDispatchable), Guid("EB8584EF-5C38-4D62-AFC4-7F3368F0E778"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DPCIGPIBAXEvents
    {
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(1)]
        void OnEventMsg(short wParam, short lParam);
    }
    /// <summary>
    /// ComVisible(false) keeps the delegate out of anything exported to COM; only its matching
    /// parameter list links it to OnEventMsg.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DPCIGPIBAXEvents_OnEventMsgEventHandler(short wParam, short lParam);
}

/*
 * Declares a late-bound COM dispatch interface through which managed code calls an ActiveX
 * control's methods. The CLR routes each call through IDispatch::Invoke using the member's DispId,
 * so the numbers, not the declaration order, pick the target. Strings cross as BSTRs, and scalar
 * results come back through ref parameters. Most methods hand the component's int result straight
 * to the caller. No method bodies exist here: the runtime supplies them once the interface is
 * obtained from a live instance of the control.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace PCIGPIBAXLib
{
    /// <summary>
    /// The Guid must equal the dispinterface identifier in the control's type library, or casting a
    /// control object to this interface fails. FHidden only keeps the interface out of type-library
    /// browsers; it does not limit calls.
    /// </summary>
    [ComImport, Guid("CCD2E866-8A58-46D7-A97D-22A2265A7073"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FHidden)]
    public interface _DPCIGPIBAX
    {
        /// <summary>
        /// Each ref short is passed by reference, so the component can write the three values into
        /// the caller's variables. C# still requires them to be assigned before the call, even
        /// though they serve as results.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(1)]
        int gpcardinfo(ref short pSlotNo, ref short pIOBase, ref short pIrqNo);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(2)]
        int gpinit(short GpAdrs, short IOBase, short IrqNo);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(3)]
        int gpcli();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(4)]
        int gpren();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(5)]
        int gpclr([MarshalAs(UnmanagedType.BStr)] string adrs);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(6)]
        int gpmyadr();

        /// <summary>
        /// Both arguments are marshalled as BSTRs: the runtime allocates a COM string for each for
        /// the duration of the call and frees it afterwards.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(7)]
        int gpwrt([MarshalAs(UnmanagedType.BStr)] string adrs, [MarshalAs(UnmanagedType.BStr)] string buf);

        /// <summary>
        /// Returns nothing, so unlike most of its neighbours this call gives the caller no status
        /// value to check.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(8)]
        void gpwait(int WaitSecTime);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(9)]
        int gptrg([MarshalAs(UnmanagedType.BStr)] string adrs);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(10)]
        int gpwsrq(int WaitTime);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(11)]
        int gpwsrqb(int WaitTime);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(12)]
        int gprds([MarshalAs(UnmanagedType.BStr)] string adrs, ref short status_byte);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(13)]
        int gprds1([MarshalAs(UnmanagedType.BStr)] string adrs, ref short status_byte);

        /// <summary>
        /// With ref and BStr, the caller's string goes in and whatever string the component returns
        /// replaces the caller's variable. bufLen is a separate argument, and nothing in this
        /// declaration ties it to the string's actual length.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(14)]
        int gpred([MarshalAs(UnmanagedType.BStr)] string adrs, [MarshalAs(UnmanagedType.BStr)] ref string buf, int bufLen);

        /// <summary>
        /// Same pattern as the call above, but with no address argument.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(15)]
        int gpred1([MarshalAs(UnmanagedType.BStr)] ref string buf, int bufLen);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(16)]
        int gpred2([MarshalAs(UnmanagedType.BStr)] string adrs, [MarshalAs(UnmanagedType.BStr)] ref string buf, int bufLen);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(17)]
        int gpredrst();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(18)]
        int gpsrq(int hWnd, int SrqMode);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(19)]
        int gplcl([MarshalAs(UnmanagedType.BStr)] string adrs);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(20)]
        int gpllo();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(21)]
        int gptmout(int SecTime);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(22)]
        int gpdelay(int UsecTime);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(23)]
        int gpsetdelay(int DelayTime);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(24)]
        int gpcount();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(25)]
        int gpdelm([MarshalAs(UnmanagedType.BStr)] string mode, int dlm);

        /// <summary>
        /// Both values are passed by reference, so the component may read and overwrite each of
        /// them.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(26)]
        void gpstrtodbl(ref short bPoint, ref double val);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(27)]
        double gpstrtoflt(ref short bPoint, ref float val);

        /// <summary>
        /// buf is a single short passed by reference, with bufLen as an independent count. The
        /// declaration carries no array, and the runtime checks bufLen against nothing.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(28)]
        int gptfrout([MarshalAs(UnmanagedType.BStr)] string adrs, int bufLen, ref short buf);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(29)]
        int gptfroutunt([MarshalAs(UnmanagedType.BStr)] string adrs, int bufLen, ref short buf);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(30)]
        int gptfrin([MarshalAs(UnmanagedType.BStr)] string adrs, int bufLen, ref short buf);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(31)]
        int gptfrinit([MarshalAs(UnmanagedType.BStr)] string adrs);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(32)]
        int gptfrins(int bufLen, ref short buf);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(33)]
        void gptfrend();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(34)]
        int gpwtb([MarshalAs(UnmanagedType.BStr)] string buf);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(35)]
        int gpsrqcheck();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(36)]
        int gpwrtd([MarshalAs(UnmanagedType.BStr)] string buf, int bufLen);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(37)]
        int gptfroutd(int bufLen, ref short buf);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(38)]
        int gpredd([MarshalAs(UnmanagedType.BStr)] ref string buf, int bufLen);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(39)]
        int gpredah([MarshalAs(UnmanagedType.BStr)] string adrs, [MarshalAs(UnmanagedType.BStr)] ref string buf, int bufLen);

        /// <summary>
        /// Here the address string is both input and output, unlike the by-value address strings
        /// elsewhere, and adrsLen is passed beside it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(40)]
        int gpfindlstn([MarshalAs(UnmanagedType.BStr)] ref string adrs, int adrsLen);

        /// <summary>
        /// DispId -552 lies in the negative range OLE reserves for standard members, outside the
        /// control's own numbering, which runs from 1 to 40.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(-552)]
        void AboutBox();
    }
}

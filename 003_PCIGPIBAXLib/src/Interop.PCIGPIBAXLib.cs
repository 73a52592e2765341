/*
 * Exposes a COM control to managed code and relays its events to managed handlers. PCIGPIBAXClass
 * is an imported COM class, and its methods carry no managed body, so every call goes across COM
 * to the control, picked by the dispatch ID on each member. The control raises events through the
 * _DPCIGPIBAXEvents source interface named on that class. _DPCIGPIBAXEvents_SinkHelper implements
 * that interface and forwards each callback to whatever delegate it currently holds.
 */
namespace PCIGPIBAXLib
{
	using System;
	using System.Runtime.CompilerServices;
	using System.Runtime.InteropServices;

	/// <summary>
	/// The control calls this object when it raises an event. It holds one delegate and one integer
	/// so the code that hooks it up can keep both together. ClassInterface None means COM sees only
	/// the event interface it implements, not an extra generated class interface.
	/// </summary>
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	[ClassInterface(ClassInterfaceType.None)]
	public sealed class _DPCIGPIBAXEvents_SinkHelper : _DPCIGPIBAXEvents
	{
		/// <summary>
		/// Public and null at first, so the event is dropped until a handler is stored here;
		/// replacing it swaps the handler for later events.
		/// </summary>
		public _DPCIGPIBAXEvents_OnEventMsgEventHandler m_OnEventMsgDelegate;

		/// <summary>
		/// Public so code outside this class can store and read it; nothing here reads it after the
		/// constructor sets it to 0.
		/// </summary>
		public int m_dwCookie;

		/// <summary>
		/// The two short arguments are passed on unchanged, for example (3, 0) reaches the handler
		/// as (3, 0).
		/// </summary>
		public void OnEventMsg(short lEventMsg, short lErrorMsg)
		{
			// With no delegate stored, the event is ignored without error, so the control never
			// sees a failure from an unhooked sink.
			if (this.m_OnEventMsgDelegate != null)
			{
				this.m_OnEventMsgDelegate(lEventMsg, lErrorMsg);
				return;
			}
		}

		/// <summary>
		/// Internal, so only code in this assembly can create a sink; both fields start empty.
		/// </summary>
		internal _DPCIGPIBAXEvents_SinkHelper()
		{
			this.m_dwCookie = 0;
			this.m_OnEventMsgDelegate = null;
		}
	}

	/// <summary>
	/// With ComImport and a Guid, new on this class creates the COM object with that class ID
	/// instead of running managed construction. The source-interface string is a null-separated
	/// list of interface names ending in an empty entry, so it names exactly one event interface.
	/// </summary>
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FControl)]
	[ClassInterface(ClassInterfaceType.None)]
	[ComSourceInterfaces("PCIGPIBAXLib._DPCIGPIBAXEvents\0\0")]
	[Guid("0D609E86-4C65-4EC6-9DF1-335683F4531D")]
	public class PCIGPIBAXClass : _DPCIGPIBAX, PCIGPIBAX, _DPCIGPIBAXEvents_Event
	{
		/// <summary>
		/// The runtime supplies add and remove here, connecting a handler to the control's
		/// OnEventMsg callback; the handler receives the event's two shorts.
		/// </summary>
		public virtual extern event _DPCIGPIBAXEvents_OnEventMsgEventHandler OnEventMsg;

		/// <summary>
		/// PreserveSig keeps each signature exactly as declared, so the int results come back to
		/// the caller as plain values and are not turned into exceptions. The three ref arguments
		/// let the control write a value back into each variable.
		/// </summary>
		[DispId(1)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern int gpcardinfo(ref short pSlotNo, ref short pIOBase, ref short pIrqNo);

		[DispId(2)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern int gpinit(short GpAdrs, short IOBase, short IrqNo);

		[DispId(3)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern int gpcli();

		[DispId(4)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern int gpren();

		[DispId(5)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern int gpclr([MarshalAs(UnmanagedType.BStr)] string adrs);

		[DispId(6)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern int gpmyadr();

		[DispId(7)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern int gpwrt([MarshalAs(UnmanagedType.BStr)] string adrs, [MarshalAs(UnmanagedType.BStr)] string buf);

		[DispId(8)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern void gpwait(int WaitSecTime);

		[DispId(9)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern int gptrg([MarshalAs(UnmanagedType.BStr)] string adrs);

		[DispId(10)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern int gpwsrq(int WaitTime);

		[DispId(11)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern int gpwsrqb(int WaitTime);

		[DispId(12)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern int gprds([MarshalAs(UnmanagedType.BStr)] string adrs, ref short status_byte);

		[DispId(13)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern int gprds1([MarshalAs(UnmanagedType.BStr)] string adrs, ref short status_byte);

		/// <summary>
		/// The BStr buffer is passed by ref, so the control can hand back a new string that
		/// replaces the caller's; bufLen is passed to the control as a separate int.
		/// </summary>
		[DispId(14)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern int gpred([MarshalAs(UnmanagedType.BStr)] string adrs, [MarshalAs(UnmanagedType.BStr)] ref string buf, int bufLen);

		/// <summary>
		/// Unlike gpred and gpred2, this read takes no address string, only the buffer and its
		/// length.
		/// </summary>
		[DispId(15)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern int gpred1([MarshalAs(UnmanagedType.BStr)] ref string buf, int bufLen);

		[DispId(16)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern int gpred2([MarshalAs(UnmanagedType.BStr)] string adrs, [MarshalAs(UnmanagedType.BStr)] ref string buf, int bufLen);

		[DispId(17)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern int gpredrst();

		[DispId(18)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern int gpsrq(int hWnd, int SrqMode);

		[DispId(19)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern int gplcl([MarshalAs(UnmanagedType.BStr)] string adrs);

		[DispId(20)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern int gpllo();

		[DispId(21)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern int gptmout(int SecTime);

		[DispId(22)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern int gpdelay(int UsecTime);

		[DispId(23)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern int gpsetdelay(int DelayTime);

		[DispId(24)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern int gpcount();

		[DispId(25)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern int gpdelm([MarshalAs(UnmanagedType.BStr)] string mode, int dlm);

		/// <summary>
		/// Both arguments are ref, so results come back through them; the method itself returns
		/// nothing.
		/// </summary>
		[DispId(26)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern void gpstrtodbl(ref short bPoint, ref double val);

		/// <summary>
		/// Takes the same ref short first argument as gpstrtodbl, but its second argument is a
		/// float and it also returns a double.
		/// </summary>
		[DispId(27)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern double gpstrtoflt(ref short bPoint, ref float val);

		/// <summary>
		/// buf is a single short passed by reference, so the control receives that variable's
		/// address; bufLen travels as its own int.
		/// </summary>
		[DispId(28)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern int gptfrout([MarshalAs(UnmanagedType.BStr)] string adrs, int bufLen, ref short buf);

		[DispId(29)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern int gptfroutunt([MarshalAs(UnmanagedType.BStr)] string adrs, int bufLen, ref short buf);

		[DispId(30)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern int gptfrin([MarshalAs(UnmanagedType.BStr)] string adrs, int bufLen, ref short buf);

		[DispId(31)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern int gptfrinit([MarshalAs(UnmanagedType.BStr)] string adrs);

		[DispId(32)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern int gptfrins(int bufLen, ref short buf);

		[DispId(33)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern void gptfrend();

		[DispId(34)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern int gpwtb([MarshalAs(UnmanagedType.BStr)] string buf);

		[DispId(35)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern int gpsrqcheck();

		[DispId(36)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern int gpwrtd([MarshalAs(UnmanagedType.BStr)] string buf, int bufLen);

		[DispId(37)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern int gptfroutd(int bufLen, ref short buf);

		[DispId(38)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern int gpredd([MarshalAs(UnmanagedType.BStr)] ref string buf, int bufLen);

		[DispId(39)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern int gpredah([MarshalAs(UnmanagedType.BStr)] string adrs, [MarshalAs(UnmanagedType.BStr)] ref string buf, int bufLen);

		/// <summary>
		/// adrs is in and out here: the control may replace the caller's string, with adrsLen
		/// passed beside it.
		/// </summary>
		[DispId(40)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern int gpfindlstn([MarshalAs(UnmanagedType.BStr)] ref string adrs, int adrsLen);

		/// <summary>
		/// Uses a negative, reserved dispatch ID instead of the 1 to 40 run above, so it is looked
		/// up apart from the numbered methods.
		/// </summary>
		[DispId(-552)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern void AboutBox();
	}
}

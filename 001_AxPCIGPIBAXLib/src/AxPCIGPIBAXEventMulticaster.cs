using System.Windows.Forms;
using System.Runtime.InteropServices;

namespace AxPCIGPIBAXLib
{
	/// <summary>
	///A class used to multicast events to an arbitrary number of subscribers.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	public class AxPCIGPIBAXEventMulticaster : PCIGPIBAXLib._DPCIGPIBAXEvents
	{
		/// <summary>
		/// The associated control
		/// </summary>
		private AxPCIGPIBAX parent;
		/// <summary>
		/// Constructor
		/// </summary>
		/// <param name="parent">The associated control.</param>
		public AxPCIGPIBAXEventMulticaster(AxPCIGPIBAX parent)
		{
			this.parent = parent;
		}
		/// <summary>
		/// Called through the event interface; each notification gets its own argument holding both
		/// values unchanged.
		/// </summary>
		public virtual void OnEventMsg( short wParam, short lParam)
		{
			_DPCIGPIBAXEvents_OnEventMsgEvent e = new _DPCIGPIBAXEvents_OnEventMsgEvent(wParam, lParam );
			// The control is passed as sender, so handlers see it rather than this multicaster.
			parent.RaiseOnOnEventMsg( parent, e);
		}
	}
}

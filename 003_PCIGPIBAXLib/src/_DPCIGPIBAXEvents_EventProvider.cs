/*
 * Connects .NET subscribers to the OnEventMsg event of a COM object through its connection point.
 * The constructor keeps the object cast to a connection point container, and the first add looks
 * up the connection point and creates the sink list. Each added handler gets its own sink helper,
 * advised on the point, and the helper keeps the returned cookie. A removal unadvises the first
 * helper holding an equal delegate, and releases the point once no helpers remain, so a later add
 * runs setup again. Adds and removes hold a lock on this instance.
 */
namespace PCIGPIBAXLib {
    using System;
    using System.Collections;
    using System.Reflection;
    using System.Threading;
    using System.Security.Permissions;
    using System.Runtime.InteropServices;
    internal sealed partial class _DPCIGPIBAXEvents_EventProvider : _DPCIGPIBAXEvents_Event, IDisposable {
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        private ArrayList m_aEventSinkHelpers;
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        private void Init() {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint pConnectionPoint = null;
            // Identifier of the event interface that FindConnectionPoint looks up on the
            // container; its bytes are used as given.
            Guid g = new Guid(new byte[] {0xef, 0x84, 0x85, 0xeb, 0x38, 0x5c, 0x62, 0x4d, 0xaf, 0xc4, 0x7f, 0x33, 0x68, 0xf0, 0xe7, 0x78});
            m_ConnectionPointContainer.FindConnectionPoint(ref g, out pConnectionPoint);
            m_ConnectionPoint = pConnectionPoint;
            m_aEventSinkHelpers = new ArrayList();
        }
        public void add_OnEventMsg(_DPCIGPIBAXEvents_OnEventMsgEventHandler handler) {
            Monitor.Enter(this);
            try {
                // A null point means setup has not run yet or the last handler was removed, and
                // Init then rebuilds both the point and the list.
                if (m_ConnectionPoint == null) {
                    Init();
                }
                _DPCIGPIBAXEvents_SinkHelper helper = new _DPCIGPIBAXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                // The cookie is kept so that a removal can unadvise exactly this sink.
                helper.m_dwCookie = cookie;
                helper.m_OnEventMsgDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                Monitor.Exit(this);
            }
        }
        public void remove_OnEventMsg(_DPCIGPIBAXEvents_OnEventMsgEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (m_aEventSinkHelpers != null) {
                    int count = m_aEventSinkHelpers.Count;
                    // The loop stops right after RemoveAt, so shifting indexes cannot skip
                    // anything; a handler added twice loses only its first match.
                    for (int index = 0; index < count; index ++) {
                        _DPCIGPIBAXEvents_SinkHelper helper = (_DPCIGPIBAXEvents_SinkHelper) m_aEventSinkHelpers[index];
                        if ((helper.m_OnEventMsgDelegate != null) && helper.m_OnEventMsgDelegate.Equals(handler)) {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // A count of one was taken before the removal, so the list is now
                            // empty.
                            if (count == 1) {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                Monitor.Exit(this);
            }
        }
        public _DPCIGPIBAXEvents_EventProvider(object container) {
            this.m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer) container;
        }
        public void Dispose() {
            typeof(object).GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(this, null);
            GC.SuppressFinalize(this);
        }
    }
}

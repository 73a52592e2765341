/*
 * Hosts a COM ActiveX control in a Windows Forms control so it can sit on a form and be called
 * from managed code. Each public method checks that the control's interface is in the ocx field,
 * forwards its arguments unchanged and returns what the control returns. The ocx field is filled
 * in one of two ways: by AttachInterfaces once AxHost has created the COM control, or by the
 * CreateHandle fallback, which creates a managed class with the same CLSID. The control's events
 * reach an event multicaster through a COM connection point made in CreateSink, or through a
 * managed subscription in the fallback. OnEventMsg is raised to users through RaiseOnOnEventMsg.
 */
namespace AxPCIGPIBAXLib
{
    using System;
    using System.ComponentModel;
    using System.Reflection;
    using System.Windows.Forms;

    /// <summary>
    /// The CreateHandle fallback reads this CLSID back to find its replacement type. DefaultEvent
    /// makes OnEventMsg the event the designer wires up when the control is double-clicked.
    /// </summary>
    [AxHost.Clsid("{0d609e86-4c65-4ec6-9df1-335683f4531d}")]
    [DesignTimeVisible(true), DefaultEvent("OnEventMsg")]
    public class AxPCIGPIBAX : AxHost
    {
        /// <summary>
        /// Interface of the running control, null until AttachInterfaces or the CreateHandle
        /// fallback sets it; every forwarding method tests it before calling through.
        /// </summary>
        private PCIGPIBAXLib._DPCIGPIBAX ocx;
        /// <summary>
        /// Created with this host, either in CreateSink or in the CreateHandle fallback; it is the
        /// object that receives the control's events.
        /// </summary>
        private AxPCIGPIBAXEventMulticaster eventMulticaster;
        /// <summary>
        /// Stays null when CreateSink fails or the fallback path runs; DetachSink's Disconnect then
        /// throws, and the exception is swallowed there.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;
        
        /// <summary>
        /// The base constructor receives the same GUID as the Clsid attribute, but as a separate
        /// string, so both copies must change together.
        /// </summary>
        public AxPCIGPIBAX() : 
                base("0d609e86-4c65-4ec6-9df1-335683f4531d")
        {
            // Registers AboutBox as the handler AxHost calls for its about box; like every other
            // method, it throws if the control's interface is not yet attached.
            SetAboutBoxDelegate(new AxHost.AboutBoxDelegate(AboutBox));
        }
        
        /// <summary>
        /// Raised only through RaiseOnOnEventMsg; handlers receive a sender and an argument object
        /// that carries two short values.
        /// </summary>
        public event _DPCIGPIBAXEvents_OnEventMsgEventHandler OnEventMsg;

        /// <summary>
        /// Every method below follows this pattern: if ocx is null, it throws
        /// InvalidActiveXStateException naming itself; otherwise it forwards its arguments and
        /// returns the control's result. The three ref arguments let the control write values back
        /// into the caller's variables.
        /// </summary>
        public virtual int gpcardinfo(ref short pSlotNo, ref short pIOBase, ref short pIrqNo)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("gpcardinfo", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.gpcardinfo(ref pSlotNo, ref pIOBase, ref pIrqNo);
        }
        
        public virtual int gpinit(short gpAdrs, short iOBase, short irqNo)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("gpinit", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.gpinit(gpAdrs, iOBase, irqNo);
        }
        
        public virtual int gpcli()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("gpcli", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.gpcli();
        }
        
        public virtual int gpren()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("gpren", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.gpren();
        }
        
        /// <summary>
        /// adrs goes to the control exactly as given; the host neither parses nor checks it.
        /// </summary>
        public virtual int gpclr(string adrs)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("gpclr", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.gpclr(adrs);
        }
        
        public virtual int gpmyadr()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("gpmyadr", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.gpmyadr();
        }
        
        public virtual int gpwrt(string adrs, string buf)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("gpwrt", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.gpwrt(adrs, buf);
        }
        
        /// <summary>
        /// Returns nothing, so the caller gets no status value from this call, unlike the
        /// int-returning methods.
        /// </summary>
        public virtual void gpwait(int waitSecTime)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("gpwait", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.gpwait(waitSecTime);
        }
        
        public virtual int gptrg(string adrs)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("gptrg", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.gptrg(adrs);
        }
        
        public virtual int gpwsrq(int waitTime)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("gpwsrq", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.gpwsrq(waitTime);
        }
        
        public virtual int gpwsrqb(int waitTime)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("gpwsrqb", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.gpwsrqb(waitTime);
        }
        
        /// <summary>
        /// status_byte is passed by reference, so whatever the control writes into it is in the
        /// caller's variable after the call.
        /// </summary>
        public virtual int gprds(string adrs, ref short status_byte)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("gprds", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.gprds(adrs, ref status_byte);
        }
        
        public virtual int gprds1(string adrs, ref short status_byte)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("gprds1", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.gprds1(adrs, ref status_byte);
        }
        
        /// <summary>
        /// buf is a ref string, so the control may replace the caller's string. bufLen is forwarded
        /// as given and is not compared with buf's length here.
        /// </summary>
        public virtual int gpred(string adrs, ref string buf, int bufLen)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("gpred", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.gpred(adrs, ref buf, bufLen);
        }
        
        public virtual int gpred1(ref string buf, int bufLen)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("gpred1", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.gpred1(ref buf, bufLen);
        }
        
        public virtual int gpred2(string adrs, ref string buf, int bufLen)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("gpred2", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.gpred2(adrs, ref buf, bufLen);
        }
        
        public virtual int gpredrst()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("gpredrst", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.gpredrst();
        }
        
        /// <summary>
        /// hWnd is a plain int forwarded unchanged; the host does not check it or relate it to its
        /// own window handle.
        /// </summary>
        public virtual int gpsrq(int hWnd, int srqMode)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("gpsrq", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.gpsrq(hWnd, srqMode);
        }
        
        public virtual int gplcl(string adrs)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("gplcl", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.gplcl(adrs);
        }
        
        public virtual int gpllo()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("gpllo", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.gpllo();
        }
        
        public virtual int gptmout(int secTime)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("gptmout", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.gptmout(secTime);
        }
        
        public virtual int gpdelay(int usecTime)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("gpdelay", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.gpdelay(usecTime);
        }
        
        public virtual int gpsetdelay(int delayTime)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("gpsetdelay", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.gpsetdelay(delayTime);
        }
        
        public virtual int gpcount()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("gpcount", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.gpcount();
        }
        
        public virtual int gpdelm(string mode, int dlm)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("gpdelm", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.gpdelm(mode, dlm);
        }
        
        public virtual void gpstrtodbl(ref short bPoint, ref double val)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("gpstrtodbl", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.gpstrtodbl(ref bPoint, ref val);
        }
        
        /// <summary>
        /// Returns the control's double result, while val, a float, comes back through its
        /// reference.
        /// </summary>
        public virtual double gpstrtoflt(ref short bPoint, ref float val)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("gpstrtoflt", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.gpstrtoflt(ref bPoint, ref val);
        }
        
        /// <summary>
        /// buf is a single short passed by reference alongside bufLen; both go to the control
        /// unchanged, and this method puts no rule on how they relate.
        /// </summary>
        public virtual int gptfrout(string adrs, int bufLen, ref short buf)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("gptfrout", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.gptfrout(adrs, bufLen, ref buf);
        }
        
        public virtual int gptfroutunt(string adrs, int bufLen, ref short buf)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("gptfroutunt", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.gptfroutunt(adrs, bufLen, ref buf);
        }
        
        public virtual int gptfrin(string adrs, int bufLen, ref short buf)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("gptfrin", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.gptfrin(adrs, bufLen, ref buf);
        }
        
        public virtual int gptfrinit(string adrs)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("gptfrinit", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.gptfrinit(adrs);
        }
        
        /// <summary>
        /// Like gptfrout but without an address argument; the same by-reference short and length
        /// pass straight through.
        /// </summary>
        public virtual int gptfrins(int bufLen, ref short buf)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("gptfrins", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.gptfrins(bufLen, ref buf);
        }
        
        /// <summary>
        /// Returns nothing, like gpwait and gpstrtodbl, so the control reports no status through
        /// this call.
        /// </summary>
        public virtual void gptfrend()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("gptfrend", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.gptfrend();
        }
        
        public virtual int gpwtb(string buf)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("gpwtb", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.gpwtb(buf);
        }
        
        public virtual int gpsrqcheck()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("gpsrqcheck", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.gpsrqcheck();
        }
        
        public virtual int gpwrtd(string buf, int bufLen)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("gpwrtd", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.gpwrtd(buf, bufLen);
        }
        
        public virtual int gptfroutd(int bufLen, ref short buf)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("gptfroutd", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.gptfroutd(bufLen, ref buf);
        }
        
        public virtual int gpredd(ref string buf, int bufLen)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("gpredd", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.gpredd(ref buf, bufLen);
        }
        
        public virtual int gpredah(string adrs, ref string buf, int bufLen)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("gpredah", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.gpredah(adrs, ref buf, bufLen);
        }
        
        /// <summary>
        /// adrs is by reference here, so the control can hand a string back to the caller; adrsLen
        /// is forwarded without checks.
        /// </summary>
        public virtual int gpfindlstn(ref string adrs, int adrsLen)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("gpfindlstn", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.gpfindlstn(ref adrs, adrsLen);
        }
        
        /// <summary>
        /// Also reached through the delegate registered in the constructor.
        /// </summary>
        public virtual void AboutBox()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("AboutBox", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.AboutBox();
        }
        
        /// <summary>
        /// If building the multicaster or the connection point throws, the exception is swallowed.
        /// The host still loads, but no connection point links the control's events, and cookie
        /// stays null.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxPCIGPIBAXEventMulticaster(this);
                // Ties the multicaster to the control's _DPCIGPIBAXEvents source interface; if the
                // cookie cannot be built, for example when ocx is null, the catch below absorbs
                // the failure.
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(PCIGPIBAXLib._DPCIGPIBAXEvents));
            }
            catch (System.Exception)
            {
            }
        }
        
        /// <summary>
        /// Where AxHost cannot create the ActiveX control (no COM), the class carrying this CLSID
        /// in the assembly PCIGPIBAX beside the program is created instead, and its events reach the
        /// multicaster through its managed event interface (Mono can't make the connection point,
        /// and a ConnectionPointCookie whose constructor failed still throws when finalized); the
        /// host then has no window of its own.
        /// </summary>
        protected override void CreateHandle()
        {
            // Only NotSupportedException triggers the fallback; any other exception from
            // base.CreateHandle propagates to the caller.
            try
            {
                base.CreateHandle();
            }
            catch (NotSupportedException)
            {
                // This guard stops a second CreateHandle call from creating another instance and
                // subscribing again, which would deliver every event twice.
                if (this.ocx == null)
                {
                    // The GUID comes from this class's own Clsid attribute, so the lookup follows
                    // that attribute if it is changed.
                    Guid clsid = new Guid(((AxHost.ClsidAttribute)Attribute.GetCustomAttribute(typeof(AxPCIGPIBAX), typeof(AxHost.ClsidAttribute))).Value);
                    // Takes the first type whose GUID equals the CLSID. Assembly.Load throws if
                    // the assembly cannot be found. If no type matches, Array.Find returns null
                    // and CreateInstance throws ArgumentNullException, which escapes CreateHandle.
                    Type control = Array.Find(Assembly.Load("PCIGPIBAX").GetTypes(), t => t.GUID == clsid);
                    // The type needs a public parameterless constructor and must implement
                    // _DPCIGPIBAX; otherwise CreateInstance or this cast throws.
                    this.ocx = (PCIGPIBAXLib._DPCIGPIBAX)Activator.CreateInstance(control);
                    // Built here because this path makes no connection point. The next line's cast
                    // needs the instance to implement _DPCIGPIBAXEvents_Event as well, and cookie
                    // stays null.
                    this.eventMulticaster = new AxPCIGPIBAXEventMulticaster(this);
                    ((PCIGPIBAXLib._DPCIGPIBAXEvents_Event)this.ocx).OnEventMsg += this.eventMulticaster.OnEventMsg;
                }
            }
        }
        
        /// <summary>
        /// Any failure to disconnect is swallowed so teardown can go on, including a null cookie
        /// after a failed CreateSink or the fallback path. The managed subscription made in the
        /// fallback is not removed here.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                this.cookie.Disconnect();
            }
            catch (System.Exception)
            {
            }
        }
        
        /// <summary>
        /// If GetOcx returns an object that does not implement _DPCIGPIBAX, the failed cast is
        /// swallowed and ocx stays null. Every later call then throws InvalidActiveXStateException
        /// instead.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                this.ocx = ((PCIGPIBAXLib._DPCIGPIBAX)(this.GetOcx()));
            }
            catch (System.Exception)
            {
            }
        }
        
        /// <summary>
        /// Internal, so other types in this assembly can raise OnEventMsg. The delegate is copied
        /// to a local first, so a handler removed on another thread between the check and the call
        /// cannot cause a null invocation; with no subscribers the event is dropped.
        /// </summary>
        internal void RaiseOnOnEventMsg(object sender, _DPCIGPIBAXEvents_OnEventMsgEvent e)
        {
            _DPCIGPIBAXEvents_OnEventMsgEventHandler onOnEventMsgEvent = this.OnEventMsg;
            if ((onOnEventMsgEvent != null))
            {
                onOnEventMsgEvent(sender, e);
            }
        }
    }
    
    /// <summary>
    /// Arguments for OnEventMsg, holding the two shorts given to the constructor. The fields are
    /// public and writable, so all handlers of one raise share this instance and see any change a
    /// handler makes.
    /// </summary>
    public class _DPCIGPIBAXEvents_OnEventMsgEvent
    {
        
        public short wParam;
        
        public short lParam;
        
        public _DPCIGPIBAXEvents_OnEventMsgEvent(short wParam, short lParam)
        {
            this.wParam = wParam;
            this.lParam = lParam;   
        }
    }
    
    /// <summary>
    /// Handler signature for OnEventMsg; sender is whatever object RaiseOnOnEventMsg was given,
    /// which need not be the host.
    /// </summary>
    public delegate void _DPCIGPIBAXEvents_OnEventMsgEventHandler(object sender, _DPCIGPIBAXEvents_OnEventMsgEvent e);
}

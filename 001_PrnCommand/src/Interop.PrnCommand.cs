/*
 * Declares managed COM interop types for a printer component: dispatch-id-tagged interfaces,
 * creatable classes whose extern members call into the COM object, three enums of bit codes, and a
 * bridge for the PrinterAdded event. A handler attached with += goes to __CPrinters_EventProvider.
 * On first use the provider looks up a connection point on the COM object, then Advises a new
 * __CPrinters_SinkHelper for each handler. The COM source calls the sink's PrinterAdded, which
 * hands the device name to the stored delegate. Removing a handler Unadvises its sink by cookie
 * and, after the last one, releases the connection point so a later add starts over.
 */
#pragma warning disable CS1591
#pragma warning disable CS0108
#pragma warning disable CS0162

namespace PrnCommand {
    
    
    /// <summary>
    /// ClassInterfaceType.None exposes no class interface, so COM sees this sink only through the
    /// implemented __CPrinters interface, which is what Advise passes to the event source.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class __CPrinters_SinkHelper : __CPrinters {
        
        /// <summary>
        /// Handler called by PrinterAdded; add_PrinterAdded sets it just after Advise succeeds, and
        /// remove_PrinterAdded finds the sink to drop by comparing this field with Equals.
        /// </summary>
        public  __CPrinters_PrinterAddedEventHandler  m_PrinterAddedDelegate;
        
        /// <summary>
        /// Cookie returned by Advise for this sink; it is the only key Unadvise accepts, so it must
        /// be stored before the sink goes into the provider's list.
        /// </summary>
        public  int m_dwCookie;

        /// <summary>
        /// Called by the COM event source through __CPrinters when a printer is added; it forwards
        /// the device name unchanged to the stored handler.
        /// </summary>
        public void PrinterAdded(string deviceName )
        {
            // The null test covers the gap in add_PrinterAdded between Advise and the delegate
            // assignment, when the source can already call this sink but no handler is stored yet.
            if( m_PrinterAddedDelegate != null){
                m_PrinterAddedDelegate(deviceName);
            }
        }

        /// <summary>
        /// Internal, so sinks are made by the provider in this assembly; cookie 0 and a null
        /// handler mark a sink that has not been advised.
        /// </summary>
        internal __CPrinters_SinkHelper() {
            m_dwCookie = 0;
            m_PrinterAddedDelegate = null;
        }
    }

    internal sealed partial class __CPrinters_EventProvider : __CPrinters_Event, System.IDisposable {
        
        /// <summary>
        /// COM object passed to the constructor, cast to the connection point container interface;
        /// Init asks it for the event connection point.
        /// </summary>
        private System.Runtime.InteropServices.UCOMIConnectionPointContainer m_ConnectionPointContainer;

        /// <summary>
        /// One sink per add_PrinterAdded call, in the order of the calls; null before the first
        /// Init and again after the last sink is removed or Finalize runs.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;

        /// <summary>
        /// Null means either never initialised or already released; add_PrinterAdded tests it to
        /// decide whether Init must run first.
        /// </summary>
        private System.Runtime.InteropServices.UCOMIConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Lazily connects the provider to the COM object's event source; it is only called from
        /// add_PrinterAdded while the lock on this is held.
        /// </summary>
        private void Init()
        {
            System.Runtime.InteropServices.UCOMIConnectionPoint tempConnectionPoint = null ;
            // Guid(byte[]) needs exactly 16 bytes; the resulting id selects which connection point
            // the container returns.
            System.Guid tmp_guid = new System.Guid(new byte[] { 0xAB, 0x17, 0xC5, 0x62, 0x55, 0xC5, 0x94, 0x4C, 0xA7, 0x0A, 0x58, 0x1B, 0xAE, 0x95, 0xC4, 0x53 });
            // The container fills tempConnectionPoint through the out parameter; the value is then
            // copied to the field that later Advise and Unadvise calls use.
            m_ConnectionPointContainer.FindConnectionPoint(ref tmp_guid, out tempConnectionPoint);
            m_ConnectionPoint = tempConnectionPoint;
            // A fresh list on every Init, so sinks tracked before a release are not carried over
            // into the new connection.
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        /// <summary>
        /// Locks on this, the same monitor used by remove_PrinterAdded and Finalize, so list and
        /// connection-point changes don't interleave. Every call creates and advises its own sink,
        /// even for a handler already added: adding one handler twice makes it run twice per event,
        /// and each remove drops just one of those sinks.
        /// </summary>
        public void add_PrinterAdded(__CPrinters_PrinterAddedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                // First subscription, or first after the connection point was released, triggers
                // the lookup.
                if( m_ConnectionPoint == null){
                    Init();
                }                
                __CPrinters_SinkHelper tmp_EventSink = new __CPrinters_SinkHelper();
                int cookie = 0;
                // Registers the sink with the COM source, which can call its PrinterAdded from
                // here on. If Advise throws, the sink is never stored and the finally block still
                // releases the lock.
                m_ConnectionPoint.Advise(tmp_EventSink, out cookie);
                tmp_EventSink.m_dwCookie = cookie;
                tmp_EventSink.m_PrinterAddedDelegate = handler;
                // Appending keeps add order, so remove_PrinterAdded, scanning from index 0,
                // removes the oldest sink holding an equal handler.
                m_aEventSinkHelpers.Add(tmp_EventSink);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
            
        }

        /// <summary>
        /// Removes at most one sink: the first whose handler equals the given delegate. If no sink
        /// matches or the list is null, nothing changes.
        /// </summary>
        public void remove_PrinterAdded(__CPrinters_PrinterAddedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                // Count is read before any removal; a null list gives 0, so the loop body never
                // runs and there is nothing to Unadvise.
                int len = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for( int i = 0; i < len; i++){
                 __CPrinters_SinkHelper tmp = (__CPrinters_SinkHelper)m_aEventSinkHelpers[i];
                    // Delegate equality compares target and method, so a separately created
                    // delegate over the same method and object still matches the stored one.
                    if( (tmp.m_PrinterAddedDelegate != null) 
                        && tmp.m_PrinterAddedDelegate.Equals(handler)
                       ){
                        // The list entry is removed before Unadvise; the loop then breaks, so the
                        // index shift caused by RemoveAt never affects another iteration.
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(tmp.m_dwCookie);
                        // len is the count before removal, so len <= 1 means the list is now
                        // empty. Example: one sink, len = 1, removed, so the connection point is
                        // released and both fields are nulled, making the next add run Init again.
                        if ( len <= 1){
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        // Stops after the first match; other sinks with an equal handler stay
                        // advised.
                        break;
                    }
                }
            }
        	finally {
        		// Releases the lock even if Unadvise or ReleaseComObject throws.
        		System.Threading.Monitor.Exit(this);
            }
            
        }

        /// <summary>
        /// Only stores the container; no connection point is looked up until the first handler is
        /// added.
        /// </summary>
        public __CPrinters_EventProvider(object container){
            m_ConnectionPointContainer = (System.Runtime.InteropServices.UCOMIConnectionPointContainer)container;
        }

        /// <summary>
        /// Unadvises every remaining sink and releases the connection point through Finalize, then
        /// tells the garbage collector not to run a finalizer for this object.
        /// </summary>
        public void Dispose() {
            Finalize();
            System.GC.SuppressFinalize(this);
        }
    }

    internal sealed partial class __CPrinters_EventProvider {

        /// <summary>
        /// Explicit implementation of the event interface: += and -= on __CPrinters_Event land in
        /// add_PrinterAdded and remove_PrinterAdded.
        /// </summary>
        event __CPrinters_PrinterAddedEventHandler __CPrinters_Event.PrinterAdded {
            add { add_PrinterAdded(value); }
            remove { remove_PrinterAdded(value); }
        }

        /// <summary>
        /// Tears down every subscription: each stored cookie is Unadvised, the connection point is
        /// released and both fields are nulled. When the connection point is already null it does
        /// nothing, so repeating the call is harmless; the container itself is not released here.
        /// </summary>
        private void Finalize() {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint != null) {
                    // The list is non-null whenever the connection point is, because Init sets
                    // both and every release path nulls both.
                    foreach (__CPrinters_SinkHelper tmp in m_aEventSinkHelpers) {
                        m_ConnectionPoint.Unadvise(tmp.m_dwCookie);
                    }
                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                    m_ConnectionPoint = null;
                    m_aEventSinkHelpers = null;
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
    }

    /// <summary>
    /// ComEventInterfaceAttribute pairs this event interface with the source interface __CPrinters
    /// and names __CPrinters_EventProvider as the type the runtime uses to implement += and -= on a
    /// COM object. ComVisible(false) keeps the interface out of what COM sees.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    [System.Runtime.InteropServices.ComEventInterfaceAttribute(typeof(__CPrinters), typeof(__CPrinters_EventProvider))]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public interface __CPrinters_Event {
        /// <summary>
        /// Raised once per advised sink whenever the COM source reports an added printer, with that
        /// printer's device name.
        /// </summary>
        event __CPrinters_PrinterAddedEventHandler PrinterAdded;
    }

    /// <summary>
    /// CoClassAttribute lets code write new CPrinterInfo() and get a CPrinterInfoClass instance;
    /// the GUID is the same as _CPrinterInfo's, so both names refer to one COM interface.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.GuidAttribute("7E9BF134-2BCB-4CA8-BFDE-D58DF4D81A69")]
    [System.Runtime.InteropServices.CoClassAttribute(typeof(CPrinterInfoClass))]
    public interface CPrinterInfo : _CPrinterInfo {
    }

    /// <summary>
    /// Same pairing for the job list: new CPrinterJobs() creates a CPrinterJobsClass.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.GuidAttribute("B03356B3-3A13-4AB9-903B-32B5D6B38484")]
    [System.Runtime.InteropServices.CoClassAttribute(typeof(CPrinterJobsClass))]
    public interface CPrinterJobs : _CPrinterJobs {
    }

    /// <summary>
    /// Combines the printer list methods with the PrinterAdded event, so code holding a CPrinters
    /// can both enumerate printers and subscribe.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.GuidAttribute("372667E9-27DC-4A22-B97E-7291FFB1055F")]
    [System.Runtime.InteropServices.CoClassAttribute(typeof(CPrintersClass))]
    public interface CPrinters : _CPrinters, __CPrinters_Event {
    }

    /// <summary>
    /// new CStopWatch() creates a CStopWatchClass through the coclass attribute.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.GuidAttribute("E095E09F-81C7-4E0A-AC2D-E6B56469EF6C")]
    [System.Runtime.InteropServices.CoClassAttribute(typeof(CStopWatchClass))]
    public interface CStopWatch : _CStopWatch {
    }

    /// <summary>
    /// new IUpdateNotification() creates an IUpdateNotificationClass through the coclass attribute.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.GuidAttribute("95150BDA-7E62-4450-BEEC-69379A650C19")]
    [System.Runtime.InteropServices.CoClassAttribute(typeof(IUpdateNotificationClass))]
    public interface IUpdateNotification : _IUpdateNotification {
    }

    /// <summary>
    /// Printer attributes
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("A3A26EBF-4EF9-4EB9-8E17-B2CE2E62B017")]
    public enum PrinterAttributeCodes {
        /// <summary>
        /// Every value is a separate bit, so one printer's attributes combine with |; for example
        /// paShared | paNetwork is 24, and (value &amp; paShared) != 0 tests one of them.
        /// </summary>
        paQueued = 1,
        paDirect = 2,
        paDefault = 4,
        paShared = 8,
        paNetwork = 16,
        paHidden = 32,
        paLocal = 64,
        paEnableDevQ = 128,
    }

    /// <summary>
    /// Job status codes
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("6BBF38ED-C97A-4406-A2F3-89B27E37FA49")]
    public enum JobStatusCodes {
        /// <summary>
        /// Separate bits again, so one job can report several states; for example 17 is jsPaused |
        /// jsPrinting.
        /// </summary>
        jsPaused = 1,
        jsError = 2,
        jsDeleting = 4,
        jsSpooling = 8,
        jsPrinting = 16,
        jsOffline = 32,
        jsPaperOut = 64,
        jsPrinted = 128,
        jsDeleted = 256,
        jsBlocked = 512,
        jsUserInt = 1024,
        jsRestart = 2048,
    }

    /// <summary>
    /// Printer status codes
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("F5663541-7F3A-42F0-A1CA-874AA22FEAAD")]
    public enum PrinterStatusCodes {
        /// <summary>
        /// psReady is 0 and so carries no bit: test it with equality, because value &amp; psReady
        /// is 0 for every value.
        /// </summary>
        psReady = 0,
        psPaused = 1,
        psError = 2,
        psPendingDeletion = 4,
        psPaperJam = 8,
        psPaperOut = 16,
        psManualFeed = 32,
        psPaperProblem = 64,
        psOffline = 128,
        psIoActive = 256,
        psBusy = 512,
        psPrinting = 1024,
        psOutputBinFull = 2048,
        psNotAvailable = 4096,
        psWaiting = 8192,
        psProcessing = 16384,
        psInitializing = -32768,
        psWarmingUp = 65536,
        psTonerLow = 131072,
        psNoToner = 262144,
        psPagePrint = 524288,
        psUserIntervention = 1048576,
        psOutOfMemory = 2097152,
        psDoorOpen = 4194304,
        psServerUnknown = 8388608,
    }

    /// <summary>
    /// Dual dispatch interface behind CPrinterInfo; the DispId values must match the COM object's
    /// dispatch ids, or calls made late-bound through IDispatch reach the wrong member.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden | System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [System.Runtime.InteropServices.GuidAttribute("7E9BF134-2BCB-4CA8-BFDE-D58DF4D81A69")]
    public interface _CPrinterInfo {
        /// <summary>
        /// Readable and writable; the string crosses the boundary as a BSTR in both directions.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809374)]
        string DeviceName { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] [param: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }

        /// <summary>
        /// Returns the job list object for this printer, typed through the coclass interface
        /// CPrinterJobs.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809375)]
        CPrinterJobs Jobs { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; }

        [System.Runtime.InteropServices.DispIdAttribute(1610809376)]
        string StatusText { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] get; }

        /// <summary>
        /// The three Control methods return a bool result from the COM object instead of throwing
        /// for that outcome.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809377)]
        bool ControlPause();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809378)]
        bool ControlPurge();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809379)]
        bool ControlResume();
        
        /// <summary>
        /// Refresh takes no arguments and returns nothing.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809380)]
        void Refresh();
        
        /// <summary>
        /// hWndParent is a window handle passed as an int; callers that omit it send 0.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809381)]
        void ShowPropertiesDialog([System.Runtime.InteropServices.In] int hWndParent = 0);
    }

    /// <summary>
    /// Job list interface; inheriting IEnumerable lets foreach run over the jobs.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden | System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [System.Runtime.InteropServices.GuidAttribute("B03356B3-3A13-4AB9-903B-32B5D6B38484")]
    public interface _CPrinterJobs : System.Collections.IEnumerable {
        /// <summary>
        /// DispId -4 is the standard id for a COM collection's enumerator; the custom marshaler
        /// wraps the returned IEnumVARIANT as a managed IEnumerator.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(-4)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalCookie="", MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler"+
            ", CustomMarshalers, Version=1.0.5000.0, Culture=neutral, PublicKeyToken=b03f5f"+
            "7f11d50a3a")]
        System.Collections.IEnumerator GetEnumerator();
        
        /// <summary>
        /// Number of jobs the list reports; its DispId has to agree with the COM object's.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809348)]
        int Count { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; }

        /// <summary>
        /// Each job operation names its target by JobId and reports its outcome as a bool.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809349)]
        bool ControlCancel([System.Runtime.InteropServices.In] int JobId);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809350)]
        bool ControlRestart([System.Runtime.InteropServices.In] int JobId);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809351)]
        bool ControlResume([System.Runtime.InteropServices.In] int JobId);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809352)]
        bool ControlPause([System.Runtime.InteropServices.In] int JobId);
        
        /// <summary>
        /// PositionMoveDown and PositionMoveUp take a JobId like the Control methods.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809353)]
        bool PositionMoveDown([System.Runtime.InteropServices.In] int JobId);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809354)]
        bool PositionMoveUp([System.Runtime.InteropServices.In] int JobId);
        
        /// <summary>
        /// Refresh on the job list takes no arguments and returns nothing.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809355)]
        void Refresh();
    }

    /// <summary>
    /// Printer list interface; through IEnumerable and the enumerator below, foreach yields the
    /// printers.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden | System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [System.Runtime.InteropServices.GuidAttribute("372667E9-27DC-4A22-B97E-7291FFB1055F")]
    public interface _CPrinters : System.Collections.IEnumerable {
        /// <summary>
        /// Same DispId -4 enumerator and custom marshaler pattern as the job list.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(-4)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalCookie="", MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler"+
            ", CustomMarshalers, Version=1.0.5000.0, Culture=neutral, PublicKeyToken=b03f5f"+
            "7f11d50a3a")]
        System.Collections.IEnumerator GetEnumerator();
        
        /// <summary>
        /// Refresh takes no arguments and returns nothing.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809348)]
        void Refresh();
    }

    /// <summary>
    /// One job of a printer's queue, as the job list enumerates it.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [System.Runtime.InteropServices.GuidAttribute("4C2F7A10-6B9E-4D3A-9F21-8E5B0C7D4A61")]
    public interface CPrinterJobInfo {
        /// <summary>
        /// Every member of this interface is a get-only property; string ones return BSTR values.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809344)]
        int JobId { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; }

        /// <summary>
        /// Submitted is marshaled straight to System.DateTime.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809345)]
        System.DateTime Submitted { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; }

        [System.Runtime.InteropServices.DispIdAttribute(1610809346)]
        bool IsPaused { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; }

        [System.Runtime.InteropServices.DispIdAttribute(1610809347)]
        string Document { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] get; }

        [System.Runtime.InteropServices.DispIdAttribute(1610809348)]
        string MachineName { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] get; }

        [System.Runtime.InteropServices.DispIdAttribute(1610809349)]
        string NotifyName { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] get; }

        [System.Runtime.InteropServices.DispIdAttribute(1610809350)]
        int PagesPrinted { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; }

        [System.Runtime.InteropServices.DispIdAttribute(1610809351)]
        int Position { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; }

        [System.Runtime.InteropServices.DispIdAttribute(1610809352)]
        string PrintProcessor { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] get; }

        [System.Runtime.InteropServices.DispIdAttribute(1610809353)]
        int Priority { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; }

        [System.Runtime.InteropServices.DispIdAttribute(1610809354)]
        int Size { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; }

        [System.Runtime.InteropServices.DispIdAttribute(1610809355)]
        int SizeMax { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; }

        [System.Runtime.InteropServices.DispIdAttribute(1610809356)]
        int StartTime { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; }

        [System.Runtime.InteropServices.DispIdAttribute(1610809357)]
        string StatusText { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] get; }

        [System.Runtime.InteropServices.DispIdAttribute(1610809358)]
        int TotalPages { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; }

        [System.Runtime.InteropServices.DispIdAttribute(1610809359)]
        int UntilTime { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; }

        [System.Runtime.InteropServices.DispIdAttribute(1610809360)]
        string UserName { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] get; }
    }

    /// <summary>
    /// Interface behind CStopWatch; Reset is its single member.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden | System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [System.Runtime.InteropServices.GuidAttribute("E095E09F-81C7-4E0A-AC2D-E6B56469EF6C")]
    public interface _CStopWatch {
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809348)]
        void Reset();
    }

    /// <summary>
    /// Interface behind IUpdateNotification, with Update and Rebuild as its two members.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden | System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [System.Runtime.InteropServices.GuidAttribute("95150BDA-7E62-4450-BEEC-69379A650C19")]
    public interface _IUpdateNotification {
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809344)]
        void Update();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809345)]
        void Rebuild();
    }

    /// <summary>
    /// Creatable COM class (FCanCreate) whose class GUID differs from its interface GUIDs; each
    /// virtual extern member is bound by the runtime to the matching _CPrinterInfo member of the
    /// COM object, with the same DispId.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.GuidAttribute("868C96A4-5CA9-471A-AB4C-D9A492FBD103")]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    public class CPrinterInfoClass : _CPrinterInfo, CPrinterInfo {
        [System.Runtime.InteropServices.DispIdAttribute(1610809374)]
        public virtual extern string DeviceName { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] [param: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }

        [System.Runtime.InteropServices.DispIdAttribute(1610809375)]
        public virtual extern CPrinterJobs Jobs { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; }

        [System.Runtime.InteropServices.DispIdAttribute(1610809376)]
        public virtual extern string StatusText { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] get; }

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809377)]
        public virtual extern bool ControlPause();

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809378)]
        public virtual extern bool ControlPurge();

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809379)]
        public virtual extern bool ControlResume();

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809380)]
        public virtual extern void Refresh();

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809381)]
        public virtual extern void ShowPropertiesDialog([System.Runtime.InteropServices.In] int hWndParent = 0);
    }

    /// <summary>
    /// Creatable class for the job list; it repeats every _CPrinterJobs member with the same
    /// DispIds and lists IEnumerable so foreach works on the class type directly.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.GuidAttribute("FA36B2CE-4D0A-4CE4-82EA-687D22F503CB")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class CPrinterJobsClass : _CPrinterJobs, CPrinterJobs, System.Collections.IEnumerable {
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [System.Runtime.InteropServices.DispIdAttribute(-4)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler"+
            ", CustomMarshalers, Version=1.0.5000.0, Culture=neutral, PublicKeyToken=b03f5f"+
            "7f11d50a3a")]
        public virtual extern System.Collections.IEnumerator GetEnumerator();

        [System.Runtime.InteropServices.DispIdAttribute(1610809348)]
        public virtual extern int Count { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; }

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809349)]
        public virtual extern bool ControlCancel([System.Runtime.InteropServices.In] int JobId);

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809350)]
        public virtual extern bool ControlRestart([System.Runtime.InteropServices.In] int JobId);

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809351)]
        public virtual extern bool ControlResume([System.Runtime.InteropServices.In] int JobId);

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809352)]
        public virtual extern bool ControlPause([System.Runtime.InteropServices.In] int JobId);

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809353)]
        public virtual extern bool PositionMoveDown([System.Runtime.InteropServices.In] int JobId);

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809354)]
        public virtual extern bool PositionMoveUp([System.Runtime.InteropServices.In] int JobId);

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809355)]
        public virtual extern void Refresh();
    }

    /// <summary>
    /// ComSourceInterfacesAttribute names __CPrinters as the outgoing event interface, which is how
    /// PrinterAdded on this class is served by the event provider and its sinks.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.GuidAttribute("B611D2EC-C20E-44C6-8F6F-5B43395E5F83")]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute(typeof(__CPrinters))]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class CPrintersClass : _CPrinters, CPrinters, __CPrinters_Event, System.Collections.IEnumerable {
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [System.Runtime.InteropServices.DispIdAttribute(-4)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler"+
            ", CustomMarshalers, Version=1.0.5000.0, Culture=neutral, PublicKeyToken=b03f5f"+
            "7f11d50a3a")]
        public virtual extern System.Collections.IEnumerator GetEnumerator();

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809348)]
        public virtual extern void Refresh();

        /// <summary>
        /// Extern event: the runtime implements its add and remove through the event provider, not
        /// through any code in this class.
        /// </summary>
        public virtual extern event __CPrinters_PrinterAddedEventHandler PrinterAdded;
    }

    /// <summary>
    /// Creatable class exposing Reset with the same DispId as _CStopWatch.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.GuidAttribute("FED12A33-9E32-496D-ABBF-9A3A86A12806")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class CStopWatchClass : _CStopWatch, CStopWatch {
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809348)]
        public virtual extern void Reset();
    }

    /// <summary>
    /// Creatable class exposing Update and Rebuild with the same DispIds as _IUpdateNotification.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.GuidAttribute("6B91BBA8-4BF9-4773-B0AD-4CA96CB9996D")]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    public class IUpdateNotificationClass : _IUpdateNotification, IUpdateNotification {
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809344)]
        public virtual extern void Update();

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809345)]
        public virtual extern void Rebuild();
    }
    
    /// <summary>
    /// Outgoing event interface, called only through IDispatch; __CPrinters_SinkHelper implements
    /// it, and the COM source invokes PrinterAdded on advised sinks by DispId 1.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [System.Runtime.InteropServices.GuidAttribute("62C517AB-C555-4C94-A70A-581BAE95C453")]
    public interface __CPrinters {
        /// <summary>
        /// PreserveSig keeps the signature as declared, with no HRESULT translation; the device
        /// name arrives as a BSTR.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig)]
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        void PrinterAdded([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string DeviceName);
    }

    /// <summary>
    /// Handler signature matches the sink's PrinterAdded, so the sink can pass the device name
    /// straight through; ComVisible(false) hides the delegate from COM.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void __CPrinters_PrinterAddedEventHandler([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string DeviceName) ;
}

#pragma warning restore CS1591

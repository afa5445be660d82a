/*
 * Declares the .NET side of a COM print control and a COM report printer: enums with fixed numeric
 * values, dual dispatch interfaces, creatable classes whose members the runtime implements, and
 * the plumbing that turns COM events into .NET delegates. An event provider receives the COM
 * object as an IConnectionPointContainer and does nothing until the first handler is added. That
 * first add calls Init, which finds the connection point for the source interface. Each add then
 * creates a sink helper, Advises it, keeps its cookie and stores the delegate; the COM object
 * calls the sink, which forwards to the delegate. A remove finds the matching sink, Unadvises it
 * by cookie, and releases the connection point once the last sink is gone, so a later add runs
 * Init again.
 */
namespace CrystalPrintControlLib
{
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
   using System;
   
    /// <summary>
    /// Sink object handed to Advise for report printer events; ClassInterfaceType.None means COM
    /// reaches it only through the interfaces it implements, and FHidden keeps it out of type
    /// library browsing.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class _ICRReportPrinterEvents_SinkHelper : CrystalPrintControlLib._ICRReportPrinterEvents
    {
        /// <summary>
        /// Cookie returned by Advise; Unadvise needs it to detach this sink, and it stays 0 until
        /// Advise fills it.
        /// </summary>
        public int m_dwCookie;
        internal _ICRReportPrinterEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
        }
    }

    internal sealed partial class _ICRReportPrinterEvents_EventProvider : CrystalPrintControlLib._ICRReportPrinterEvents_Event, System.IDisposable
    {
        /// <summary>
        /// Set by the constructor's cast, so passing an object that does not implement
        /// IConnectionPointContainer throws InvalidCastException there rather than on first
        /// subscription.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Sink helpers for live subscriptions, created by Init and set back to null when the last
        /// one is removed.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null both before Init and after the last subscription is removed, which is what triggers
        /// a fresh Init.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        /// <summary>
        /// Looks up the connection point by the source interface's GUID, given in byte array form;
        /// a failing HRESULT from FindConnectionPoint surfaces as an exception and leaves the list
        /// unset.
        /// </summary>
        private void Init()
        {
            System.Guid tmpGUID = new System.Guid(new byte[] { 183, 200, 244, 200, 82, 199, 100, 77, 161, 90, 104, 78, 233, 114, 29, 57 });
            this.m_ConnectionPointContainer.FindConnectionPoint(ref tmpGUID, out this.m_ConnectionPoint);
            this.m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// Only stores the container; no COM connection is made until the first handler is added.
        /// </summary>
        public _ICRReportPrinterEvents_EventProvider(object container)
        {
            m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)container;
        }

        /// <summary>
        /// Calls Finalize directly and then suppresses the GC finalizer, so the cleanup is not run
        /// a second time when the object is collected.
        /// </summary>
        public void Dispose()
        {
            Finalize();
            System.GC.SuppressFinalize(this);
        }
    }

    /// <summary>
    /// Sink object Advised on the print control's connection point; the COM object calls Finished
    /// and PrintingProgress on it, and each call goes to the delegate stored here.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class _ICrystalPrintControlEvents_SinkHelper : CrystalPrintControlLib._ICrystalPrintControlEvents
    {
        /// <summary>
        /// Each add creates a new sink and sets only one of these two fields, so a sink serves
        /// exactly one handler of one event and the other field stays null.
        /// </summary>
        public CrystalPrintControlLib._ICrystalPrintControlEvents_FinishedEventHandler m_FinishedDelegate;
        public CrystalPrintControlLib._ICrystalPrintControlEvents_PrintingProgressEventHandler m_PrintingProgressDelegate;
        public int m_dwCookie;

        /// <summary>
        /// Passes the job id and error text to the Finished handler, or does nothing if this sink
        /// belongs to a PrintingProgress subscription.
        /// </summary>
        public void Finished(int in_jobId, string in_error)
        {
            if (m_FinishedDelegate != null)
                m_FinishedDelegate(in_jobId, in_error);
            return;
        }


        /// <summary>
        /// Passes the byte count to the PrintingProgress handler, or does nothing if this sink
        /// belongs to a Finished subscription.
        /// </summary>
        public void PrintingProgress(int in_bytesReceivedFromReportEngine)
        {
            if (m_PrintingProgressDelegate != null)
                m_PrintingProgressDelegate(in_bytesReceivedFromReportEngine);
            return;
        }


        /// <summary>
        /// Internal, so only code in this assembly, such as the event provider, creates sinks.
        /// </summary>
        internal _ICrystalPrintControlEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            m_FinishedDelegate = null;
            m_PrintingProgressDelegate = null;
        }
    }

    internal sealed partial class _ICrystalPrintControlEvents_EventProvider : CrystalPrintControlLib._ICrystalPrintControlEvents_Event, System.IDisposable
    {
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        private ArrayList m_aEventSinkHelpers;
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        private void Init()
        {
            // Same lookup as the other provider's Init, but with this source interface's GUID.
            System.Guid tmpGUID = new System.Guid(new byte[] { 110, 32, 122, 233, 214, 96, 165, 68, 190, 57, 254, 126, 223, 227, 55, 68 });
            this.m_ConnectionPointContainer.FindConnectionPoint(ref tmpGUID, out this.m_ConnectionPoint);
            this.m_aEventSinkHelpers = new ArrayList();
        }

        public event CrystalPrintControlLib._ICrystalPrintControlEvents_FinishedEventHandler Finished
        {
            add
            {
                CrystalPrintControlLib._ICrystalPrintControlEvents_SinkHelper sinkHelper;
                // Holding the lock keeps Init, Advise and the list update together, so concurrent
                // adds and removes cannot see a half-built connection point or list.
                lock (this)
                {
                    // Lazy setup: true on the first add and again after the last remove has
                    // released the connection point.
                    if ((this.m_ConnectionPoint == null))
                    {
                        this.Init();
                    }
                    sinkHelper = new CrystalPrintControlLib._ICrystalPrintControlEvents_SinkHelper();
                    // Advise comes before the delegate is stored; an event arriving in between
                    // reaches the sink while its field is still null and is dropped. If Advise
                    // throws, the sink is never added to the list.
                    this.m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
                    sinkHelper.m_FinishedDelegate = value;
                    // The list keeps subscription order, and the remove loop scans it in that
                    // order.
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove
            {
                int index;
                int count;
                CrystalPrintControlLib._ICrystalPrintControlEvents_SinkHelper sinkHelper;
                lock (this)
                {
                    // Null when nothing was ever added or the last sink was already removed, so
                    // removing a handler then does nothing.
                    if ((this.m_aEventSinkHelpers != null))
                    {
                        // Count is read before any removal. For example, with sinks [A for
                        // Finished, B for PrintingProgress], removing A sees count 2 and keeps the
                        // connection point; removing B later sees count 1 and releases it.
                        count = this.m_aEventSinkHelpers.Count;
                        index = 0;
                        if ((0 < count))
                        {
                            do 
                            {
                                sinkHelper = ((CrystalPrintControlLib._ICrystalPrintControlEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                                // The null check skips sinks that belong to the other event.
                                // Delegate Equals compares target and method, and only the first
                                // match is removed, so a handler added twice needs two removes.
                                if (sinkHelper.m_FinishedDelegate != null && Equals(sinkHelper.m_FinishedDelegate, value))
                                {
                                    this.m_aEventSinkHelpers.RemoveAt(index);
                                    // Unadvise uses the cookie saved at Advise, so the COM object
                                    // stops calling this sink.
                                    this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                    // Count was taken before RemoveAt, so 1 or less means the list
                                    // is now empty. ReleaseComObject drops the runtime wrapper's
                                    // reference, and nulling both fields makes the next add call
                                    // Init.
                                    if (count <= 1)
                                    {
                                        System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                        this.m_ConnectionPoint = null;
                                        this.m_aEventSinkHelpers = null;
                                    }
                                    // Stops after the first match; any later duplicate stays
                                    // subscribed.
                                    break;
                                }
                                index = (index + 1);
                            }
                            while ((index < count));
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same pattern as Finished using the progress field; both events share one list, so the
        /// last-sink check counts subscriptions to either event.
        /// </summary>
        public event CrystalPrintControlLib._ICrystalPrintControlEvents_PrintingProgressEventHandler PrintingProgress
        {
            add
            {
                CrystalPrintControlLib._ICrystalPrintControlEvents_SinkHelper sinkHelper;
                lock (this)
                {
                    if ((this.m_ConnectionPoint == null))
                    {
                        this.Init();
                    }
                    sinkHelper = new CrystalPrintControlLib._ICrystalPrintControlEvents_SinkHelper();
                    this.m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
                    sinkHelper.m_PrintingProgressDelegate = value;
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove
            {
                int index;
                int count;
                CrystalPrintControlLib._ICrystalPrintControlEvents_SinkHelper sinkHelper;
                lock (this)
                {
                    if ((this.m_aEventSinkHelpers != null))
                    {
                        count = this.m_aEventSinkHelpers.Count;
                        index = 0;
                        if ((0 < count))
                        {
                            do 
                            {
                                sinkHelper = ((CrystalPrintControlLib._ICrystalPrintControlEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                                // Matches only sinks created by a PrintingProgress add; sinks for
                                // Finished have a null progress field and are passed over.
                                if (sinkHelper.m_PrintingProgressDelegate != null && Equals(sinkHelper.m_PrintingProgressDelegate, value))
                                {
                                    this.m_aEventSinkHelpers.RemoveAt(index);
                                    this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                    if (count <= 1)
                                    {
                                        // Releasing here means a Finished subscription added
                                        // afterwards will run Init and get a new connection point.
                                        System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                        this.m_ConnectionPoint = null;
                                        this.m_aEventSinkHelpers = null;
                                    }
                                    break;
                                }
                                index = (index + 1);
                            }
                            while ((index < count));
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Like the other provider, it only stores the container and waits for the first
        /// subscription.
        /// </summary>
        public _ICrystalPrintControlEvents_EventProvider(object container)
        {
            m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)container;
        }

        /// <summary>
        /// Same pattern as the other provider: a direct Finalize call, then the GC finalizer is
        /// suppressed.
        /// </summary>
        public void Dispose()
        {
            Finalize();
            System.GC.SuppressFinalize(this);
        }
    }

    /// <summary>
    /// The explicit values are the integers used by the COM library, so members must keep these
    /// numbers.
    /// </summary>
    public enum CRPaperOrientation
    {
        crDefaultPaperOrientation = 0,

        crPortrait = 1,

        crLandscape = 2,
    }

    /// <summary>
    /// The values run from 1 to 41, then jump to 256 for crPaperUser; the gap is part of the
    /// numbering, so it must not be filled in by renumbering.
    /// </summary>
    public enum CRPaperSize
    {
        crDefaultPaperSize = 0,

        crPaperLetter = 1,

        crPaperLetterSmall = 2,

        crPaperTabloid = 3,

        crPaperLedger = 4,

        crPaperLegal = 5,

        crPaperStatement = 6,

        crPaperExecutive = 7,

        crPaperA3 = 8,

        crPaperA4 = 9,

        crPaperA4Small = 10,

        crPaperA5 = 11,

        crPaperB4 = 12,

        crPaperB5 = 13,

        crPaperFolio = 14,

        crPaperQuarto = 15,

        crPaper10x14 = 16,

        crPaper11x17 = 17,

        crPaperNote = 18,

        crPaperEnvelope9 = 19,

        crPaperEnvelope10 = 20,

        crPaperEnvelope11 = 21,

        crPaperEnvelope12 = 22,

        crPaperEnvelope14 = 23,

        crPaperCsheet = 24,

        crPaperDsheet = 25,

        crPaperEsheet = 26,

        crPaperEnvelopeDL = 27,

        crPaperEnvelopeC5 = 28,

        crPaperEnvelopeC3 = 29,

        crPaperEnvelopeC4 = 30,

        crPaperEnvelopeC6 = 31,

        crPaperEnvelopeC65 = 32,

        crPaperEnvelopeB4 = 33,

        crPaperEnvelopeB5 = 34,

        crPaperEnvelopeB6 = 35,

        crPaperEnvelopeItaly = 36,

        crPaperEnvelopeMonarch = 37,

        crPaperEnvelopePersonal = 38,

        crPaperFanfoldUS = 39,

        crPaperFanfoldStdGerman = 40,

        crPaperFanfoldLegalGerman = 41,

        crPaperUser = 256,
    }

    /// <summary>
    /// The Guid attribute gives this enum its type library identity. Members 7 to 10 are marked
    /// FHidden, which hides them from type library browsing but still lets code use them.
    /// </summary>
    [Guid("AD5C0FA1-A4B7-4207-8B8F-DD5CF091F517")]
    public enum CrConnectionInfoKindEnum
    {
        crConnectionInfoKindUnknown = 0,

        crConnectionInfoKindSQL = 1,

        crConnectionInfoKindQuery = 2,

        crConnectionInfoKindMetaData = 3,

        crConnectionInfoKindDBFile = 4,

        crConnectionInfoKindCRQE = 5,

        crConnectionInfoKindOLAP = 6,

        [TypeLibVar(TypeLibVarFlags.FHidden)]
        crConnectionInfoKindUniverse = 7,

        [TypeLibVar(TypeLibVarFlags.FHidden)]
        crConnectionInfoKindDSL = 8,

        [TypeLibVar(TypeLibVarFlags.FHidden)]
        crConnectionInfoKindBICS = 9,

        [TypeLibVar(TypeLibVarFlags.FHidden)]
        crConnectionInfoKindPQuery = 10,
    }

    /// <summary>
    /// Six display name kinds numbered 0 to 5, with 0 as the default value.
    /// </summary>
    [Guid("9CDC8842-E43E-11D3-90CC-00A0C9E71419")]
    public enum CrFieldDisplayNameTypeEnum
    {
        crFieldDisplayNameName = 0,

        crFieldDisplayNameShort = 1,

        crFieldDisplayNameLong = 2,

        crFieldDisplayNameDescription = 3,

        crFieldDisplayNameFormula = 4,

        crFieldDisplayNameHeadingText = 5,
    }

    /// <summary>
    /// The value 0 is the unknown kind, so an uninitialised variable of this type reads as
    /// crFieldKindUnknownField.
    /// </summary>
    [Guid("78F74B34-14AE-11D4-9DFC-00902741EE80")]
    public enum CrFieldKindEnum
    {
        crFieldKindUnknownField = 0,

        crFieldKindDBField = 1,

        crFieldKindFormulaField = 2,

        crFieldKindParameterField = 3,

        crFieldKindSpecialField = 4,

        crFieldKindSummaryField = 5,

        crFieldKindGroupNameField = 6,

        crFieldKindRunningTotalField = 7,
    }

    /// <summary>
    /// No member has the value 0, so default(CrPaperSourceEnum) is not a named value, and 12 and 13
    /// are skipped before crPaperSourceCassette.
    /// </summary>
    [Guid("F876352E-CAC3-425A-A9F2-5C3E79383247")]
    public enum CrPaperSourceEnum
    {
        crPaperSourceUpper = 1,

        crPaperSourceLower = 2,

        crPaperSourceMiddle = 3,

        crPaperSourceManual = 4,

        crPaperSourceEnvelope = 5,

        crPaperSourceEnvManual = 6,

        crPaperSourceAuto = 7,

        crPaperSourceTractor = 8,

        crPaperSourceSmallFmt = 9,

        crPaperSourceLargeFmt = 10,

        crPaperSourceLargeCapacity = 11,

        crPaperSourceCassette = 14,

        crPaperSourceFormSource = 15,
    }

    /// <summary>
    /// The value 0 means the printer's default duplex setting, and 1 to 3 choose simplex or a
    /// duplex direction.
    /// </summary>
    [Guid("8E5694FA-7F60-4703-8F94-89A9DA949756")]
    public enum CrPrinterDuplexEnum
    {
        crPrinterDuplexDefault = 0,

        crPrinterDuplexSimplex = 1,

        crPrinterDuplexVertical = 2,

        crPrinterDuplexHorizontal = 3,
    }

    /// <summary>
    /// A dual interface imported from COM; the runtime supplies the method body, and the DispId is
    /// the number late-bound callers use for Print.
    /// </summary>
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual)]
    [Guid("EF8D6A46-8AF7-4551-A641-03A41332971F")]
    public interface ICRReportPrinter
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(1)]
        void Print();
    }

    /// <summary>
    /// The DispIds are fixed by the COM library and have gaps, so each method must keep the DispId
    /// it has.
    /// </summary>
    [Guid("31888C46-1320-4B58-B1DB-A1E756589033")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual)]
    [ComImport()]
    public interface ICrystalPrintControl
    {
        [DispId(13)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void CancelPrinting();

        /// <summary>
        /// DispId -512 is the standard stock Font property id; let_ is the by-value property put,
        /// and SpecialName marks it as an accessor rather than an ordinary method.
        /// </summary>
        [SpecialName()]
        [DispId(-512)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [TypeLibFunc(TypeLibFuncFlags.FBindable | TypeLibFuncFlags.FRequestEdit)]
        void let_Font([In()][MarshalAs(UnmanagedType.Interface)][ComAliasName("stdole.IFontDisp")] stdole.IFontDisp ppFont);

        [DispId(16)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void PrintReport();

        /// <summary>
        /// Passes both page numbers to the COM object as given; this declaration does not check or
        /// reorder them.
        /// </summary>
        [DispId(18)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SetPageRange([In()] int StartPage, [In()] int EndPage);

        /// <summary>
        /// Returns a SAFEARRAY as System.Array for the named printer, and callers must cast its
        /// elements themselves.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(26)]
        System.Array GetAvailableBins([In()][MarshalAs(UnmanagedType.BStr)] string pPrinterName);

        [DispId(27)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        System.Array GetAvailableBinNames([In()][MarshalAs(UnmanagedType.BStr)] string pPrinterName);
    }

    /// <summary>
    /// Imported interfaces that inherit must redeclare every base member with new, in the same
    /// order, so the vtable layout matches the COM interface.
    /// </summary>
    [Guid("7CE50CD7-6257-43D1-BF14-C03895CE4DA8")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual)]
    [ComImport()]
    public interface ICrystalPrintControl12 : CrystalPrintControlLib.ICrystalPrintControl
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(13)]
        new void CancelPrinting();

        [SpecialName()]
        [TypeLibFunc(TypeLibFuncFlags.FBindable | TypeLibFuncFlags.FRequestEdit)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(-512)]
        new void let_Font([In()][MarshalAs(UnmanagedType.Interface)][ComAliasName("stdole.IFontDisp")] stdole.IFontDisp ppFont);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(16)]
        new void PrintReport();

        [DispId(18)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        new void SetPageRange([In()] int StartPage, [In()] int EndPage);

        [DispId(26)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        new System.Array GetAvailableBins([In()][MarshalAs(UnmanagedType.BStr)] string pPrinterName);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(27)]
        new System.Array GetAvailableBinNames([In()][MarshalAs(UnmanagedType.BStr)] string pPrinterName);
    }

    /// <summary>
    /// Creating this class with new activates the COM object whose CLSID is the Guid attribute. The
    /// ComSourceInterfaces string is double-null terminated and names the event source interface,
    /// and the extern members are implemented by the runtime.
    /// </summary>
    [Guid("B7DA1CA9-1EF8-4831-868A-A767093EA685")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport()]
    [ComSourceInterfaces("CrystalPrintControlLib._ICrystalPrintControlEvents\0\0")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class CrystalPrintControlClass : CrystalPrintControlLib.ICrystalPrintControl12, CrystalPrintControlLib.CrystalPrintControl, CrystalPrintControlLib._ICrystalPrintControlEvents_Event
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(13)]
        public virtual extern void CancelPrinting();

        [SpecialName()]
        [TypeLibFunc(TypeLibFuncFlags.FBindable | TypeLibFuncFlags.FRequestEdit)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(-512)]
        public virtual extern void let_Font([In()][MarshalAs(UnmanagedType.Interface)][ComAliasName("stdole.IFontDisp")] stdole.IFontDisp ppFont);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(16)]
        public virtual extern void PrintReport();

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(18)]
        public virtual extern void SetPageRange([In()] int StartPage, [In()] int EndPage);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(26)]
        public virtual extern System.Array GetAvailableBins([In()][MarshalAs(UnmanagedType.BStr)] string pPrinterName);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(27)]
        public virtual extern System.Array GetAvailableBinNames([In()][MarshalAs(UnmanagedType.BStr)] string pPrinterName);

        /// <summary>
        /// Extern events whose add and remove are provided by the runtime, not by code in this
        /// class.
        /// </summary>
        public virtual extern event CrystalPrintControlLib._ICrystalPrintControlEvents_FinishedEventHandler Finished;

        public virtual extern event CrystalPrintControlLib._ICrystalPrintControlEvents_PrintingProgressEventHandler PrintingProgress;
    }

    /// <summary>
    /// A creatable COM class for the report printer, built the same way as the print control class,
    /// with its own CLSID and source interface.
    /// </summary>
    [Guid("D09336CC-C2B5-441A-AD9A-0D6301D8AECF")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport()]
    [ComSourceInterfaces("CrystalPrintControlLib._ICRReportPrinterEvents\0\0")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class CrystalReportPrinterClass : CrystalPrintControlLib.ICRReportPrinter, CrystalPrintControlLib.CrystalReportPrinter, CrystalPrintControlLib._ICRReportPrinterEvents_Event
    {
        /// <summary>
        /// Forwarded by the runtime to the COM object under DispId 1, the same id that
        /// ICRReportPrinter declares.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1)]
        public virtual extern void Print();

    }
}

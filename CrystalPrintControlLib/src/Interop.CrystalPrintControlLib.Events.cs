namespace CrystalPrintControlLib
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System;

    /// <summary>
    /// The control's source interface. Its GUID is the one that
    /// _ICrystalPrintControlEvents_EventProvider.Init asks the connection point container for.
    /// </summary>
    [Guid("E97A206E-60D6-44A5-BE39-FE7EDFE33744")]
    [ComImport()]
    public interface _ICrystalPrintControlEvents
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Finished([In()] int in_jobId, [In()][MarshalAs(UnmanagedType.BStr)] string in_error);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void PrintingProgress([In()] int in_bytesReceivedFromReportEngine);
    }

    public delegate void _ICrystalPrintControlEvents_FinishedEventHandler(int in_jobId, string in_error);

    public delegate void _ICrystalPrintControlEvents_PrintingProgressEventHandler(int in_bytesReceivedFromReportEngine);

    /// <summary>
    /// The runtime reads ComEventInterface when a caller subscribes on the control, and makes the
    /// named provider with the control as its connection point container.
    /// </summary>
    [ComEventInterface(typeof(CrystalPrintControlLib._ICrystalPrintControlEvents), typeof(CrystalPrintControlLib._ICrystalPrintControlEvents_EventProvider))]
    public interface _ICrystalPrintControlEvents_Event
    {
        event CrystalPrintControlLib._ICrystalPrintControlEvents_FinishedEventHandler Finished;

        event CrystalPrintControlLib._ICrystalPrintControlEvents_PrintingProgressEventHandler PrintingProgress;
    }

    [Guid("C8F4C8B7-C752-4D64-A15A-684EE9721D39")]
    [ComImport()]
    public interface _ICRReportPrinterEvents
    {
    }

    [ComEventInterface(typeof(CrystalPrintControlLib._ICRReportPrinterEvents), typeof(CrystalPrintControlLib._ICRReportPrinterEvents_EventProvider))]
    public interface _ICRReportPrinterEvents_Event
    {
    }

    [Guid("7CE50CD7-6257-43D1-BF14-C03895CE4DA8")]
    [CoClass(typeof(CrystalPrintControlLib.CrystalPrintControlClass))]
    [ComImport()]
    public interface CrystalPrintControl : CrystalPrintControlLib.ICrystalPrintControl12, CrystalPrintControlLib._ICrystalPrintControlEvents_Event
    {
    }

    [Guid("EF8D6A46-8AF7-4551-A641-03A41332971F")]
    [CoClass(typeof(CrystalPrintControlLib.CrystalReportPrinterClass))]
    [ComImport()]
    public interface CrystalReportPrinter : CrystalPrintControlLib.ICRReportPrinter, CrystalPrintControlLib._ICRReportPrinterEvents_Event
    {
    }

    internal sealed partial class _ICRReportPrinterEvents_EventProvider
    {
        /// <summary>
        /// Dispose calls this. It unadvises every sink helper still connected and releases the
        /// connection point, leaving the provider as remove leaves it after the last handler. Like a
        /// finalizer, it throws nothing.
        /// </summary>
        public void Finalize()
        {
            lock (this)
            {
                try
                {
                    if (this.m_ConnectionPoint != null)
                    {
                        foreach (CrystalPrintControlLib._ICRReportPrinterEvents_SinkHelper sinkHelper in this.m_aEventSinkHelpers)
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                    }
                }
                catch (Exception)
                {
                }
                this.m_ConnectionPoint = null;
                this.m_aEventSinkHelpers = null;
            }
        }
    }

    internal sealed partial class _ICrystalPrintControlEvents_EventProvider
    {
        /// <summary>
        /// As _ICRReportPrinterEvents_EventProvider.Finalize, for this provider's sink helpers.
        /// </summary>
        public void Finalize()
        {
            lock (this)
            {
                try
                {
                    if (this.m_ConnectionPoint != null)
                    {
                        foreach (CrystalPrintControlLib._ICrystalPrintControlEvents_SinkHelper sinkHelper in this.m_aEventSinkHelpers)
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                    }
                }
                catch (Exception)
                {
                }
                this.m_ConnectionPoint = null;
                this.m_aEventSinkHelpers = null;
            }
        }
    }
}

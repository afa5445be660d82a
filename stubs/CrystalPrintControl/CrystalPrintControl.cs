// Stand-in for the report-printing ActiveX control, a Windows COM control that drives a printer and
// can't run here: there is no COM. It implements the library's CrystalPrintControl interface and
// holds its own connection point, so that the library's event provider and sink helpers run against
// it as against the control. It drives no printer: a job only raises the control's events.
namespace CrystalPrintControlStandIn
{
    using System;
    using System.Collections.Generic;
    using System.Linq;
    using System.Reflection;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using CrystalPrintControlLib;

    public class PrintControl : CrystalPrintControl, IConnectionPointContainer
    {
        const int BytesPerPage = 2048;
        const int CONNECT_E_NOCONNECTION = unchecked((int)0x80040200);
        static readonly CrPaperSourceEnum[] Bins = { CrPaperSourceEnum.crPaperSourceAuto, CrPaperSourceEnum.crPaperSourceUpper, CrPaperSourceEnum.crPaperSourceManual };

        readonly string printerName;
        readonly ConnectionPoint connectionPoint = new ConnectionPoint();
        _ICrystalPrintControlEvents_Event eventProvider;
        int startPage = 1, endPage = 1, lastJobId;
        bool cancelled;
        stdole.IFontDisp font;

        /// <param name="printerName">The name of the stand-in's one printer.</param>
        public PrintControl(string printerName)
        {
            this.printerName = printerName;
        }

        /// <summary>
        /// As the runtime does for a COM object: the provider that ComEventInterface names, made on the
        /// first subscription with this object as its connection point container.
        /// </summary>
        _ICrystalPrintControlEvents_Event Events
        {
            get
            {
                if (eventProvider == null)
                {
                    var attribute = typeof(_ICrystalPrintControlEvents_Event).GetCustomAttribute<ComEventInterfaceAttribute>();
                    eventProvider = (_ICrystalPrintControlEvents_Event)Activator.CreateInstance(attribute.EventProvider, this);
                }
                return eventProvider;
            }
        }

        public event _ICrystalPrintControlEvents_FinishedEventHandler Finished
        {
            add { Events.Finished += value; }
            remove { Events.Finished -= value; }
        }

        public event _ICrystalPrintControlEvents_PrintingProgressEventHandler PrintingProgress
        {
            add { Events.PrintingProgress += value; }
            remove { Events.PrintingProgress -= value; }
        }

        public void SetPageRange(int StartPage, int EndPage)
        {
            startPage = StartPage;
            endPage = EndPage;
        }

        /// <summary>
        /// Prints the page range as one job: to every advised sink a PrintingProgress per page with
        /// the bytes received so far, then Finished with the job's number and an error text, empty
        /// unless CancelPrinting stopped the job.
        /// </summary>
        public void PrintReport()
        {
            int jobId = ++lastJobId;
            string error = "";
            cancelled = false;
            for (int page = startPage; page <= endPage && error == ""; page++)
            {
                foreach (var sink in connectionPoint.Sinks)
                    sink.PrintingProgress((page - startPage + 1) * BytesPerPage);
                if (cancelled)
                    error = "Printing was cancelled";
            }
            foreach (var sink in connectionPoint.Sinks)
                sink.Finished(jobId, error);
        }

        public void CancelPrinting()
        {
            cancelled = true;
        }

        public void let_Font(stdole.IFontDisp ppFont)
        {
            font = ppFont;
        }

        public Array GetAvailableBins(string pPrinterName)
        {
            return pPrinterName == printerName ? Bins.Select(bin => (int)bin).ToArray() : new int[0];
        }

        public Array GetAvailableBinNames(string pPrinterName)
        {
            return pPrinterName == printerName ? Bins.Select(bin => bin.ToString().Substring("crPaperSource".Length)).ToArray() : new string[0];
        }

        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP)
        {
            if (riid != typeof(_ICrystalPrintControlEvents).GUID)
                throw new COMException("No connection point for " + riid, CONNECT_E_NOCONNECTION);
            ppCP = connectionPoint;
        }

        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum)
        {
            throw new NotImplementedException();
        }

        /// <summary>The connection point of _ICrystalPrintControlEvents: the advised sinks by cookie.</summary>
        class ConnectionPoint : IConnectionPoint
        {
            readonly SortedDictionary<int, _ICrystalPrintControlEvents> sinks = new SortedDictionary<int, _ICrystalPrintControlEvents>();
            int lastCookie;

            /// <summary>A copy, so that a handler may subscribe or unsubscribe while an event is raised.</summary>
            public _ICrystalPrintControlEvents[] Sinks
            {
                get { return sinks.Values.ToArray(); }
            }

            public void Advise(object pUnkSink, out int pdwCookie)
            {
                var sink = (_ICrystalPrintControlEvents)pUnkSink;
                pdwCookie = ++lastCookie;
                sinks.Add(pdwCookie, sink);
            }

            public void Unadvise(int dwCookie)
            {
                sinks.Remove(dwCookie);
            }

            public void GetConnectionInterface(out Guid pIID)
            {
                throw new NotImplementedException();
            }

            public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC)
            {
                throw new NotImplementedException();
            }

            public void EnumConnections(out IEnumConnections ppEnum)
            {
                throw new NotImplementedException();
            }
        }
    }
}

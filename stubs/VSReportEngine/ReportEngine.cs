// Stand-in for the report engine behind VSReport8Lib (the COM class VSReportClass), which this
// machine has no copy of: a plain managed VSReport for the README's example. Its events are joined
// as the runtime joins them for a COM object: through the provider that _IVSReportEvents_Event
// names (ComEventInterface), which advises one sink helper a handler on this object's connection
// point. Load raises OnOpen for a file that exists, else OnError (Number 1, the file's name), and
// fails when no handler sets Handled. Every other member is not there.
using System;
using System.Collections.Generic;
using System.IO;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using VSReport8Lib;

namespace VSReportEngine
{
    public class ReportEngine : VSReport, IConnectionPointContainer, IConnectionPoint
    {
        private readonly Dictionary<int, _IVSReportEvents> sinks = new Dictionary<int, _IVSReportEvents>();
        private readonly _IVSReportEvents_Event provider;
        private int lastCookie;

        public ReportEngine()
        {
            var events = (ComEventInterfaceAttribute)Attribute.GetCustomAttribute(typeof(_IVSReportEvents_Event), typeof(ComEventInterfaceAttribute));
            provider = (_IVSReportEvents_Event)Activator.CreateInstance(events.EventProvider, BindingFlags.Instance | BindingFlags.Public | BindingFlags.NonPublic, null, new object[] { this }, null);
        }

        public event _IVSReportEvents_OnOpenEventHandler OnOpen { add => provider.OnOpen += value; remove => provider.OnOpen -= value; }
        public event _IVSReportEvents_OnCloseEventHandler OnClose { add => provider.OnClose += value; remove => provider.OnClose -= value; }
        public event _IVSReportEvents_OnNoDataEventHandler OnNoData { add => provider.OnNoData += value; remove => provider.OnNoData -= value; }
        public event _IVSReportEvents_OnPageEventHandler OnPage { add => provider.OnPage += value; remove => provider.OnPage -= value; }
        public event _IVSReportEvents_OnFormatEventHandler OnFormat { add => provider.OnFormat += value; remove => provider.OnFormat -= value; }
        public event _IVSReportEvents_OnPrintEventHandler OnPrint { add => provider.OnPrint += value; remove => provider.OnPrint -= value; }
        public event _IVSReportEvents_OnErrorEventHandler OnError { add => provider.OnError += value; remove => provider.OnError -= value; }

        public void Load(string FileName, string ReportName)
        {
            if (File.Exists(FileName))
            {
                foreach (_IVSReportEvents sink in new List<_IVSReportEvents>(sinks.Values)) sink.OnOpen();
                return;
            }
            bool handled = false;
            foreach (_IVSReportEvents sink in new List<_IVSReportEvents>(sinks.Values)) sink.OnError(1, FileName, ref handled);
            if (!handled) throw new FileNotFoundException(FileName);
        }

        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP)
        {
            // Any other interface ID gives a null connection point here, where a COM container
            // instead fails the call with CONNECT_E_NOCONNECTION, which the runtime raises as a
            // COMException.
            ppCP = riid == typeof(_IVSReportEvents).GUID ? this : null;
        }

        public void Advise(object pUnkSink, out int pdwCookie)
        {
            pdwCookie = ++lastCookie;
            sinks.Add(pdwCookie, (_IVSReportEvents)pUnkSink);
        }

        public void Unadvise(int dwCookie)
        {
            sinks.Remove(dwCookie);
        }

        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum) => throw new NotSupportedException();
        public void GetConnectionInterface(out Guid pIID) => throw new NotSupportedException();
        public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC) => throw new NotSupportedException();
        public void EnumConnections(out IEnumConnections ppEnum) => throw new NotSupportedException();
        /// <summary>
        /// Each report member from here on throws NotSupportedException in this stub, where the COM
        /// report object carries out the call.
        /// </summary>
        public void About() => throw new NotSupportedException();
        public void let_Font(stdole.IFontDisp pVal) => throw new NotSupportedException();
        public void Execute(string Statement) => throw new NotSupportedException();
        public object Evaluate(string Expression) => throw new NotSupportedException();
        public void Clear() => throw new NotSupportedException();
        public void Render(object VSPrinter) => throw new NotSupportedException();
        public void RenderToFile(string FileName, FileFormatSettings Format) => throw new NotSupportedException();
        public object GetReportInfo(string FileName, ReportInfoSettings Info, object Index) => throw new NotSupportedException();
        public void Copy(VSReport SourceReport) => throw new NotSupportedException();
        public void RenderToFileWithLock(string FileName, FileFormatSettings Format) => throw new NotSupportedException();
    }
}

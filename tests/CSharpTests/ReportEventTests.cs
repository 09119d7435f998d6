/*
 * Tests the report event plumbing against a managed connection-point container that records what
 * the provider asks of it. The provider advises the container once for each handler added. The
 * tests then fire events at the advised sinks, remove handlers, and check which cookies are
 * unadvised. The last test runs the stub engine end to end, loading a file that exists and one
 * that does not.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Runtime.InteropServices.ComTypes;
using VSReport8Lib;
using Xunit;

namespace CSharpTests
{
    // The report engine's event plumbing: the provider advises one sink helper a handler on the
    // engine's connection point, and each event reaches the handlers added for it.
    public class ReportEventTests
    {
        /// <summary>A managed connection-point container: it keeps the advised sinks and fires events at them.</summary>
        private class Container : IConnectionPointContainer, IConnectionPoint
        {
            /// <summary>
            /// Keyed by cookie; the cookies come from next, starting at 1 and rising by one per
            /// Advise.
            /// </summary>
            public readonly Dictionary<int, _IVSReportEvents> Sinks = new Dictionary<int, _IVSReportEvents>();
            /// <summary>
            /// The cookies passed to Unadvise, in call order, even when no sink held that cookie.
            /// </summary>
            public readonly List<int> Unadvised = new List<int>();
            /// <summary>
            /// The last interface ID asked for, so a test can check which events interface the
            /// provider looks up.
            /// </summary>
            public Guid Requested;
            private int next;

            public void Fire(Action<_IVSReportEvents> raise)
            {
                // The loop runs over a copy of the sinks, so a handler that unadvises during Fire
                // does not change the dictionary being enumerated.
                foreach (_IVSReportEvents sink in Sinks.Values.ToList()) raise(sink);
            }

            public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP)
            {
                Requested = riid;
                // The container answers with itself for any interface ID and only records the ID.
                ppCP = this;
            }

            public void Advise(object pUnkSink, out int pdwCookie)
            {
                pdwCookie = ++next;
                Sinks.Add(pdwCookie, (_IVSReportEvents)pUnkSink);
            }

            public void Unadvise(int dwCookie)
            {
                Unadvised.Add(dwCookie);
                Sinks.Remove(dwCookie);
            }

            public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum) => throw new NotSupportedException();
            public void GetConnectionInterface(out Guid pIID) => throw new NotSupportedException();
            public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC) => throw new NotSupportedException();
            public void EnumConnections(out IEnumConnections ppEnum) => throw new NotSupportedException();
        }

        [Fact]
        public void ProviderAdvisesASinkPerHandlerAndEachEventReachesItsHandlers()
        {
            var container = new Container();
            _IVSReportEvents_Event events = new _IVSReportEvents_EventProvider(container);
            var seen = new List<string>();
            events.OnOpen += () => seen.Add("open 1");
            events.OnOpen += () => seen.Add("open 2");
            events.OnFormat += section => seen.Add("format " + section);
            events.OnError += (int number, string description, ref bool handled) => { seen.Add("error " + number); handled = true; };

            Assert.Equal(typeof(_IVSReportEvents).GUID, container.Requested);
            // Four handlers were added, two on OnOpen, one on OnFormat and one on OnError, so
            // there are four sinks.
            Assert.Equal(4, container.Sinks.Count);
            container.Fire(sink => sink.OnOpen());
            container.Fire(sink => sink.OnFormat(3));
            bool handled = false;
            // All four sinks get OnError with the same flag. The log shows "error 7" only once, so
            // only the sink advised for the OnError handler passes it on.
            foreach (_IVSReportEvents sink in container.Sinks.Values) sink.OnError(7, "bad", ref handled);
            // No handler was added for OnPage, so this call adds nothing to the log.
            container.Fire(sink => sink.OnPage());

            Assert.Equal(new[] { "open 1", "open 2", "format 3", "error 7" }, seen);
            Assert.True(handled);
        }

        [Fact]
        public void RemovingAHandlerUnadvisesOnlyItsOwnSink()
        {
            var container = new Container();
            _IVSReportEvents_Event events = new _IVSReportEvents_EventProvider(container);
            var seen = new List<string>();
            _IVSReportEvents_OnOpenEventHandler first = () => seen.Add("first"), second = () => seen.Add("second"), never = () => seen.Add("never");
            events.OnOpen += first;
            // first.Invoke is a new delegate over first, so OnClose gets its own sink, cookie 2;
            // first on OnOpen holds cookie 1, and second holds cookie 3.
            events.OnClose += first.Invoke;
            events.OnOpen += second;

            // This delegate was never added, so no sink matches it and nothing is unadvised.
            events.OnOpen -= never;
            Assert.Empty(container.Unadvised);
            events.OnOpen -= first;
            Assert.Equal(new[] { 1 }, container.Unadvised);

            container.Fire(sink => sink.OnOpen());
            container.Fire(sink => sink.OnClose());
            // OnOpen now reaches only second, while the OnClose sink built on first.Invoke stays
            // advised and still fires.
            Assert.Equal(new[] { "second", "first" }, seen);
        }

        [Fact]
        public void ExampleSubscribesToTheReportEventsAndLoadsReports()
        {
            // GetTempFileName creates the file, so Load finds it and raises OnOpen.
            string file = Path.GetTempFileName();
            var log = new List<string>();
            VSReport report = new VSReportEngine.ReportEngine();
            report.OnOpen += () => log.Add("opened");
            report.OnError += (int number, string description, ref bool handled) => { log.Add("error " + description); handled = true; };

            report.Load(file, "Daily");
            // No such file exists, so the engine raises OnError with the file name as the
            // description. The handler sets handled, and that keeps Load from throwing.
            report.Load("missing.xml", "Daily");

            Assert.Equal(new[] { "opened", "error missing.xml" }, log);
        }
    }
}

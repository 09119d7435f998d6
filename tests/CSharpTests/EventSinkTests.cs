/*
 * Tests the event sinks and the wrapper's multicaster on their own, with no control or connection
 * point behind them. Each test sets the sink's delegate fields or the wrapper's events by hand,
 * then calls the event methods as a connection point would. It then checks three things: that each
 * call reaches only its own handler, that arguments arrive unchanged, and that by-ref keys and
 * flags come back as the handler left them.
 */
using Xunit;

namespace CSharpTests
{
    // The sink helpers and the wrapper's multicaster hand each control event on to its delegate;
    // the by-ref arguments come back to the caller as a handler left them.
    public class EventSinkTests
    {
        [Fact]
        public void DrawSinkPassesEachEventAndReturnsChangedKeys()
        {
            // A sink built directly has no connection behind it, so its public delegate fields are
            // set by hand.
            var sink = new VSDraw8Lib._IVSDrawEvents_SinkHelper();
            var seen = new System.Collections.Generic.List<string>();
            sink.m_ClickDelegate = () => seen.Add("click");
            sink.m_DblClickDelegate = () => seen.Add("dbl");
            sink.m_ScrollDelegate = () => seen.Add("scroll");
            sink.m_MouseDownDelegate = (b, s, x, y) => seen.Add($"down {b} {s} {x} {y}");
            sink.m_MouseMoveDelegate = (b, s, x, y) => seen.Add($"move {b} {s} {x} {y}");
            sink.m_MouseUpDelegate = (b, s, x, y) => seen.Add($"up {b} {s} {x} {y}");
            // Each key handler logs the value it received and then overwrites it, so the test can
            // tell what came in from what goes back.
            sink.m_KeyDownDelegate = (ref short k, short s) => { seen.Add($"kd {k} {s}"); k = 0; };
            sink.m_KeyPressDelegate = (ref short k) => { seen.Add($"kp {k}"); k = 66; };
            sink.m_KeyUpDelegate = (ref short k, short s) => { seen.Add($"ku {k} {s}"); k = 7; };

            sink.Click();
            sink.DblClick();
            sink.Scroll();
            sink.MouseDown(1, 2, 3.5f, 4.5f);
            sink.MouseMove(0, 1, 10f, 20f);
            sink.MouseUp(2, 0, 5f, 6f);
            // Traced: down enters as 13 and comes back 0, press enters as 65 and comes back 66, up
            // enters as 27 and comes back 7.
            short down = 13, press = 65, up = 27;
            sink.KeyDown(ref down, 1);
            sink.KeyPress(ref press);
            sink.KeyUp(ref up, 2);

            // The log order matches the call order, one entry per call, so no event method reaches
            // another event's delegate.
            Assert.Equal(new[] { "click", "dbl", "scroll", "down 1 2 3.5 4.5", "move 0 1 10 20", "up 2 0 5 6", "kd 13 1", "kp 65", "ku 27 2" }, seen);
            Assert.Equal(0, down);
            Assert.Equal(66, press);
            Assert.Equal(7, up);
        }

        [Fact]
        public void SinksWithoutDelegatesLeaveArgumentsAsTheyAre()
        {
            // No delegate is set on either sink, so each call must neither throw nor touch its
            // by-ref argument.
            var draw = new VSDraw8Lib._IVSDrawEvents_SinkHelper();
            short key = 13;
            draw.Click();
            draw.KeyDown(ref key, 0);
            // The same key has gone through KeyDown and KeyPress, so 13 here shows neither call
            // wrote to it.
            draw.KeyPress(ref key);
            Assert.Equal(13, key);

            var report = new VSReport8Lib._IVSReportEvents_SinkHelper();
            bool handled = false;
            report.OnOpen();
            report.OnError(1, "x", ref handled);
            Assert.False(handled);
        }

        [Fact]
        public void ReportSinkPassesEachEventAndReturnsHandled()
        {
            var sink = new VSReport8Lib._IVSReportEvents_SinkHelper();
            var seen = new System.Collections.Generic.List<string>();
            sink.m_OnOpenDelegate = () => seen.Add("open");
            sink.m_OnCloseDelegate = () => seen.Add("close");
            sink.m_OnNoDataDelegate = () => seen.Add("nodata");
            sink.m_OnPageDelegate = () => seen.Add("page");
            sink.m_OnFormatDelegate = i => seen.Add("format " + i);
            sink.m_OnPrintDelegate = i => seen.Add("print " + i);
            // The error handler sets the by-ref flag, which must reach the caller's handled.
            sink.m_OnErrorDelegate = (int n, string d, ref bool h) => { seen.Add($"error {n} {d}"); h = true; };

            sink.OnOpen();
            sink.OnClose();
            sink.OnNoData();
            sink.OnPage();
            sink.OnFormat(3);
            sink.OnPrint(4);
            bool handled = false;
            sink.OnError(42, "bad field", ref handled);

            Assert.Equal(new[] { "open", "close", "nodata", "page", "format 3", "print 4", "error 42 bad field" }, seen);
            Assert.True(handled);
        }

        [Fact]
        public void MulticasterRaisesTheWrapperEventsAndReturnsChangedKeys()
        {
            // The multicaster is bound to this wrapper, and its event methods raise the wrapper's
            // events with the wrapper as the sender.
            var draw = new AxVSDraw8Lib.AxVSDraw();
            var multicaster = new AxVSDraw8Lib.AxVSDrawEventMulticaster(draw);
            object sender = null;
            float x = 0, y = 0;
            int clicks = 0;
            draw.ClickEvent += (s, e) => clicks++;
            draw.MouseMoveEvent += (s, e) => { sender = s; x = e.x; y = e.y; };
            // The handler zeroes the key code, so the 13 passed below must come back as 0.
            draw.KeyDownEvent += (s, e) => e.keyCode = 0;
            // Traced: 'a' is 97, which the handler upper-cases to 'A', 65, and the multicaster
            // copies that back into ascii.
            draw.KeyPressEvent += (s, e) => e.keyAscii = (short)char.ToUpper((char)e.keyAscii);

            multicaster.Click();
            multicaster.MouseMove(1, 0, 120f, 45f);
            short key = 13, ascii = (short)'a';
            multicaster.KeyDown(ref key, 0);
            multicaster.KeyPress(ref ascii);

            Assert.Equal(1, clicks);
            Assert.Same(draw, sender);
            Assert.Equal(120f, x);
            Assert.Equal(45f, y);
            Assert.Equal(0, key);
            Assert.Equal((short)'A', ascii);
        }
    }
}

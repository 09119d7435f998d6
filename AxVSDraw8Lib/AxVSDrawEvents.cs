/*
 * Turns the drawing control's events into managed calls. The control's connection point calls
 * AxVSDrawEventMulticaster, which wraps each event's arguments in a new object of one of the
 * argument classes. It passes that object to a Raise method of its AxVSDraw parent, with the
 * parent as sender. Click, DblClick and Scroll carry no arguments and pass EventArgs.Empty. Mouse
 * argument objects are not read again after the handlers run, so a handler's changes to them reach
 * no one.
 */
namespace AxVSDraw8Lib
{
    /// <summary>
    /// Event arguments of the control's mouse and key events, one class an event, with the
    /// control's own argument names. The key events' fields come back to the control, so a
    /// handler may change them.
    /// </summary>
    public class _IVSDrawEvents_MouseDownEvent
    {
        /// <summary>
        /// button and shift are the control's own short codes, passed through as they arrive;
        /// nothing maps them to Windows Forms MouseButtons or Keys.
        /// </summary>
        public short button;
        public short shift;
        /// <summary>
        /// x and y stay in the coordinates the control reports them in, unchanged.
        /// </summary>
        public float x;
        public float y;

        public _IVSDrawEvents_MouseDownEvent(short button, short shift, float x, float y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public class _IVSDrawEvents_MouseMoveEvent
    {
        public short button;
        public short shift;
        public float x;
        public float y;

        public _IVSDrawEvents_MouseMoveEvent(short button, short shift, float x, float y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public class _IVSDrawEvents_MouseUpEvent
    {
        public short button;
        public short shift;
        public float x;
        public float y;

        public _IVSDrawEvents_MouseUpEvent(short button, short shift, float x, float y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public class _IVSDrawEvents_KeyDownEvent
    {
        /// <summary>
        /// Public and writable so a handler can replace the code: the sink copies this field into
        /// the control's ref argument once the handlers return.
        /// </summary>
        public short keyCode;
        public short shift;

        public _IVSDrawEvents_KeyDownEvent(short keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    public class _IVSDrawEvents_KeyPressEvent
    {
        /// <summary>
        /// If a handler sets keyAscii to, say, 65, KeyPress in the sink writes 65 back to the
        /// control in place of the key that was pressed.
        /// </summary>
        public short keyAscii;

        public _IVSDrawEvents_KeyPressEvent(short keyAscii)
        {
            this.keyAscii = keyAscii;
        }
    }

    public class _IVSDrawEvents_KeyUpEvent
    {
        public short keyCode;
        /// <summary>
        /// shift is not sent back: only keyCode is copied out after KeyUp.
        /// </summary>
        public short shift;

        public _IVSDrawEvents_KeyUpEvent(short keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    public delegate void _IVSDrawEvents_MouseDownEventHandler(object sender, _IVSDrawEvents_MouseDownEvent e);
    public delegate void _IVSDrawEvents_MouseMoveEventHandler(object sender, _IVSDrawEvents_MouseMoveEvent e);
    public delegate void _IVSDrawEvents_MouseUpEventHandler(object sender, _IVSDrawEvents_MouseUpEvent e);
    public delegate void _IVSDrawEvents_KeyDownEventHandler(object sender, _IVSDrawEvents_KeyDownEvent e);
    public delegate void _IVSDrawEvents_KeyPressEventHandler(object sender, _IVSDrawEvents_KeyPressEvent e);
    public delegate void _IVSDrawEvents_KeyUpEventHandler(object sender, _IVSDrawEvents_KeyUpEvent e);

    /// <summary>
    /// The sink that the control's connection point calls: each control event becomes a call of
    /// the wrapper's Raise method, with the wrapper as sender. The key codes a handler changes go
    /// back to the control through the ref arguments.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class AxVSDrawEventMulticaster : VSDraw8Lib._IVSDrawEvents
    {
        /// <summary>
        /// Set once in the constructor; every sink method calls through it, so a null parent makes
        /// the first event throw a NullReferenceException.
        /// </summary>
        private AxVSDraw parent;

        public AxVSDrawEventMulticaster(AxVSDraw parent)
        {
            this.parent = parent;
        }

        /// <summary>
        /// Click, DblClick and Scroll come from the control without arguments, so the handlers get
        /// EventArgs.Empty.
        /// </summary>
        public virtual void Click()
        {
            this.parent.RaiseOnClickEvent(this.parent, System.EventArgs.Empty);
        }

        public virtual void DblClick()
        {
            this.parent.RaiseOnDblClick(this.parent, System.EventArgs.Empty);
        }

        public virtual void MouseDown(short button, short shift, float x, float y)
        {
            // A new argument object is made for each call, so handlers never see values left over
            // from an earlier mouse event.
            this.parent.RaiseOnMouseDownEvent(this.parent, new _IVSDrawEvents_MouseDownEvent(button, shift, x, y));
        }

        public virtual void MouseMove(short button, short shift, float x, float y)
        {
            this.parent.RaiseOnMouseMoveEvent(this.parent, new _IVSDrawEvents_MouseMoveEvent(button, shift, x, y));
        }

        public virtual void MouseUp(short button, short shift, float x, float y)
        {
            this.parent.RaiseOnMouseUpEvent(this.parent, new _IVSDrawEvents_MouseUpEvent(button, shift, x, y));
        }

        public virtual void KeyDown(ref short keyCode, short shift)
        {
            _IVSDrawEvents_KeyDownEvent e = new _IVSDrawEvents_KeyDownEvent(keyCode, shift);
            // Every handler on the wrapper runs against this one object, so when two handlers each
            // change keyCode, the later change is the one copied back.
            this.parent.RaiseOnKeyDownEvent(this.parent, e);
            // Without this copy the ref argument would keep the control's original code, and a
            // handler's change would be lost.
            keyCode = e.keyCode;
        }

        public virtual void KeyPress(ref short keyAscii)
        {
            _IVSDrawEvents_KeyPressEvent e = new _IVSDrawEvents_KeyPressEvent(keyAscii);
            this.parent.RaiseOnKeyPressEvent(this.parent, e);
            // Same copy-back as KeyDown: the control gets whatever keyAscii holds after the last
            // handler.
            keyAscii = e.keyAscii;
        }

        public virtual void KeyUp(ref short keyCode, short shift)
        {
            _IVSDrawEvents_KeyUpEvent e = new _IVSDrawEvents_KeyUpEvent(keyCode, shift);
            this.parent.RaiseOnKeyUpEvent(this.parent, e);
            // Only keyCode is a ref argument, so this is the only value KeyUp returns to the
            // control.
            keyCode = e.keyCode;
        }

        public virtual void Scroll()
        {
            this.parent.RaiseOnScroll(this.parent, System.EventArgs.Empty);
        }
    }
}

/*
 * Declares a drawing control's COM event interface, reached only through IDispatch, plus one
 * handler delegate type per event. With these, .NET code can subscribe to the control's click,
 * mouse, keyboard and scroll notifications. Because calls go through IDispatch, the DispId on each
 * method picks the handler, not its name or position.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
namespace VSDraw8Lib
{
    [ComImport, Guid("EE552C36-7680-4B24-BF9B-28FDF3F0AC7F"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface _IVSDrawEvents
    {
        /// <summary>
        /// The negative DispIds are the standard OLE stock-event identifiers, from -600 for click
        /// to -607 for mouse up.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig, DispId(-600)]
        void Click();
        [DispId(-601), MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        void DblClick();
        [PreserveSig, DispId(-605), MethodImpl(MethodImplOptions.InternalCall)]
        void MouseDown(short Button, short Shift, float X, float Y);
        [DispId(-606), PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        void MouseMove(short Button, short Shift, float X, float Y);
        [PreserveSig, DispId(-607), MethodImpl(MethodImplOptions.InternalCall)]
        void MouseUp(short Button, short Shift, float X, float Y);
        /// <summary>
        /// ref lets a handler overwrite the key code, and the new value goes back to whoever raised
        /// the event.
        /// </summary>
        [DispId(-602), MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        void KeyDown(ref short KeyCode, short Shift);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), DispId(-603)]
        void KeyPress(ref short KeyAscii);
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig, DispId(-604)]
        void KeyUp(ref short KeyCode, short Shift);
        /// <summary>
        /// Scroll is not a stock event, so it has a positive control-specific identifier.
        /// </summary>
        [DispId(1), MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        void Scroll();
    }

    /// <summary>
    /// Each delegate copies one interface method's signature, ref parameters included, so handlers
    /// match their event; ComVisible(false) keeps them out of exported type information.
    /// </summary>
    [ComVisible(false)]
    public delegate void _IVSDrawEvents_ClickEventHandler();
    [ComVisible(false)]
    public delegate void _IVSDrawEvents_DblClickEventHandler();
    [ComVisible(false)]
    public delegate void _IVSDrawEvents_KeyDownEventHandler(ref short KeyCode, short Shift);
    [ComVisible(false)]
    public delegate void _IVSDrawEvents_KeyPressEventHandler(ref short KeyAscii);
    [ComVisible(false)]
    public delegate void _IVSDrawEvents_KeyUpEventHandler(ref short KeyCode, short Shift);
    [ComVisible(false)]
    public delegate void _IVSDrawEvents_MouseDownEventHandler(short Button, short Shift, float X, float Y);
    [ComVisible(false)]
    public delegate void _IVSDrawEvents_MouseMoveEventHandler(short Button, short Shift, float X, float Y);
    [ComVisible(false)]
    public delegate void _IVSDrawEvents_MouseUpEventHandler(short Button, short Shift, float X, float Y);
    [ComVisible(false)]
    public delegate void _IVSDrawEvents_ScrollEventHandler();
}

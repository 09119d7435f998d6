/*
 * Declares the managed side of a drawing control: the dual COM interface IVSDraw through which
 * callers set drawing state and run operations, the enums its properties take, and a sink that
 * turns incoming event calls into delegate calls. A caller holds an IVSDraw reference, assigns
 * properties such as colours, coordinates, scale and page size, then calls the drawing, page and
 * document methods, and each of those calls goes to the native object through COM. Events flow the
 * other way: calls that arrive on the sink's _IVSDrawEvents methods are passed to the matching
 * delegate field when it is set, and are dropped when it is null.
 */
namespace VSDraw8Lib
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;
    using stdole;

    /// <summary>
    /// ClassInterfaceType.None exposes only the implemented _IVSDrawEvents interface to COM, with
    /// no generated class interface, and FHidden keeps the type out of type library browsers.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class _IVSDrawEvents_SinkHelper : _IVSDrawEvents
    {
        /// <summary>
        /// There is one delegate field per event, and a null field means that event is ignored. The
        /// fields are public, so the code that creates the sink assigns them directly. Combining
        /// several delegates on one field makes each event call every handler in turn.
        /// </summary>
        public _IVSDrawEvents_ClickEventHandler m_ClickDelegate;

        public _IVSDrawEvents_DblClickEventHandler m_DblClickDelegate;

        public _IVSDrawEvents_MouseDownEventHandler m_MouseDownDelegate;

        public _IVSDrawEvents_MouseMoveEventHandler m_MouseMoveDelegate;

        public _IVSDrawEvents_MouseUpEventHandler m_MouseUpDelegate;

        public _IVSDrawEvents_KeyDownEventHandler m_KeyDownDelegate;

        public _IVSDrawEvents_KeyPressEventHandler m_KeyPressDelegate;

        public _IVSDrawEvents_KeyUpEventHandler m_KeyUpDelegate;

        public _IVSDrawEvents_ScrollEventHandler m_ScrollDelegate;

        public int m_dwCookie;


        /// <summary>
        /// Calls the click handler with no arguments. When m_ClickDelegate is null the call returns
        /// with no effect.
        /// </summary>
        public void Click()
        {
            if (null != m_ClickDelegate)
            {
                m_ClickDelegate();
                return;
            }
        }
        public void DblClick()
        {
            if (null != m_DblClickDelegate)
            {
                m_DblClickDelegate();
                return;
            }
        }
        /// <summary>
        /// Button and Shift arrive as 16-bit values and X and Y as floats, and all four are passed
        /// on unchanged. MouseMove and MouseUp use the same shape.
        /// </summary>
        public void MouseDown(short Button, short Shift, float X, float Y)
        {
            if (null != m_MouseDownDelegate)
            {
                m_MouseDownDelegate(Button, Shift, X, Y);
                return;
            }
        }
        public void MouseMove(short Button, short Shift, float X, float Y)
        {
            if (null != m_MouseMoveDelegate)
            {
                m_MouseMoveDelegate(Button, Shift, X, Y);
                return;
            }
        }
        public void MouseUp(short Button, short Shift, float X, float Y)
        {
            if (null != m_MouseUpDelegate)
            {
                m_MouseUpDelegate(Button, Shift, X, Y);
                return;
            }
        }
        /// <summary>
        /// KeyCode is passed by reference through to the handler, so a value the handler writes,
        /// for example 0, is what the caller of KeyDown sees afterwards. With combined handlers,
        /// each one sees the change made by the one before it.
        /// </summary>
        public void KeyDown(ref short KeyCode, short Shift)
        {
            if (null != m_KeyDownDelegate)
            {
                m_KeyDownDelegate(ref KeyCode, Shift);
                return;
            }
        }
        /// <summary>
        /// KeyAscii uses the same by-reference flow, so the handler can replace the character code
        /// before the caller continues. With no handler set, the value comes back untouched.
        /// </summary>
        public void KeyPress(ref short KeyAscii)
        {
            if (null != m_KeyPressDelegate)
            {
                m_KeyPressDelegate(ref KeyAscii);
                return;
            }
        }
        /// <summary>
        /// KeyUp matches KeyDown: a change the handler makes to KeyCode returns to the caller.
        /// </summary>
        public void KeyUp(ref short KeyCode, short Shift)
        {
            if (null != m_KeyUpDelegate)
            {
                m_KeyUpDelegate(ref KeyCode, Shift);
                return;
            }
        }
        /// <summary>
        /// Scroll carries no arguments, so a handler has to query the control for the new position.
        /// </summary>
        public void Scroll()
        {
            if (null != m_ScrollDelegate)
            {
                m_ScrollDelegate();
                return;
            }
        }
        /// <summary>
        /// The constructor is internal, so only code in this assembly can create a sink. The
        /// assignments repeat the fields' default values and leave every event unhandled until a
        /// delegate is stored.
        /// </summary>
        internal _IVSDrawEvents_SinkHelper()
            : base()
        {
            m_dwCookie = 0;
            m_ClickDelegate = null;
            m_DblClickDelegate = null;
            m_MouseDownDelegate = null;
            m_MouseMoveDelegate = null;
            m_MouseUpDelegate = null;
            m_KeyDownDelegate = null;
            m_KeyPressDelegate = null;
            m_KeyUpDelegate = null;
            m_ScrollDelegate = null;
        }
    }
    /// <summary>
    /// Enum members take consecutive values from 0 (apFlat is 0, ap3D is 1). The integer is what
    /// the COM object receives, so reordering or inserting members changes what gets sent. This
    /// holds for every enum here.
    /// </summary>
    public enum AppearanceSettings
    {
        apFlat,
        ap3D
    }
    public enum BorderStyleSettings
    {
        bsNone,
        bsSingle
    }
    public enum BrushStyleSettings
    {
        bsSolid,
        bsTransparent,
        bsHorzLine,
        bsVertLine,
        bsDiagonalUp,
        bsDiagonalDown,
        bsCross,
        bsDiagonalCross
    }
    /// <summary>
    /// This is the value type of the write-only Action property, running from daNone at 0 to daCopy
    /// at 5.
    /// </summary>
    public enum DrawActionSettings
    {
        daNone,
        daClear,
        daDraw,
        daPrint,
        daChoosePrint,
        daCopy
    }
    public enum DrawBackStyleSettings
    {
        bkTransparent,
        bkOpaque
    }
    public enum DrawTextAlignSettings
    {
        tadLeft,
        tadCenter,
        tadRight
    }
    /// <summary>
    /// This is the value type of the write-only Draw property: doLine is 1, doRectangle is 2 and
    /// doEllipse is 3.
    /// </summary>
    public enum DrawSettings
    {
        doNothing,
        doLine,
        doRectangle,
        doEllipse
    }
    /// <summary>
    /// ComImport with a fixed Guid binds this declaration to an existing COM interface rather than
    /// defining a new one. Because the interface is dual, it is reached through its vtable in
    /// declaration order as well as by dispatch id. Members must therefore not be reordered, and
    /// none may be inserted or removed partway through.
    /// </summary>
    [ComImport, Guid("905EF4F1-F1F9-46D3-B626-CD5BC0FE4CBE"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IVSDraw
    {
        /// <summary>
        /// InternalCall marks members that have no managed body; the runtime sends each call to the
        /// COM object. Negative dispatch ids are ones reserved by OLE for standard members.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(-552), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void About();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(-550)]
        void Refresh();
        /// <summary>
        /// let_MouseIcon shares dispatch id -522 with the MouseIcon property and gives the by-value
        /// assignment form next to the property's own setter. SpecialName marks it as an accessor.
        /// let_Font and let_Picture pair with Font and Picture in the same way.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(-522)]
        void let_MouseIcon([In, MarshalAs(UnmanagedType.Interface), ComAliasName("stdole.IPictureDisp")] IPictureDisp pVal);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(-512)]
        void let_Font([In, MarshalAs(UnmanagedType.Interface), ComAliasName("stdole.IFontDisp")] IFontDisp pVal);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(28), TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        void let_Picture([In, MarshalAs(UnmanagedType.Interface), ComAliasName("stdole.IPictureDisp")] IPictureDisp pVal);
        /// <summary>
        /// The optional object parameters are marshalled as VARIANTs, so X2 and Y2 may be omitted
        /// while X1 and Y1 are required. DrawRectangle, DrawEllipse and DrawCircle follow the same
        /// rule for their trailing arguments.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(31)]
        void DrawLine(double X1, double Y1, [Optional, MarshalAs(UnmanagedType.Struct)] object X2, [Optional, MarshalAs(UnmanagedType.Struct)] object Y2);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(32)]
        void DrawRectangle(double X1, double Y1, double X2, double Y2, [Optional, MarshalAs(UnmanagedType.Struct)] object Radius1, [Optional, MarshalAs(UnmanagedType.Struct)] object Radius2);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(33)]
        void DrawEllipse(double X1, double Y1, double X2, double Y2, [Optional, MarshalAs(UnmanagedType.Struct)] object Start, [Optional, MarshalAs(UnmanagedType.Struct)] object End);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(34)]
        void DrawCircle(double CenterX, double CenterY, double Radius, [Optional, MarshalAs(UnmanagedType.Struct)] object Start, [Optional, MarshalAs(UnmanagedType.Struct)] object End);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(35)]
        void DrawPicture([MarshalAs(UnmanagedType.Interface), ComAliasName("stdole.IPictureDisp")] IPictureDisp Picture, double Left, double Top, double Width, double Height);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(36)]
        void Clear();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(37)]
        void Show();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(38)]
        void Copy();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(39), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void Print();
        /// <summary>
        /// The file name is passed as a BSTR. A failing HRESULT from the COM object is raised as an
        /// exception in the caller, and SaveDoc behaves the same way.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(40)]
        void LoadDoc([MarshalAs(UnmanagedType.BStr)] string FileName);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(41)]
        void SaveDoc([MarshalAs(UnmanagedType.BStr)] string FileName);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(56)]
        void SetPageExtent(double PageWidth, double PageHeight);
        /// <summary>
        /// X and Y are passed by reference, so the results replace the caller's two variables.
        /// PageToClient works the same way.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(57)]
        void ClientToPage(ref float X, ref float Y);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(58)]
        void PageToClient(ref float X, ref float Y);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(61)]
        void PrintDoc();
        /// <summary>
        /// This is a parameterised property getter exposed as a method: the string is the argument
        /// and the double is the result. Its partner get_TextHeight is declared last, and it has to
        /// stay in that position.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(63), TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        double get_TextWidth([MarshalAs(UnmanagedType.BStr)] string Text);
        [DispId(-515)]
        int hWnd { get; }
        [DispId(-514)]
        bool Enabled { get; set; }
        [DispId(-504)]
        BorderStyleSettings BorderStyle { get; set; }
        [DispId(-520)]
        AppearanceSettings Appearance { get; set; }
        [DispId(-501)]
        uint BackColor { get; set; }
        [DispId(-521)]
        MousePointerSettings MousePointer { get; set; }
        [DispId(-522)]
        IPictureDisp MouseIcon { get; set; }
        [DispId(-512)]
        IFontDisp Font { get; set; }
        /// <summary>
        /// Action is write-only and cannot be read back, as are Draw, Text, Polygon, Polyline and
        /// TextOut.
        /// </summary>
        [DispId(0)]
        DrawActionSettings Action { set; }
        [DispId(1)]
        string FontName { get; set; }
        [DispId(2)]
        float FontSize { get; set; }
        [DispId(3)]
        bool FontBold { get; set; }
        [DispId(4)]
        bool FontItalic { get; set; }
        [DispId(5)]
        bool FontStrikethru { get; set; }
        [DispId(6)]
        bool FontUnderline { get; set; }
        [DispId(7)]
        short Version { get; set; }
        [DispId(8)]
        double ScaleLeft { get; set; }
        [DispId(9)]
        double ScaleWidth { get; set; }
        [DispId(10)]
        double ScaleTop { get; set; }
        [DispId(11)]
        double ScaleHeight { get; set; }
        [DispId(13)]
        DrawSettings Draw { set; }
        [DispId(14)]
        double X1 { get; set; }
        [DispId(15)]
        double Y1 { get; set; }
        [DispId(16)]
        double X2 { get; set; }
        [DispId(17)]
        double Y2 { get; set; }
        [DispId(18)]
        uint PenColor { get; set; }
        [DispId(19)]
        double PenWidth { get; set; }
        [DispId(20)]
        PenStyleSettings PenStyle { get; set; }
        [DispId(21)]
        uint BrushColor { get; set; }
        [DispId(22)]
        BrushStyleSettings BrushStyle { get; set; }
        [DispId(23)]
        uint TextColor { get; set; }
        [DispId(24)]
        double TextAngle { get; set; }
        [DispId(25)]
        DrawTextAlignSettings TextAlign { get; set; }
        [DispId(26)]
        DrawBackStyleSettings BackStyle { get; set; }
        [DispId(27)]
        string Text { set; }
        [DispId(28)]
        IPictureDisp Picture { get; set; }
        [DispId(29)]
        string Polygon { set; }
        [DispId(30)]
        string Polyline { set; }
        [DispId(42)]
        uint EmptyColor { get; set; }
        [DispId(43)]
        double PageWidth { get; set; }
        [DispId(44)]
        double PageHeight { get; set; }
        [DispId(45)]
        double LargeChangeHorz { get; set; }
        [DispId(46)]
        double LargeChangeVert { get; set; }
        [DispId(47)]
        double SmallChangeHorz { get; set; }
        [DispId(48)]
        double SmallChangeVert { get; set; }
        [DispId(49)]
        bool Track { get; set; }
        [DispId(50)]
        bool MouseScroll { get; set; }
        [DispId(51)]
        bool ProportionalBars { get; set; }
        [DispId(52)]
        double ScrollLeft { get; set; }
        [DispId(53)]
        double ScrollTop { get; set; }
        [DispId(54)]
        float LineSpacing { get; set; }
        [DispId(55)]
        double Zoom { get; set; }
        [DispId(59)]
        ZoomModeSettings ZoomMode { get; set; }
        [DispId(60)]
        string TextOut { set; }
        [DispId(64)]
        bool KeepTextAspect { get; set; }
        [DispId(212)]
        string AccessibleName { get; set; }
        [DispId(213)]
        string AccessibleDescription { get; set; }
        [DispId(214)]
        string AccessibleValue { get; set; }
        /// <summary>
        /// AccessibleRole is typed object, so it is passed as a VARIANT and can carry any value
        /// type the COM object accepts.
        /// </summary>
        [DispId(215)]
        object AccessibleRole { get; set; }
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(62), TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        double get_TextHeight([MarshalAs(UnmanagedType.BStr)] string Text);
    }
    /// <summary>
    /// mpDefault through mpSizeAll run from 0 to 15. mpCustom jumps to 0x63 (99), which leaves 16
    /// to 98 without names.
    /// </summary>
    public enum MousePointerSettings
    {
        mpDefault,
        mpArrow,
        mpCross,
        mpIBeam,
        mpIcon,
        mpSize,
        mpSizeNESW,
        mpSizeNS,
        mpSizeNWSE,
        mpSizeEW,
        mpUpArrow,
        mpHourglass,
        mpNoDrop,
        mpArrowHourGlass,
        mpArrowQuestion,
        mpSizeAll,
        mpCustom = 0x63
    }
    /// <summary>
    /// These are the values of the PenStyle property, from psSolid at 0 to psInsideSolid at 6.
    /// </summary>
    public enum PenStyleSettings
    {
        psSolid,
        psDash,
        psDot,
        psDashDot,
        psDashDotDot,
        psTransparent,
        psInsideSolid
    }
}

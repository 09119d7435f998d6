/*
 * Exposes a COM drawing control to managed code through a class whose members are all extern, so
 * each property read or write and each method call is a separate dispatch to the control,
 * identified by its DispId. Callers set state properties (pen, brush, text, scale, page, scroll
 * and zoom values) and call drawing methods such as DrawLine and DrawRectangle. Some properties
 * are write-only or read-only, and some object properties have both a set accessor and a let_
 * method. Events raised by the control reach managed handlers through the nine extern events at
 * the end of the class.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
namespace VSDraw8Lib
{
    /// <summary>
    /// COM coclass wrapper; every member is extern InternalCall, so calls go through the runtime's
    /// COM interop to the control and have no managed body. ComSourceInterfaces ties the control's
    /// events to _IVSDrawEvents, which is why the class also implements _IVSDrawEvents_Event.
    /// </summary>
    [ComImport, Guid("A2B1D983-B1A8-48F9-8B4B-F8FD75DF9AB7"), ClassInterface(ClassInterfaceType.None), ComSourceInterfaces("VSDraw8Lib._IVSDrawEvents\0\0"), TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class VSDrawClass : IVSDraw, VSDraw, _IVSDrawEvents_Event
    {
        /// <summary>
        /// Negative DispIds such as -552 and -550 are standard OLE dispatch ids, so hosts can
        /// invoke these members without knowing this type library.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(-552), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void About();
        /// <summary>
        /// Marked with a stock negative DispId like About, but unlike About it carries no FHidden
        /// flag, so object browsers list it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(-550)]
        public virtual extern void Refresh();

        /// <summary>
        /// SpecialName let_ methods are by-value property setters for COM; the picture or font
        /// object is passed as an interface reference.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(-522)]
        public virtual extern void let_MouseIcon([In, MarshalAs(UnmanagedType.Interface)] [ComAliasName("stdole.IPictureDisp")] stdole.IPictureDisp pVal);
        /// <summary>
        /// DispId -512 is the same id the Font property uses further down. Calling this or
        /// assigning Font therefore reaches the same control property. This method is the by-value
        /// assignment form, and the property's set accessor is the by-reference form.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(-512)]
        public virtual extern void let_Font([In, MarshalAs(UnmanagedType.Interface)] [ComAliasName("stdole.IFontDisp")] stdole.IFontDisp pVal);
        /// <summary>
        /// Shares DispId 28 with the Picture property. FNonBrowsable hides it from property
        /// browsers, but code can still call it directly.
        /// </summary>
        [DispId(28), MethodImpl(MethodImplOptions.InternalCall), SpecialName, TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        public virtual extern void let_Picture([In, MarshalAs(UnmanagedType.Interface)] [ComAliasName("stdole.IPictureDisp")] stdole.IPictureDisp pVal);

        /// <summary>
        /// X2 and Y2 are optional VARIANTs marshaled as Struct; when omitted, interop passes a
        /// missing value and the control decides the end point.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(31)]
        public virtual extern void DrawLine(double X1, double Y1, [Optional, MarshalAs(UnmanagedType.Struct)] object X2, [Optional, MarshalAs(UnmanagedType.Struct)] object Y2);
        /// <summary>
        /// Radius1 and Radius2 are optional and marshaled as VARIANT, so callers may leave them
        /// out.
        /// </summary>
        [DispId(32), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void DrawRectangle(double X1, double Y1, double X2, double Y2, [Optional, MarshalAs(UnmanagedType.Struct)] object Radius1, [Optional, MarshalAs(UnmanagedType.Struct)] object Radius2);
        /// <summary>
        /// Start and End are optional VARIANTs; omitting them leaves the arc range to the control.
        /// </summary>
        [DispId(33), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void DrawEllipse(double X1, double Y1, double X2, double Y2, [Optional, MarshalAs(UnmanagedType.Struct)] object Start, [Optional, MarshalAs(UnmanagedType.Struct)] object End);
        /// <summary>
        /// Radius is a required double, while Start and End are optional VARIANTs with the same
        /// omission rule as DrawEllipse.
        /// </summary>
        [DispId(34), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void DrawCircle(double CenterX, double CenterY, double Radius, [Optional, MarshalAs(UnmanagedType.Struct)] object Start, [Optional, MarshalAs(UnmanagedType.Struct)] object End);
        /// <summary>
        /// Unlike the let_ methods, the picture parameter has no [In] attribute. All four placement
        /// values are required doubles.
        /// </summary>
        [DispId(35), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void DrawPicture([MarshalAs(UnmanagedType.Interface)] [ComAliasName("stdole.IPictureDisp")] stdole.IPictureDisp Picture, double Left, double Top, double Width, double Height);
        /// <summary>
        /// Takes no arguments and returns nothing. Any effect is visible only through later calls
        /// or the control's own display.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(36)]
        public virtual extern void Clear();
        /// <summary>
        /// Like Clear and Copy, this is a parameterless dispatch call, so success can only be
        /// judged by the control's behaviour afterwards.
        /// </summary>
        [DispId(37), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Show();
        /// <summary>
        /// Has no parameters, so whatever is copied is chosen by the control's current state, not
        /// by the caller.
        /// </summary>
        [DispId(38), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Copy();
        /// <summary>
        /// FHidden keeps it out of browsers and IntelliSense-style listings, but it stays callable.
        /// PrintDoc is a separate, visible member with its own DispId (61).
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(39), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Print();
        /// <summary>
        /// The file name is marshaled as a BSTR; a C# null reaches the control as a null BSTR.
        /// </summary>
        [DispId(40), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void LoadDoc([MarshalAs(UnmanagedType.BStr)] string FileName);
        /// <summary>
        /// Same BSTR marshaling as LoadDoc. A null C# string arrives at the control as a null BSTR.
        /// </summary>
        [DispId(41), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SaveDoc([MarshalAs(UnmanagedType.BStr)] string FileName);

        /// <summary>
        /// Takes both page dimensions in one dispatch call. PageWidth and PageHeight are separate
        /// properties with their own DispIds (43 and 44), each needing its own call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(56)]
        public virtual extern void SetPageExtent(double PageWidth, double PageHeight);
        /// <summary>
        /// X and Y are passed by reference and overwritten in place with the converted values, so
        /// pass copies to keep the originals.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(57)]
        public virtual extern void ClientToPage(ref float X, ref float Y);
        /// <summary>
        /// Follows the same in-place ref contract as ClientToPage, in the opposite direction. Both
        /// coordinates are float, so double values passed in must be narrowed first.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(58)]
        public virtual extern void PageToClient(ref float X, ref float Y);
        /// <summary>
        /// Parameterless and visible, unlike the hidden Print method declared above.
        /// </summary>
        [DispId(61), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void PrintDoc();

        /// <summary>
        /// get_ with SpecialName makes this an indexed property getter taking the text as its
        /// argument.
        /// </summary>
        [DispId(63), MethodImpl(MethodImplOptions.InternalCall), SpecialName, TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        public virtual extern double get_TextWidth([MarshalAs(UnmanagedType.BStr)] string Text);
        /// <summary>
        /// Stock window-handle DispId -515. Only a getter is declared, so assigning hWnd does not
        /// compile. The handle is typed as a 32-bit int.
        /// </summary>
        [DispId(-515)]
        public virtual extern int hWnd { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        /// <summary>
        /// Stock Enabled DispId -514. The COM boolean is marshaled to a C# bool in both directions.
        /// </summary>
        [DispId(-514)]
        public virtual extern bool Enabled { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// Stock BorderStyle DispId -504. The enum type limits managed callers to named
        /// BorderStyleSettings values, though any int can still be cast in.
        /// </summary>
        [DispId(-504)]
        public virtual extern BorderStyleSettings BorderStyle { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// Stock Appearance DispId -520, typed with its own enum like BorderStyle.
        /// </summary>
        [DispId(-520)]
        public virtual extern AppearanceSettings Appearance { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// Stock BackColor DispId -501. Colors are uint, the unsigned OLE_COLOR form, so values
        /// with the top bit set stay positive.
        /// </summary>
        [DispId(-501)]
        public virtual extern uint BackColor { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// Stock MousePointer DispId -521. The set pointer may refer to the custom image in
        /// MouseIcon.
        /// </summary>
        [DispId(-521)]
        public virtual extern MousePointerSettings MousePointer { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// DispId -522 matches let_MouseIcon, so both reach the same control property.
        /// </summary>
        [DispId(-522)]
        public virtual extern stdole.IPictureDisp MouseIcon { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// FontName, FontSize and the FontBold to FontUnderline flags are separate properties with
        /// DispIds 1 to 6, distinct from this -512 Font object.
        /// </summary>
        [DispId(-512)]
        public virtual extern stdole.IFontDisp Font { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// DispId 0 is the dispatch default member. Only a setter exists, so Action can be assigned
        /// but not read back.
        /// </summary>
        [DispId(0)]
        public virtual extern DrawActionSettings Action { [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// A BSTR-backed string. Reading it returns a new managed string each call.
        /// </summary>
        [DispId(1)]
        public virtual extern string FontName { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// Font size is a float here, while most measurements in this class are double.
        /// </summary>
        [DispId(2)]
        public virtual extern float FontSize { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(3)]
        public virtual extern bool FontBold { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(4)]
        public virtual extern bool FontItalic { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(5)]
        public virtual extern bool FontStrikethru { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(6)]
        public virtual extern bool FontUnderline { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// Typed as a 16-bit short, so values outside -32768 to 32767 cannot be passed.
        /// </summary>
        [DispId(7)]
        public virtual extern short Version { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// ScaleLeft, ScaleWidth, ScaleTop and ScaleHeight each have their own DispId (8 to 11).
        /// Changing all four takes four separate calls.
        /// </summary>
        [DispId(8)]
        public virtual extern double ScaleLeft { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(9)]
        public virtual extern double ScaleWidth { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(10)]
        public virtual extern double ScaleTop { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(11)]
        public virtual extern double ScaleHeight { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// Write-only like Action. It takes a DrawSettings value and has no getter.
        /// </summary>
        [DispId(13)]
        public virtual extern DrawSettings Draw { [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// X1, Y1, X2 and Y2 are properties with DispIds 14 to 17. They are separate from the
        /// same-named parameters of DrawLine and DrawRectangle, which are passed per call.
        /// </summary>
        [DispId(14)]
        public virtual extern double X1 { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(15)]
        public virtual extern double Y1 { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(16)]
        public virtual extern double X2 { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(17)]
        public virtual extern double Y2 { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// Pen and brush colors use the same uint OLE_COLOR form as BackColor.
        /// </summary>
        [DispId(18)]
        public virtual extern uint PenColor { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(19)]
        public virtual extern double PenWidth { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(20)]
        public virtual extern PenStyleSettings PenStyle { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(21)]
        public virtual extern uint BrushColor { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(22)]
        public virtual extern BrushStyleSettings BrushStyle { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(23)]
        public virtual extern uint TextColor { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(24)]
        public virtual extern double TextAngle { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(25)]
        public virtual extern DrawTextAlignSettings TextAlign { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(26)]
        public virtual extern DrawBackStyleSettings BackStyle { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// Write-only string. Polygon, Polyline and TextOut below are also setter-only, so none of
        /// these four can be read back.
        /// </summary>
        [DispId(27)]
        public virtual extern string Text { [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// DispId 28 matches let_Picture. The set accessor and let_Picture are the two assignment
        /// forms of this one property.
        /// </summary>
        [DispId(28)]
        public virtual extern stdole.IPictureDisp Picture { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// The value is marshaled as a BSTR string. The control parses it, and this class does not
        /// check its format.
        /// </summary>
        [DispId(29)]
        public virtual extern string Polygon { [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(30)]
        public virtual extern string Polyline { [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// Another uint color property, in the same OLE_COLOR form as BackColor.
        /// </summary>
        [DispId(42)]
        public virtual extern uint EmptyColor { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// Read and written one dimension at a time; SetPageExtent sets both in one call.
        /// </summary>
        [DispId(43)]
        public virtual extern double PageWidth { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(44)]
        public virtual extern double PageHeight { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// Horizontal and vertical values are separate properties (DispIds 45 to 48), so each axis
        /// is set independently.
        /// </summary>
        [DispId(45)]
        public virtual extern double LargeChangeHorz { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(46)]
        public virtual extern double LargeChangeVert { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(47)]
        public virtual extern double SmallChangeHorz { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(48)]
        public virtual extern double SmallChangeVert { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// Track, MouseScroll and ProportionalBars are plain boolean switches, each a single
        /// dispatch call.
        /// </summary>
        [DispId(49)]
        public virtual extern bool Track { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(50)]
        public virtual extern bool MouseScroll { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(51)]
        public virtual extern bool ProportionalBars { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// ScrollLeft and ScrollTop are read and written independently. Setting both needs two
        /// calls.
        /// </summary>
        [DispId(52)]
        public virtual extern double ScrollLeft { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(53)]
        public virtual extern double ScrollTop { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// A float like FontSize, unlike the double scroll and zoom values around it.
        /// </summary>
        [DispId(54)]
        public virtual extern float LineSpacing { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// Zoom is a double, and ZoomMode (DispId 59) is a separate enum property with its own
        /// getter and setter.
        /// </summary>
        [DispId(55)]
        public virtual extern double Zoom { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(59)]
        public virtual extern ZoomModeSettings ZoomMode { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// Write-only, like Text. The string is marshaled as a BSTR and cannot be read back.
        /// </summary>
        [DispId(60)]
        public virtual extern string TextOut { [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// A boolean switch with its own DispId 64, read and written independently of the font
        /// properties.
        /// </summary>
        [DispId(64)]
        public virtual extern bool KeepTextAspect { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// The accessibility strings use DispIds 212 to 215, well apart from the drawing members.
        /// </summary>
        [DispId(212)]
        public virtual extern string AccessibleName { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(213)]
        public virtual extern string AccessibleDescription { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(214)]
        public virtual extern string AccessibleValue { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// Typed as object because it travels as a VARIANT, so it may hold a number or a string
        /// depending on what the control returns.
        /// </summary>
        [DispId(215)]
        public virtual extern object AccessibleRole { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// An indexed getter like get_TextWidth. It passes the text as a BSTR and returns a double,
        /// and FNonBrowsable hides it from property lists.
        /// </summary>
        [DispId(62), MethodImpl(MethodImplOptions.InternalCall), SpecialName, TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        public virtual extern double get_TextHeight([MarshalAs(UnmanagedType.BStr)] string Text);
        /// <summary>
        /// Adding the first handler to any of these events makes the interop layer connect to the
        /// control's _IVSDrawEvents source, and each raised event calls the attached delegates.
        /// </summary>
        public virtual extern event _IVSDrawEvents_ClickEventHandler Click;
        /// <summary>
        /// Declared the same way as Click, with a delegate type of its own.
        /// </summary>
        public virtual extern event _IVSDrawEvents_DblClickEventHandler DblClick;
        /// <summary>
        /// MouseDown, MouseMove and MouseUp each use a separate delegate type, so their handlers
        /// are not interchangeable.
        /// </summary>
        public virtual extern event _IVSDrawEvents_MouseDownEventHandler MouseDown;
        /// <summary>
        /// Mouse moves can fire often, so this handler runs on every event the control raises.
        /// </summary>
        public virtual extern event _IVSDrawEvents_MouseMoveEventHandler MouseMove;
        /// <summary>
        /// Pairs with MouseDown; each is subscribed to separately.
        /// </summary>
        public virtual extern event _IVSDrawEvents_MouseUpEventHandler MouseUp;
        /// <summary>
        /// KeyDown, KeyPress and KeyUp are three distinct events, each needing its own handler.
        /// </summary>
        public virtual extern event _IVSDrawEvents_KeyDownEventHandler KeyDown;
        /// <summary>
        /// Has its own delegate type, separate from KeyDown and KeyUp.
        /// </summary>
        public virtual extern event _IVSDrawEvents_KeyPressEventHandler KeyPress;
        /// <summary>
        /// Subscribed to separately from KeyDown, even though the two describe the same key.
        /// </summary>
        public virtual extern event _IVSDrawEvents_KeyUpEventHandler KeyUp;
        /// <summary>
        /// The last event of the _IVSDrawEvents set, raised by the control and delivered like the
        /// others.
        /// </summary>
        public virtual extern event _IVSDrawEvents_ScrollEventHandler Scroll;
    }
}

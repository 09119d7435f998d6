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
        [MethodImpl(MethodImplOptions.InternalCall), DispId(-550)]
        public virtual extern void Refresh();

        /// <summary>
        /// SpecialName let_ methods are by-value property setters for COM; the picture or font
        /// object is passed as an interface reference.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(-522)]
        public virtual extern void let_MouseIcon([In, MarshalAs(UnmanagedType.Interface)] [ComAliasName("stdole.IPictureDisp")] stdole.IPictureDisp pVal);
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(-512)]
        public virtual extern void let_Font([In, MarshalAs(UnmanagedType.Interface)] [ComAliasName("stdole.IFontDisp")] stdole.IFontDisp pVal);
        [DispId(28), MethodImpl(MethodImplOptions.InternalCall), SpecialName, TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        public virtual extern void let_Picture([In, MarshalAs(UnmanagedType.Interface)] [ComAliasName("stdole.IPictureDisp")] stdole.IPictureDisp pVal);

        /// <summary>
        /// X2 and Y2 are optional VARIANTs marshaled as Struct; when omitted, interop passes a
        /// missing value and the control decides the end point.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x1f)]
        public virtual extern void DrawLine(double X1, double Y1, [Optional, MarshalAs(UnmanagedType.Struct)] object X2, [Optional, MarshalAs(UnmanagedType.Struct)] object Y2);
        /// <summary>
        /// Radius1 and Radius2 are optional and marshaled as VARIANT, so callers may leave them
        /// out.
        /// </summary>
        [DispId(0x20), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void DrawRectangle(double X1, double Y1, double X2, double Y2, [Optional, MarshalAs(UnmanagedType.Struct)] object Radius1, [Optional, MarshalAs(UnmanagedType.Struct)] object Radius2);
        /// <summary>
        /// Start and End are optional VARIANTs; omitting them leaves the arc range to the control.
        /// </summary>
        [DispId(0x21), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void DrawEllipse(double X1, double Y1, double X2, double Y2, [Optional, MarshalAs(UnmanagedType.Struct)] object Start, [Optional, MarshalAs(UnmanagedType.Struct)] object End);
        [DispId(0x22), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void DrawCircle(double CenterX, double CenterY, double Radius, [Optional, MarshalAs(UnmanagedType.Struct)] object Start, [Optional, MarshalAs(UnmanagedType.Struct)] object End);
        [DispId(0x23), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void DrawPicture([MarshalAs(UnmanagedType.Interface)] [ComAliasName("stdole.IPictureDisp")] stdole.IPictureDisp Picture, double Left, double Top, double Width, double Height);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x24)]
        public virtual extern void Clear();
        [DispId(0x25), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Show();
        [DispId(0x26), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Copy();
        [TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(0x27), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Print();
        /// <summary>
        /// The file name is marshaled as a BSTR; a C# null reaches the control as a null BSTR.
        /// </summary>
        [DispId(40), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void LoadDoc([MarshalAs(UnmanagedType.BStr)] string FileName);
        [DispId(0x29), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SaveDoc([MarshalAs(UnmanagedType.BStr)] string FileName);

        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x38)]
        public virtual extern void SetPageExtent(double PageWidth, double PageHeight);
        /// <summary>
        /// X and Y are passed by reference and overwritten in place with the converted values, so
        /// pass copies to keep the originals.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x39)]
        public virtual extern void ClientToPage(ref float X, ref float Y);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x3a)]
        public virtual extern void PageToClient(ref float X, ref float Y);
        [DispId(0x3d), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void PrintDoc();

        /// <summary>
        /// get_ with SpecialName makes this an indexed property getter taking the text as its
        /// argument.
        /// </summary>
        [DispId(0x3f), MethodImpl(MethodImplOptions.InternalCall), SpecialName, TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        public virtual extern double get_TextWidth([MarshalAs(UnmanagedType.BStr)] string Text);
    }
}

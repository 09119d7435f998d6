/*
 * Declares the .NET COM interop bindings for a native report engine: interfaces, creatable
 * classes, setting enums and event delegates. Managed code creates VSReportClass or LayoutClass,
 * calls methods that the runtime forwards to the native object, and receives callbacks through the
 * _IVSReportEvents source interface. Strings cross as BSTR and object values as VARIANT. The
 * extern and InternalCall members have no managed bodies, so all behaviour lives in the native
 * component.
 */
using System;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Security;
using System.Security.Permissions;
using stdole;

namespace VSReport8Lib
{
  /// <summary>
  /// With no InterfaceType attribute, a ComImport interface defaults to dual, so managed calls go
  /// through vtable slots in declaration order; reordering or inserting members here would call the
  /// wrong native method. DispIds matter only to late-bound callers.
  /// </summary>
  [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
  [DefaultMember("ReportName")]
  [Guid("5332747F-5A05-4200-949B-1839A72F9107")]
  [ComImport]
  public interface IVSReport
  {
    /// <summary>
    /// DispId -552 is the standard COM DISPID_ABOUTBOX, and FHidden keeps it out of type-library
    /// browsers.
    /// </summary>
    [TypeLibFunc(TypeLibFuncFlags.FHidden)]
    [DispId(-552)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    void About();

    /// <summary>
    /// A property put exposed as a plain method because of SpecialName; the font crosses as an
    /// IFontDisp interface pointer.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [SpecialName]
    [DispId(9)]
    void let_Font([In] [ComAliasName("stdole.IFontDisp")] [MarshalAs(UnmanagedType.Interface)] IFontDisp pVal);

    [DispId(100)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    void Execute([MarshalAs(UnmanagedType.BStr)] string Statement);

    /// <summary>
    /// The native VARIANT is converted to whatever managed type matches its variant type, so
    /// callers must check or cast the returned object.
    /// </summary>
    [DispId(101)]
    [return: MarshalAs(UnmanagedType.Struct)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    object Evaluate([MarshalAs(UnmanagedType.BStr)] string Expression);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(102)]
    void Clear();

    /// <summary>
    /// Any object is accepted at compile time; marshalling as IDispatch means only whether it has a
    /// usable dispatch interface decides success at run time.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(103)]
    void Render([MarshalAs(UnmanagedType.IDispatch)] object VSPrinter);

    /// <summary>
    /// The format crosses as the enum's underlying integer, so an undefined value still reaches the
    /// native side.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(104)]
    void RenderToFile([MarshalAs(UnmanagedType.BStr)] string FileName, FileFormatSettings Format);

    /// <summary>
    /// The Info value selects the kind of result, so the VARIANT returned can hold different types.
    /// When a caller omits Index, interop passes Type.Missing, which reaches COM as a VT_ERROR
    /// parameter-not-found VARIANT.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(105)]
    [return: MarshalAs(UnmanagedType.Struct)]
    object GetReportInfo(
      [MarshalAs(UnmanagedType.BStr)] string FileName,
      ReportInfoSettings Info,
      [MarshalAs(UnmanagedType.Struct), Optional] object Index);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(106)]
    void Load([MarshalAs(UnmanagedType.BStr)] string FileName, [MarshalAs(UnmanagedType.BStr)] string ReportName);

    [DispId(107)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    void Copy([MarshalAs(UnmanagedType.Interface)] VSReport SourceReport);

    /// <summary>
    /// Has the same parameters as RenderToFile but a separate DispId and vtable slot, so the two
    /// cannot be swapped.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(108)]
    void RenderToFileWithLock([MarshalAs(UnmanagedType.BStr)] string FileName, FileFormatSettings Format);
  }

  /// <summary>
  /// IUnknown-only, so calls use vtable order alone and the DispIds are never consulted by managed
  /// code. Without PreserveSig, a failing HRESULT from any method is thrown as a managed exception
  /// instead of being returned.
  /// </summary>
  [ComImport]
  [Guid("60E37AD0-B781-49FE-9669-2832911F29CC")]
  [TypeLibType(TypeLibTypeFlags.FDual)]
  [InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
  public interface IVSReportRecordset
  {
    [DispId(1)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    int GetFieldCount();

    /// <summary>
    /// Fields are addressed by integer Index; the valid range is enforced only by the native
    /// recordset.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.BStr)]
    [DispId(2)]
    string GetFieldName([In] int Index);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(3)]
    int GetFieldType([In] int Index);

    [DispId(4)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    int GetFieldSize([In] int Index);

    /// <summary>
    /// The field value comes back as a VARIANT, so its managed type depends on the field.
    /// </summary>
    [DispId(5)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.Struct)]
    object GetFieldValue([In] int Index);

    /// <summary>
    /// BegOfFile and EndOfFile report the cursor position; a usual walk is MoveFirst, then MoveNext
    /// until EndOfFile returns true.
    /// </summary>
    [DispId(6)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    bool BegOfFile();

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(7)]
    bool EndOfFile();

    [DispId(8)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    void MoveFirst();

    [DispId(9)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    void MoveLast();

    [DispId(10)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    void MovePrevious();

    [DispId(11)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    void MoveNext();

    /// <summary>
    /// A bookmark is an opaque VARIANT; SetBookmark takes one by reference to reposition the
    /// cursor.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.Struct)]
    [DispId(12)]
    object GetBookmark();

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(13)]
    void SetBookmark([In] [MarshalAs(UnmanagedType.Struct)] ref object newVal);

    /// <summary>
    /// Filter and sort expressions are passed as text and parsed only by the native side.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(14)]
    void ApplyFilter([In] [MarshalAs(UnmanagedType.BStr)] string Filter);

    [DispId(15)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    void ApplySort([In] [MarshalAs(UnmanagedType.BStr)] string Sort);
  }

  /// <summary>
  /// Underlying values must match the native constants, because enums cross interop as plain
  /// integers.
  /// </summary>
  public enum KeepTogetherSettings
  {
    vsrKeepNothing = 0,
    vsrKeepWholeGroup = 1,
    vsrKeepFirstDetail = 2,
  }

  /// <summary>
  /// FCanCreate and the Guid let `new LayoutClass()` create the native object through its CLSID.
  /// ClassInterface None means no generated class interface, so callers reach it through the
  /// interfaces it implements.
  /// </summary>
  [ComImport]
  [ClassInterface(ClassInterfaceType.None)]
  [TypeLibType(TypeLibTypeFlags.FCanCreate)]
  [Guid("D853A4F1-D032-4508-909F-18F074BD547A")]
  public class LayoutClass : ILayout, Layout
  {
    /// <summary>
    /// A property put taking a VARIANT, so any picture representation the native side accepts can
    /// be passed.
    /// </summary>
    [SpecialName]
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(12)]
    public virtual extern void let_Picture([In] [MarshalAs(UnmanagedType.Struct)] object pVal);
  }

  public enum LineSlantSettings
  {
    vsrLSNoLine = 0,
    vsrLSNoSlant = 1,
    vsrLSDown = 2,
    vsrLSUp = 3,
  }

  public enum PageHdrFtrSettings
  {
    vsrAllPages = 0,
    vsrNotWithReportHdr = 1,
    vsrNotWithReportFtr = 2,
    vsrNotWithReportHdrFtr = 3,
  }

  public enum PicShowSettings
  {
    vsrPSNoPages = 0,
    vsrPSAllPages = 1,
    vsrPSFirstPage = 2,
    vsrPSAllButFirstPage = 3,
  }

  public enum PictureAlignSettings
  {
    vsrPALeftTop = 0,
    vsrPACenterTop = 1,
    vsrPARightTop = 2,
    vsrPALeftBottom = 3,
    vsrPACenterBottom = 4,
    vsrPARightBottom = 5,
    vsrPALeftMiddle = 6,
    vsrPACenterMiddle = 7,
    vsrPARightMiddle = 8,
    vsrPAClip = 9,
    vsrPAZoom = 10,
    vsrPAStretch = 11,
    vsrPATile = 12,
  }

  public enum ReportInfoSettings
  {
    vsrRICount = 0,
    vsrRIName = 1,
    vsrRIList = 2,
  }

  public enum ReportOrientationSettings
  {
    vsrAutoOrient = 0,
    vsrPortrait = 1,
    vsrLandscape = 2,
  }

  /// <summary>
  /// Values 48 and 49 are not defined and vsrPSUser jumps to 256; casting an undefined integer
  /// still yields an unnamed enum value.
  /// </summary>
  public enum ReportPaperSizeSettings
  {
    vsrPSDefault = 0,
    vsrPSLetter = 1,
    vsrPSLetterSmall = 2,
    vsrPSTabloid = 3,
    vsrPSLedger = 4,
    vsrPSLegal = 5,
    vsrPSStatement = 6,
    vsrPSExecutive = 7,
    vsrPSA3 = 8,
    vsrPSA4 = 9,
    vsrPSA4Small = 10,
    vsrPSA5 = 11,
    vsrPSB4 = 12,
    vsrPSB5 = 13,
    vsrPSFolio = 14,
    vsrPSQuarto = 15,
    vsrPS10x14 = 16,
    vsrPS11x17 = 17,
    vsrPSNote = 18,
    vsrPSEnv9 = 19,
    vsrPSEnv10 = 20,
    vsrPSEnv11 = 21,
    vsrPSEnv12 = 22,
    vsrPSEnv14 = 23,
    vsrPSCSheet = 24,
    vsrPSDSheet = 25,
    vsrPSESheet = 26,
    vsrPSEnvDL = 27,
    vsrPSEnvC5 = 28,
    vsrPSEnvC3 = 29,
    vsrPSEnvC4 = 30,
    vsrPSEnvC6 = 31,
    vsrPSEnvC65 = 32,
    vsrPSEnvB4 = 33,
    vsrPSEnvB5 = 34,
    vsrPSEnvB6 = 35,
    vsrPSEnvItaly = 36,
    vsrPSEnvMonarch = 37,
    vsrPSEnvPersonal = 38,
    vsrPSFanfoldUS = 39,
    vsrPSFanfoldStdGerman = 40,
    vsrPSFanfoldLglGerman = 41,
    vsrPSISOB4 = 42,
    vsrPSJapanesePostcard = 43,
    vsrPS9x11 = 44,
    vsrPS10x11 = 45,
    vsrPS15x11 = 46,
    vsrPSEnvInvite = 47,
    vsrPSLetterExtra = 50,
    vsrPSLegalExtra = 51,
    vsrPSTabloidExtra = 52,
    vsrPSA4Extra = 53,
    vsrPSLetterTransverse = 54,
    vsrPSA4Transverse = 55,
    vsrPSLetterExtraTransverse = 56,
    vsrPSAPlus = 57,
    vsrPSBPlus = 58,
    vsrPSLetterPlus = 59,
    vsrPSA4Plus = 60,
    vsrPSA5Transverse = 61,
    vsrPSB5Transverse = 62,
    vsrPSA3Extra = 63,
    vsrPSA5Extra = 64,
    vsrPSB5Extra = 65,
    vsrPSA2 = 66,
    vsrPSA3Transverse = 67,
    vsrPSA3ExtraTransverse = 68,
    vsrPSUser = 256,
  }

  public enum RunningSumSettings
  {
    vsrNoRunningSum = 0,
    vsrSumOverGroup = 1,
    vsrSumOverAll = 2,
  }

  /// <summary>
  /// From 5 upward, headers and footers alternate by group level: level n has header 3 + 2n and
  /// footer 4 + 2n, so level 3 gives 9 and 10. Four group levels are named.
  /// </summary>
  public enum SectionTypeSettings
  {
    vsrUndefined = -1,
    vsrDetail = 0,
    vsrHeader = 1,
    vsrFooter = 2,
    vsrPageHeader = 3,
    vsrPageFooter = 4,
    vsrGroupHeader1 = 5,
    vsrGroupFooter1 = 6,
    vsrGroupHeader2 = 7,
    vsrGroupFooter2 = 8,
    vsrGroupHeader3 = 9,
    vsrGroupFooter3 = 10,
    vsrGroupHeader4 = 11,
    vsrGroupFooter4 = 12,
  }

  /// <summary>
  /// ComSourceInterfaces names the event interface in a NUL-separated, double-NUL-terminated
  /// string. The runtime uses it to bind the event members below to the object's connection point.
  /// </summary>
  [DefaultMember("ReportName")]
  [Guid("C0489F4D-67C4-4069-9E3E-95245F084E3F")]
  [TypeLibType(TypeLibTypeFlags.FCanCreate)]
  [ClassInterface(ClassInterfaceType.None)]
  [ComSourceInterfaces("VSReport8Lib._IVSReportEvents\0\0")]
  [ComImport]
  public class VSReportClass : IVSReport, VSReport, _IVSReportEvents_Event
  {
    [DispId(-552)]
    [TypeLibFunc(TypeLibFuncFlags.FHidden)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual extern void About();

    [MethodImpl(MethodImplOptions.InternalCall)]
    [SpecialName]
    [DispId(9)]
    public virtual extern void let_Font(
      [In] [ComAliasName("stdole.IFontDisp")] [MarshalAs(UnmanagedType.Interface)] IFontDisp pVal);

    [DispId(100)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual extern void Execute([MarshalAs(UnmanagedType.BStr)] string Statement);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.Struct)]
    [DispId(101)]
    public virtual extern object Evaluate([MarshalAs(UnmanagedType.BStr)] string Expression);

    [DispId(102)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual extern void Clear();

    [DispId(103)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual extern void Render([MarshalAs(UnmanagedType.IDispatch)] object VSPrinter);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(104)]
    public virtual extern void RenderToFile(
      [MarshalAs(UnmanagedType.BStr)] string FileName,
      FileFormatSettings Format);

    [DispId(105)]
    [return: MarshalAs(UnmanagedType.Struct)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual extern object GetReportInfo(
      [MarshalAs(UnmanagedType.BStr)] string FileName,
      ReportInfoSettings Info,
      [MarshalAs(UnmanagedType.Struct), Optional] object Index);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(106)]
    public virtual extern void Load(
      [MarshalAs(UnmanagedType.BStr)] string FileName,
      [MarshalAs(UnmanagedType.BStr)] string ReportName);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(107)]
    public virtual extern void Copy([MarshalAs(UnmanagedType.Interface)] VSReport SourceReport);

    [DispId(108)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    public virtual extern void RenderToFileWithLock(
      [MarshalAs(UnmanagedType.BStr)] string FileName,
      FileFormatSettings Format);

    /// <summary>
    /// Adding the first handler to one of these events makes the runtime register a sink with the
    /// native connection point. Removing handlers unregisters it.
    /// </summary>
    public virtual extern event _IVSReportEvents_OnOpenEventHandler OnOpen;
    public virtual extern event _IVSReportEvents_OnCloseEventHandler OnClose;
    public virtual extern event _IVSReportEvents_OnNoDataEventHandler OnNoData;
    public virtual extern event _IVSReportEvents_OnPageEventHandler OnPage;
    public virtual extern event _IVSReportEvents_OnFormatEventHandler OnFormat;
    public virtual extern event _IVSReportEvents_OnPrintEventHandler OnPrint;
    public virtual extern event _IVSReportEvents_OnErrorEventHandler OnError;
  }

  [ComVisible(false)]
  public delegate void _IVSReportEvents_OnOpenEventHandler();

  [ComVisible(false)]
  public delegate void _IVSReportEvents_OnCloseEventHandler();

  [ComVisible(false)]
  public delegate void _IVSReportEvents_OnNoDataEventHandler();

  [ComVisible(false)]
  public delegate void _IVSReportEvents_OnPageEventHandler();

  /// <summary>
  /// SectionIndex identifies the section being formatted or printed; its meaning is defined by the
  /// native engine.
  /// </summary>
  [ComVisible(false)]
  public delegate void _IVSReportEvents_OnFormatEventHandler(int SectionIndex);

  [ComVisible(false)]
  public delegate void _IVSReportEvents_OnPrintEventHandler(int SectionIndex);

  /// <summary>
  /// Handled is passed by reference, so a handler can set it and the value is returned to the
  /// native caller.
  /// </summary>
  [ComVisible(false)]
  public delegate void _IVSReportEvents_OnErrorEventHandler(
    int Number,
    [MarshalAs(UnmanagedType.BStr)] string Description,
    ref bool Handled);

  /// <summary>
  /// A pure dispinterface, so the native object fires events by DispId 1 to 7. PreserveSig stops
  /// HRESULT-to-exception translation on these sink methods.
  /// </summary>
  [Guid("EFD56FED-E0E9-4F46-8477-282FE76696BD")]
  [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
  [TypeLibType(TypeLibTypeFlags.FDispatchable)]
  [ComImport]
  public interface _IVSReportEvents
  {
    [PreserveSig]
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(1)]
    void OnOpen();

    [PreserveSig]
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(2)]
    void OnClose();

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [PreserveSig]
    [DispId(3)]
    void OnNoData();

    [PreserveSig]
    [DispId(4)]
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void OnPage();

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [PreserveSig]
    [DispId(5)]
    void OnFormat(int SectionIndex);

    [PreserveSig]
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(6)]
    void OnPrint(int SectionIndex);

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [PreserveSig]
    [DispId(7)]
    void OnError(
      int Number,
      [MarshalAs(UnmanagedType.BStr)] string Description,
      ref bool Handled);
  }
}

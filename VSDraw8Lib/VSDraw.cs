using System.Runtime.InteropServices;
namespace VSDraw8Lib
{
    /// <summary>
    /// The coclass interface: the type a caller names for the drawing control. It carries the
    /// control's methods and properties (IVSDraw) and its events (_IVSDrawEvents_Event).
    /// </summary>
    [ComImport, Guid("905EF4F1-F1F9-46D3-B626-CD5BC0FE4CBE"), CoClass(typeof(VSDrawClass))]
    public interface VSDraw : IVSDraw, _IVSDrawEvents_Event
    {
    }

    /// <summary>
    /// The control's events as managed events, one for each method of _IVSDrawEvents.
    /// </summary>
    [ComVisible(false), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface _IVSDrawEvents_Event
    {
        event _IVSDrawEvents_ClickEventHandler Click;
        event _IVSDrawEvents_DblClickEventHandler DblClick;
        event _IVSDrawEvents_MouseDownEventHandler MouseDown;
        event _IVSDrawEvents_MouseMoveEventHandler MouseMove;
        event _IVSDrawEvents_MouseUpEventHandler MouseUp;
        event _IVSDrawEvents_KeyDownEventHandler KeyDown;
        event _IVSDrawEvents_KeyPressEventHandler KeyPress;
        event _IVSDrawEvents_KeyUpEventHandler KeyUp;
        event _IVSDrawEvents_ScrollEventHandler Scroll;
    }
}

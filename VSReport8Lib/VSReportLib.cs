/*
 * Relays report events from a COM connection point to .NET delegates and declares the COM classes
 * and interfaces for data sources, fields, groups and layout. Subscribing through
 * _IVSReportEvents_Event reaches an add method on the provider, which on first use finds the
 * connection point for _IVSReportEvents on the source object. It then advises a new sink helper
 * carrying that one delegate and keeps the helper with its cookie. A remove unadvises the first
 * matching helper, and after the last one it releases the connection point so the next add looks
 * it up again. Dispose unadvises whatever is left, and every add, remove and Dispose serializes on
 * a lock held on the provider.
 */
namespace VSReport8Lib
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;

    /// <summary>
    /// Each instance is one sink advised on the report's connection point. ClassInterfaceType.None
    /// means COM reaches it only through the _IVSReportEvents interface it implements.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden), ClassInterface(ClassInterfaceType.None)]
    public sealed class _IVSReportEvents_SinkHelper : _IVSReportEvents
    {
        /// <summary>
        /// The provider assigns only one of these seven delegate fields per helper. The rest stay
        /// null, which makes the matching callback methods do nothing.
        /// </summary>
        public _IVSReportEvents_OnOpenEventHandler m_OnOpenDelegate;

        public _IVSReportEvents_OnCloseEventHandler m_OnCloseDelegate;

        public _IVSReportEvents_OnNoDataEventHandler m_OnNoDataDelegate;

        public _IVSReportEvents_OnPageEventHandler m_OnPageDelegate;

        public _IVSReportEvents_OnFormatEventHandler m_OnFormatDelegate;

        public _IVSReportEvents_OnPrintEventHandler m_OnPrintDelegate;

        public _IVSReportEvents_OnErrorEventHandler m_OnErrorDelegate;

        /// <summary>
        /// The cookie returned by IConnectionPoint.Advise, handed back to Unadvise to detach this
        /// helper.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// Every advised helper is a full sink, so the report may call any of these methods on it.
        /// The null check lets only the helper registered for that event act, and a helper made for
        /// OnPage ignores OnOpen.
        /// </summary>
        public void OnOpen()
        {
            if (m_OnOpenDelegate != null)
            {
                m_OnOpenDelegate();
            }
        }

        public void OnClose()
        {
            if (m_OnCloseDelegate != null)
            {
                m_OnCloseDelegate();
            }
        }

        public void OnNoData()
        {
            if (m_OnNoDataDelegate != null)
            {
                m_OnNoDataDelegate();
            }
        }

        public void OnPage()
        {
            if (m_OnPageDelegate != null)
            {
                m_OnPageDelegate();
            }
        }

        /// <summary>
        /// The section index from the report goes to the handler unchanged. No range check is made
        /// here.
        /// </summary>
        public void OnFormat(int SectionIndex)
        {
            if (m_OnFormatDelegate != null)
            {
                m_OnFormatDelegate(SectionIndex);
            }
        }

        /// <summary>
        /// Same forwarding as OnFormat, for the print callback.
        /// </summary>
        public void OnPrint(int SectionIndex)
        {
            if (m_OnPrintDelegate != null)
            {
                m_OnPrintDelegate(SectionIndex);
            }
        }

        /// <summary>
        /// Handled is passed by reference so a handler can change it and the new value goes back to
        /// the report. With no OnError handler, Handled returns unchanged.
        /// </summary>
        public void OnError(int Number, string Description, ref bool Handled)
        {
            if (m_OnErrorDelegate != null)
            {
                m_OnErrorDelegate(Number, Description, ref Handled);
            }
        }

        /// <summary>
        /// Internal, so only code in this assembly, such as the provider's add methods, creates
        /// helpers. The fields are reset to their default values before a delegate and cookie are
        /// filled in.
        /// </summary>
        internal _IVSReportEvents_SinkHelper()
        {
            m_dwCookie = 0;
            m_OnOpenDelegate = null;
            m_OnCloseDelegate = null;
            m_OnNoDataDelegate = null;
            m_OnPageDelegate = null;
            m_OnFormatDelegate = null;
            m_OnPrintDelegate = null;
            m_OnErrorDelegate = null;
        }
    }
    /// <summary>
    /// Turns .NET event subscriptions into COM connection point advisories, with one sink helper
    /// per subscribed delegate.
    /// </summary>
    internal sealed class _IVSReportEvents_EventProvider : _IVSReportEvents_Event, IDisposable
    {
        /// <summary>
        /// Set once in the constructor and kept so Init can be run again after the connection point
        /// has been released.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;

        /// <summary>
        /// Helpers currently advised, in the order they were added. It is created in Init and set
        /// to null together with m_ConnectionPoint, so the two are null or non-null at the same
        /// time.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;

        /// <summary>
        /// Null before the first add and after the last remove or Dispose. The add methods test it
        /// to decide whether Init must run.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Looks up the connection point by the event interface's IID and starts an empty helper
        /// list. It runs only when m_ConnectionPoint is null, so an existing list is never replaced
        /// while sinks are advised.
        /// </summary>
        private void Init()
        {
            // Interface ID of the event interface. It must match what the report's connection
            // point container expects.
            Guid iid = typeof(_IVSReportEvents).GUID;
            m_ConnectionPointContainer.FindConnectionPoint(ref iid, out m_ConnectionPoint);
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        public void add_OnOpen(_IVSReportEvents_OnOpenEventHandler handler)
        {
            // The lock on this provider is shared by every add, remove and Dispose, so list and
            // connection point changes never interleave. Enter comes before try so Exit runs only
            // after the lock was taken.
            System.Threading.Monitor.Enter(this);

            try
            {
                // True on the very first add and again after the last remove or Dispose.
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                // A new helper per call, even for a delegate already added. Adding the same
                // delegate twice gives two helpers and two cookies, and two removes are then
                // needed.
                _IVSReportEvents_SinkHelper sinkHelper = new _IVSReportEvents_SinkHelper();

                int dwCookie = 0;

                // The delegate is stored only after Advise returns. A callback arriving during
                // Advise finds a null delegate and does nothing.
                m_ConnectionPoint.Advise(sinkHelper, out dwCookie);
                sinkHelper.m_dwCookie = dwCookie;
                sinkHelper.m_OnOpenDelegate = handler;
                // Kept in the list so a remove or Dispose can find the cookie to unadvise.
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes only the first helper whose OnOpen delegate equals handler. A delegate that was never
        /// added, or null, matches nothing and the call does nothing.
        /// </summary>
        public void remove_OnOpen(_IVSReportEvents_OnOpenEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);

            try
            {
                // A null list means nothing was added, or everything was removed or disposed. The
                // remove is then a no-op.
                if (m_aEventSinkHelpers != null)
                {
                    // The count is read before RemoveAt. The loop breaks right after a removal, so
                    // the stale count is never used to index further.
                    int count = m_aEventSinkHelpers.Count;

                    for (int i = 0; i < count; i++)
                    {
                        _IVSReportEvents_SinkHelper sinkHelper =
                            (_IVSReportEvents_SinkHelper)m_aEventSinkHelpers[i];

                        // Helpers created for other events hold a null OnOpen delegate and are
                        // skipped even when handler equals the delegate they carry.
                        if ((sinkHelper.m_OnOpenDelegate != null) && (sinkHelper.m_OnOpenDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            // After this the report stops calling the helper. The helper is
                            // already out of the list.
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            // With one OnOpen and one OnPage handler, removing OnOpen sees count
                            // 2, so the OnPage helper and the connection point stay. Removing
                            // OnPage next sees count 1, which releases the connection point and
                            // clears both fields.
                            if (count == 1)
                            {
                                // Drops this runtime wrapper's reference to the COM connection
                                // point. The next add finds it again through Init.
                                Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }

                            // Only one helper is removed per call, the earliest added that
                            // matches.
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same steps as add_OnOpen. The handler goes into the close slot, so only OnClose
        /// callbacks reach it.
        /// </summary>
        public void add_OnClose(_IVSReportEvents_OnCloseEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);

            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                _IVSReportEvents_SinkHelper sinkHelper = new _IVSReportEvents_SinkHelper();

                int dwCookie = 0;

                m_ConnectionPoint.Advise(sinkHelper, out dwCookie);
                sinkHelper.m_dwCookie = dwCookie;
                sinkHelper.m_OnCloseDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Matches only helpers whose close slot is set. An OnOpen helper holding the same delegate
        /// object is left in place.
        /// </summary>
        public void remove_OnClose(_IVSReportEvents_OnCloseEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);

            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int count = m_aEventSinkHelpers.Count;

                    for (int i = 0; i < count; i++)
                    {
                        _IVSReportEvents_SinkHelper sinkHelper =
                            (_IVSReportEvents_SinkHelper)m_aEventSinkHelpers[i];

                        // Delegate equality compares target and method, so a new delegate built
                        // from the same method and target also matches.
                        if ((sinkHelper.m_OnCloseDelegate != null) && (sinkHelper.m_OnCloseDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            // The last helper of any event, not only of OnClose, triggers the
                            // release.
                            if (count == 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }

                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Registers a no-data handler with the same lazy Init and one-helper-per-call pattern.
        /// </summary>
        public void add_OnNoData(_IVSReportEvents_OnNoDataEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);

            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                _IVSReportEvents_SinkHelper sinkHelper = new _IVSReportEvents_SinkHelper();

                int dwCookie = 0;

                m_ConnectionPoint.Advise(sinkHelper, out dwCookie);
                sinkHelper.m_dwCookie = dwCookie;
                sinkHelper.m_OnNoDataDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes the earliest no-data helper whose delegate equals handler. Others stay advised.
        /// </summary>
        public void remove_OnNoData(_IVSReportEvents_OnNoDataEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);

            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int count = m_aEventSinkHelpers.Count;

                    for (int i = 0; i < count; i++)
                    {
                        _IVSReportEvents_SinkHelper sinkHelper =
                            (_IVSReportEvents_SinkHelper)m_aEventSinkHelpers[i];

                        if ((sinkHelper.m_OnNoDataDelegate != null) && (sinkHelper.m_OnNoDataDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            // Same release rule as the other removes: the count of all helpers,
                            // not of no-data helpers, decides it.
                            if (count == 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }

                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Registers a page handler. The helper receives every event but acts only on OnPage.
        /// </summary>
        public void add_OnPage(_IVSReportEvents_OnPageEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);

            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                _IVSReportEvents_SinkHelper sinkHelper = new _IVSReportEvents_SinkHelper();

                int dwCookie = 0;

                m_ConnectionPoint.Advise(sinkHelper, out dwCookie);
                sinkHelper.m_dwCookie = dwCookie;
                sinkHelper.m_OnPageDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same search and release as remove_OnOpen, applied to the page slot.
        /// </summary>
        public void remove_OnPage(_IVSReportEvents_OnPageEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);

            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int count = m_aEventSinkHelpers.Count;

                    for (int i = 0; i < count; i++)
                    {
                        _IVSReportEvents_SinkHelper sinkHelper =
                            (_IVSReportEvents_SinkHelper)m_aEventSinkHelpers[i];

                        if ((sinkHelper.m_OnPageDelegate != null) && (sinkHelper.m_OnPageDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }

                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Registers a format handler. The section index from each OnFormat callback is passed to
        /// it.
        /// </summary>
        public void add_OnFormat(_IVSReportEvents_OnFormatEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);

            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                _IVSReportEvents_SinkHelper sinkHelper = new _IVSReportEvents_SinkHelper();

                int dwCookie = 0;

                m_ConnectionPoint.Advise(sinkHelper, out dwCookie);
                sinkHelper.m_dwCookie = dwCookie;
                sinkHelper.m_OnFormatDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one format helper per call, the earliest that matches.
        /// </summary>
        public void remove_OnFormat(_IVSReportEvents_OnFormatEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);

            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int count = m_aEventSinkHelpers.Count;

                    for (int i = 0; i < count; i++)
                    {
                        _IVSReportEvents_SinkHelper sinkHelper =
                            (_IVSReportEvents_SinkHelper)m_aEventSinkHelpers[i];

                        if ((sinkHelper.m_OnFormatDelegate != null) && (sinkHelper.m_OnFormatDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }

                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Registers a print handler, taking a section index like OnFormat.
        /// </summary>
        public void add_OnPrint(_IVSReportEvents_OnPrintEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);

            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                _IVSReportEvents_SinkHelper sinkHelper = new _IVSReportEvents_SinkHelper();

                int dwCookie = 0;

                m_ConnectionPoint.Advise(sinkHelper, out dwCookie);
                sinkHelper.m_dwCookie = dwCookie;
                sinkHelper.m_OnPrintDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same search and release as the other removes, applied to the print slot.
        /// </summary>
        public void remove_OnPrint(_IVSReportEvents_OnPrintEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);

            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int count = m_aEventSinkHelpers.Count;

                    for (int i = 0; i < count; i++)
                    {
                        _IVSReportEvents_SinkHelper sinkHelper =
                            (_IVSReportEvents_SinkHelper)m_aEventSinkHelpers[i];

                        if ((sinkHelper.m_OnPrintDelegate != null) && (sinkHelper.m_OnPrintDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }

                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Registers an error handler. The helper passes Handled by reference, so the handler's
        /// change reaches the report.
        /// </summary>
        public void add_OnError(_IVSReportEvents_OnErrorEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);

            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                _IVSReportEvents_SinkHelper sinkHelper = new _IVSReportEvents_SinkHelper();

                int dwCookie = 0;

                m_ConnectionPoint.Advise(sinkHelper, out dwCookie);
                sinkHelper.m_dwCookie = dwCookie;
                sinkHelper.m_OnErrorDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one error helper per call. When it was the only helper left, the connection
        /// point is released.
        /// </summary>
        public void remove_OnError(_IVSReportEvents_OnErrorEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);

            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int count = m_aEventSinkHelpers.Count;

                    for (int i = 0; i < count; i++)
                    {
                        _IVSReportEvents_SinkHelper sinkHelper =
                            (_IVSReportEvents_SinkHelper)m_aEventSinkHelpers[i];

                        if ((sinkHelper.m_OnErrorDelegate != null) && (sinkHelper.m_OnErrorDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }

                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Explicit interface events, reachable only through a reference typed as
        /// _IVSReportEvents_Event. += goes to the matching add method and -= to the matching remove
        /// method.
        /// </summary>
        event _IVSReportEvents_OnOpenEventHandler _IVSReportEvents_Event.OnOpen
        {
            add { add_OnOpen(value); }
            remove { remove_OnOpen(value); }
        }

        event _IVSReportEvents_OnCloseEventHandler _IVSReportEvents_Event.OnClose
        {
            add { add_OnClose(value); }
            remove { remove_OnClose(value); }
        }

        event _IVSReportEvents_OnNoDataEventHandler _IVSReportEvents_Event.OnNoData
        {
            add { add_OnNoData(value); }
            remove { remove_OnNoData(value); }
        }

        event _IVSReportEvents_OnPageEventHandler _IVSReportEvents_Event.OnPage
        {
            add { add_OnPage(value); }
            remove { remove_OnPage(value); }
        }

        event _IVSReportEvents_OnFormatEventHandler _IVSReportEvents_Event.OnFormat
        {
            add { add_OnFormat(value); }
            remove { remove_OnFormat(value); }
        }

        event _IVSReportEvents_OnPrintEventHandler _IVSReportEvents_Event.OnPrint
        {
            add { add_OnPrint(value); }
            remove { remove_OnPrint(value); }
        }

        event _IVSReportEvents_OnErrorEventHandler _IVSReportEvents_Event.OnError
        {
            add { add_OnError(value); }
            remove { remove_OnError(value); }
        }

        /// <summary>
        /// Throws InvalidCastException at construction if source is not a connection point
        /// container. Nothing is advised until the first add.
        /// </summary>
        public _IVSReportEvents_EventProvider(object source)
        {
            m_ConnectionPointContainer = (IConnectionPointContainer)source;
        }

        /// <summary>
        /// Unadvises the sinks still in the list and releases the connection point, as the last
        /// remove does, then suppresses finalization.
        /// </summary>
        public void Dispose()
        {
            System.Threading.Monitor.Enter(this);

            try
            {
                if (m_ConnectionPoint != null)
                {
                    // The list is non-null here because Init and every reset set or clear it
                    // together with m_ConnectionPoint.
                    foreach (_IVSReportEvents_SinkHelper sinkHelper in m_aEventSinkHelpers)
                    {
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                    }

                    // Released only after all cookies are unadvised, the same order a last remove
                    // uses.
                    Marshal.ReleaseComObject(m_ConnectionPoint);

                    m_ConnectionPoint = null;
                    m_aEventSinkHelpers = null;
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }

            // Runs outside the lock and also when nothing was advised. A second Dispose finds
            // m_ConnectionPoint null and only repeats this call.
            GC.SuppressFinalize(this);
        }
    }
    /// <summary>
    /// A ComImport class with a CLSID, so new creates the COM object. The extern InternalCall
    /// members are routed by the runtime to that object.
    /// </summary>
    [ComImport, Guid("D1359088-0913-44EA-AE50-6A7CD77D4C50"), TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None)]
    public class DataSourceClass : IDataSource, DataSource
    {
        /// <summary>
        /// The Prompt flag goes in as a bool. The returned BSTR is marshaled into a .NET string.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(7)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetRecordSource([In] bool Prompt);
    }
    /// <summary>
    /// DispIds on these members match those declared on IField, so vtable and late-bound calls
    /// reach the same entries.
    /// </summary>
    [ComImport, System.Reflection.DefaultMember("Value"), ClassInterface(ClassInterfaceType.None), Guid("6AC1BBA5-107E-4F07-BCF0-DF757735D0A8"), TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class FieldClass : IField, Field
    {
        /// <summary>
        /// SpecialName and the let_ prefix mark a property-assignment accessor for DispId 9, called
        /// here as a method. The font is passed as an IFontDisp interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(9), SpecialName]
        public virtual extern void let_Font([MarshalAs(UnmanagedType.Interface), In, ComAliasName("stdole.IFontDisp")] stdole.IFontDisp pVal);
        /// <summary>
        /// UnmanagedType.Struct on an object parameter passes the picture as a VARIANT. Its COM
        /// type comes from the runtime type of the object given.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(29), SpecialName]
        public virtual extern void let_Picture([MarshalAs(UnmanagedType.Struct), In] object pVal);
        /// <summary>
        /// The bool Top is passed as is to DispId 46.
        /// </summary>
        [DispId(46), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SetZOrder([In] bool Top);
    }
    /// <summary>
    /// Add takes a name, text and four double coordinates and returns the new field as the Field
    /// interface.
    /// </summary>
    [ComImport, Guid("231A354E-24FE-4FB7-853B-C4C211CCA19F"), TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None)]
    public class FieldCollectionClass : IFieldCollection, FieldCollection
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Field Add([MarshalAs(UnmanagedType.BStr)] string Name, [MarshalAs(UnmanagedType.BStr)] string Text, double Left, double Top, double Width, double Height);
        /// <summary>
        /// Index is marshaled as a VARIANT, so its COM type follows the object the caller passes.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(3)]
        public virtual extern void Remove([MarshalAs(UnmanagedType.Struct)] object Index);
    }
    [ComImport, System.Reflection.DefaultMember("Name"), Guid("E862F8BF-E806-4B39-9A11-0BBED515338B"), TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None)]
    public class GroupClass : IGroup, Group
    {
        /// <summary>
        /// NewPosition and AdjustSections are passed unchanged to DispId 6.
        /// </summary>
        [DispId(6), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Move(int NewPosition, bool AdjustSections);
    }
    [ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None), Guid("FCCFAE08-068F-4CF1-B083-9FB60A4AE104")]
    public class GroupCollectionClass : IGroupCollection, GroupCollection
    {
        /// <summary>
        /// Sort crosses as the enum's integer value, so vsrDescending arrives as 2.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Group Add([MarshalAs(UnmanagedType.BStr)] string Name, [MarshalAs(UnmanagedType.BStr)] string GroupBy, GroupSortSettings Sort);
        /// <summary>
        /// Same VARIANT Index marshaling as FieldCollectionClass.Remove.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(3)]
        public virtual extern void Remove([MarshalAs(UnmanagedType.Struct)] object Index);
    }
    /// <summary>
    /// FDual with FDispatchable allows calls through the vtable or through IDispatch by the DispIds
    /// given here.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable), Guid("5302E0FC-2BEC-4300-9030-FA8C549EACCF")]
    public interface IDataSource
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(7)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetRecordSource([In] bool Prompt);
    }
    /// <summary>
    /// The DispIds must stay equal to FieldClass's, since both describe the same COM entries.
    /// </summary>
    [ComImport, System.Reflection.DefaultMember("Value"), Guid("520FB376-8AED-40A7-A827-3D5F0487FFF8"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface IField
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(9), SpecialName]
        void let_Font([MarshalAs(UnmanagedType.Interface), In, ComAliasName("stdole.IFontDisp")] stdole.IFontDisp pVal);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(29), SpecialName]
        void let_Picture([MarshalAs(UnmanagedType.Struct), In] object pVal);
        [DispId(46), MethodImpl(MethodImplOptions.InternalCall)]
        void SetZOrder([In] bool Top);
    }
    /// <summary>
    /// Collection interface that FieldCollectionClass implements. Add and Remove keep DispIds 2 and
    /// 3.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable), Guid("55CE3D35-7FF1-4DAF-84F0-BCC31731C4EF")]
    public interface IFieldCollection
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Field Add([MarshalAs(UnmanagedType.BStr)] string Name, [MarshalAs(UnmanagedType.BStr)] string Text, double Left, double Top, double Width, double Height);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(3)]
        void Remove([MarshalAs(UnmanagedType.Struct)] object Index);
    }
    /// <summary>
    /// Group interface with a single Move method at DispId 6.
    /// </summary>
    [ComImport, System.Reflection.DefaultMember("Name"), Guid("B097A5FF-7D61-4AF5-93F5-7B5276A7E298"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface IGroup
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(6)]
        void Move(int NewPosition, bool AdjustSections);
    }
    /// <summary>
    /// Same Add and Remove DispIds as IFieldCollection, with a sort setting in place of
    /// coordinates.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable), Guid("D960F379-4F90-4796-AD77-522B0FE603E1")]
    public interface IGroupCollection
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Group Add([MarshalAs(UnmanagedType.BStr)] string Name, [MarshalAs(UnmanagedType.BStr)] string GroupBy, GroupSortSettings Sort);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(3)]
        void Remove([MarshalAs(UnmanagedType.Struct)] object Index);
    }
    /// <summary>
    /// DispIds are per interface: the picture setter is 12 here but 29 on IField.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable), Guid("05F9BA2C-B3AA-4078-B133-71920FA1DE3F")]
    public interface ILayout
    {
        /// <summary>
        /// The picture is passed as a VARIANT, as in IField.let_Picture.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(12), SpecialName]
        void let_Picture([MarshalAs(UnmanagedType.Struct), In] object pVal);
    }
}

/*
 * Wraps a drawing object, identified by a fixed CLSID, as a Windows Forms control. AxVSDraw keeps
 * the object in ocx, and most members check that reference and then forward to VSDraw8Lib.IVSDraw,
 * throwing InvalidActiveXStateException while it is null; Enabled, BackColor and Font instead fall
 * back to the base Control values. AxHost's own path fills ocx through AttachInterfaces and
 * connects events through CreateSink. The CreateHandle override instead creates the object with
 * CreateObject, wires the multicaster to the object's managed events and adds the object as a
 * docked child control. Events come back through the internal RaiseOn methods, which invoke the
 * delegates stored by the synchronized add and remove accessors, and colors, pictures and fonts
 * are converted between System.Drawing and OLE forms in both directions.
 */
namespace AxVSDraw8Lib
{
    using System;
    using System.Reflection;
    using System.Windows.Forms;
    using System.Drawing.Design;
    using System.Drawing;
    using System.ComponentModel;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Security.Permissions;

    /// <summary>
    ///A drawing component (ActiveX control wrapper)
    ///</summary>
    [System.ComponentModel.DesignTimeVisible(true)]
    [System.ComponentModel.DefaultProperty(nameof(Action))]
    [System.Windows.Forms.AxHost.ClsidAttribute("{a2b1d983-b1a8-48f9-8b4b-f8fd75df9ab7}")]
    [System.ComponentModel.DefaultEvent("Scroll")]
    public class AxVSDraw : System.Windows.Forms.AxHost
    {
        /// <summary>
        /// The hosted drawing object, typed as the IVSDraw interface. It is null until
        /// AttachInterfaces or CreateHandle assigns it, and it is the value that every guard in
        /// this class tests before forwarding a call.
        /// </summary>
        private VSDraw8Lib.IVSDraw ocx;
        /// <summary>
        /// Built with a reference to this control, either in CreateSink or in CreateHandle,
        /// depending on which path runs. CreateHandle builds a new one each time it finds ocx still
        /// null.
        /// </summary>
        private AxVSDrawEventMulticaster eventMulticaster;
        /// <summary>
        /// Handle on the connection to the object's _IVSDrawEvents source, set only in CreateSink.
        /// DetachSink ends the connection through it. If CreateSink never succeeded, the field is
        /// still null when DetachSink reads it.
        /// </summary>
        private System.Windows.Forms.AxHost.ConnectionPointCookie cookie;
        /// <summary>
        /// Backing delegate for ClickEvent. It is null while nobody is subscribed, and
        /// RaiseOnClickEvent tests for that before invoking. The other delegate fields below follow
        /// the same rule for their own events.
        /// </summary>
        private System.EventHandler clickEvent;
        private System.EventHandler dblClick;
        /// <summary>
        /// The mouse and key fields hold the event-specific handler types, whose argument objects
        /// the RaiseOn methods pass on exactly as received.
        /// </summary>
        private _IVSDrawEvents_MouseDownEventHandler mouseDownEvent;
        private _IVSDrawEvents_MouseMoveEventHandler mouseMoveEvent;
        private _IVSDrawEvents_MouseUpEventHandler mouseUpEvent;
        private _IVSDrawEvents_KeyDownEventHandler keyDownEvent;
        private _IVSDrawEvents_KeyPressEventHandler keyPressEvent;
        private _IVSDrawEvents_KeyUpEventHandler keyUpEvent;
        /// <summary>
        /// Backing delegate for Scroll, the event named as the designer default in the class
        /// attributes.
        /// </summary>
        private System.EventHandler scroll;

        /// <summary>
        /// Passes the CLSID string to AxHost. It is the same value as the class attribute and as
        /// the class name that CreateHandle hands to CreateObject, and all three must name the same
        /// class for both creation paths to agree.
        /// </summary>
        public AxVSDraw() : base("a2b1d983-b1a8-48f9-8b4b-f8fd75df9ab7")
        {
            // Registers About as the about-box handler, so an about-box request ends in About,
            // which throws when ocx is still null.
            this.SetAboutBoxDelegate(new System.Windows.Forms.AxHost.AboutBoxDelegate(About));
        }

        /// <summary>
        /// Uses the standard stock-property dispatch id for a window handle. The property is
        /// read-only and hidden from the property grid, so only code can reach it.
        /// </summary>
        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(-515), ComAliasName("System.Int32")]
        public virtual int hWnd
        {
            get
            {
                // Reading before the object exists throws InvalidActiveXStateException, naming the
                // property and the kind of access. The plain forwarders below repeat this same
                // guard for getters, setters and methods.
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(hWnd), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // This handle comes from the drawing object as an int, not from Control.Handle of
                // this wrapper, so the two can differ.
                return this.ocx.hWnd;
            }
        }

        /// <summary>
        /// Overrides Control.Enabled, so the wrapper's flag and the object's flag are kept together
        /// by this one property.
        /// </summary>
        [Browsable(true), DispId(-514), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public override bool Enabled
        {
            get
            {
                // When the object is present, its own value wins. PropsValid here is this class's
                // version, which also tests only ocx, so the whole condition comes down to whether
                // ocx is set.
                if ((this.ocx != null) && this.PropsValid())
                {
                    return this.ocx.Enabled;
                }
                // Before the object exists the base value is returned, so reading Enabled never
                // throws, unlike the plain forwarders.
                return base.Enabled;
            }
            set
            {
                // The base is set first, so a value assigned before the object exists is still
                // kept on the wrapper itself.
                base.Enabled = value;
                if (this.ocx != null)
                {
                    // The flag is pushed to the object only when the object exists. Otherwise the
                    // assignment touches the base alone.
                    this.ocx.Enabled = value;
                }
            }
        }

        /// <summary>
        /// Stock border style dispatch id. Both get and set need the object, and the library's enum
        /// value passes through untranslated.
        /// </summary>
        [DispId(-504), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual VSDraw8Lib.BorderStyleSettings BorderStyle
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(BorderStyle), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.BorderStyle;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(BorderStyle), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.BorderStyle = value;
            }
        }

        /// <summary>
        /// Stock appearance dispatch id. The enum crosses unchanged in both directions, with no
        /// range check in the wrapper.
        /// </summary>
        [DispId(-520), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual VSDraw8Lib.AppearanceSettings Appearance
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(Appearance), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Appearance;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(Appearance), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Appearance = value;
            }
        }

        /// <summary>
        /// Overrides Control.BackColor and, like Enabled, falls back to the base value until the
        /// object exists, so reading it is always possible.
        /// </summary>
        [Browsable(true), DispId(-501), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), ComAliasName("System.UInt32")]
        public override System.Drawing.Color BackColor
        {
            get
            {
                if ((this.ocx != null) && this.PropsValid())
                {
                    // The object keeps the color as an OLE uint, which this class's
                    // GetColorFromOleColor turns back into a Color. For example, 255 comes back as
                    // red.
                    return GetColorFromOleColor(this.ocx.BackColor);
                }
                return base.BackColor;
            }
            set
            {
                // The color is stored on the base first and then converted for the object.
                // Assigning red sends 255 (0x000000FF), because an OLE color keeps red in its low
                // byte.
                base.BackColor = value;
                if (this.ocx != null)
                {
                    this.ocx.BackColor = GetOleColorFromColor(value);
                }
            }
        }

        /// <summary>
        /// Stock mouse pointer dispatch id, forwarded as the library's enum without translation.
        /// </summary>
        [DispId(-521), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual VSDraw8Lib.MousePointerSettings MousePointer
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(MousePointer), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MousePointer;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(MousePointer), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.MousePointer = value;
            }
        }

        /// <summary>
        /// The picture crosses as stdole.IPictureDisp. The getter turns it into an Image with
        /// AxHost's GetPictureFromIPicture.
        /// </summary>
        [DispId(-522), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), ComAliasName("stdole.IPictureDisp")]
        public virtual System.Drawing.Image MouseIcon
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(MouseIcon), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return GetPictureFromIPicture(this.ocx.MouseIcon);
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(MouseIcon), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The Image becomes an OLE picture through AxHost's GetIPictureFromPicture. The
                // cast to IPictureDisp throws InvalidCastException if that result doesn't
                // implement it.
                this.ocx.MouseIcon = (stdole.IPictureDisp)GetIPictureFromPicture(value);
            }
        }

        /// <summary>
        /// Overrides Control.Font with the same fallback rule as Enabled and BackColor, so reading
        /// it works before the object exists.
        /// </summary>
        [Browsable(true), DispId(-512), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), ComAliasName("stdole.IFontDisp")]
        public override System.Drawing.Font Font
        {
            get
            {
                if ((this.ocx != null) && this.PropsValid())
                {
                    // Goes through this class's GetFontFromIFont. Unless the object hands back a
                    // System.Drawing.Font, the getter returns Control.DefaultFont rather than the
                    // font that was last assigned.
                    return GetFontFromIFont(this.ocx.Font);
                }
                return base.Font;
            }
            set
            {
                // The base font is set before the object's. The object receives AxHost's
                // GetIFontFromFont result, since this class hides GetFontFromIFont but not
                // GetIFontFromFont.
                base.Font = value;
                if (this.ocx != null)
                {
                    this.ocx.Font = (stdole.IFontDisp)GetIFontFromFont(value);
                }
            }
        }

        /// <summary>
        /// Dispatch id 0 marks the default member. The property is write-only and hidden from the
        /// grid, so code can set it but can never read it back.
        /// </summary>
        [Browsable(false), DispId(0), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual VSDraw8Lib.DrawActionSettings Action
        {
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(Action), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The enum value is sent without any check here, including a numeric value outside
                // the enum's defined members.
                this.ocx.Action = value;
            }
        }

        /// <summary>
        /// FontName through FontUnderline (ids 1 to 6) set single font attributes directly on the
        /// object. They never touch the wrapper's base Font, so the two can disagree.
        /// </summary>
        [Browsable(false), DispId(1), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string FontName
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(FontName), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Any string the object returns, including null, is handed back unchanged.
                return this.ocx.FontName;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(FontName), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FontName = value;
            }
        }

        /// <summary>
        /// The float size is passed as is, with no unit conversion in the wrapper.
        /// </summary>
        [Browsable(false), DispId(2), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual float FontSize
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(FontSize), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FontSize;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(FontSize), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FontSize = value;
            }
        }

        /// <summary>
        /// Like the other font flags, this reads and writes only the object's state.
        /// </summary>
        [Browsable(false), DispId(3), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool FontBold
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(FontBold), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FontBold;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(FontBold), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FontBold = value;
            }
        }

        /// <summary>
        /// Hidden from the designer like its neighbours, so only code can reach it.
        /// </summary>
        [Browsable(false), DispId(4), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool FontItalic
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(FontItalic), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FontItalic;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(FontItalic), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FontItalic = value;
            }
        }

        /// <summary>
        /// Same pattern as FontBold: a boolean forwarded in each direction behind the ocx guard.
        /// </summary>
        [Browsable(false), DispId(5), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool FontStrikethru
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(FontStrikethru), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FontStrikethru;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(FontStrikethru), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FontStrikethru = value;
            }
        }

        /// <summary>
        /// The last of the six single-attribute font properties, which run from id 1 to id 6.
        /// </summary>
        [Browsable(false), DispId(6), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool FontUnderline
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(FontUnderline), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FontUnderline;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(FontUnderline), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FontUnderline = value;
            }
        }

        /// <summary>
        /// Both readable and writable. The short value is forwarded without any check.
        /// </summary>
        [DispId(7), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short Version
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(Version), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Version;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(Version), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Version = value;
            }
        }

        /// <summary>
        /// ScaleLeft, ScaleWidth, ScaleTop and ScaleHeight (ids 8 to 11) are doubles forwarded one
        /// at a time, so setting all four makes four separate calls on the object.
        /// </summary>
        [DispId(8), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual double ScaleLeft
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(ScaleLeft), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ScaleLeft;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(ScaleLeft), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ScaleLeft = value;
            }
        }

        /// <summary>
        /// Assigned on its own, it leaves ScaleLeft untouched, since the wrapper never couples
        /// these properties.
        /// </summary>
        [DispId(9), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual double ScaleWidth
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(ScaleWidth), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ScaleWidth;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(ScaleWidth), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ScaleWidth = value;
            }
        }

        /// <summary>
        /// Vertical counterpart of ScaleLeft, with the same guard and no conversion.
        /// </summary>
        [DispId(10), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual double ScaleTop
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(ScaleTop), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ScaleTop;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(ScaleTop), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ScaleTop = value;
            }
        }

        /// <summary>
        /// Vertical counterpart of ScaleWidth. Any zero or negative value reaches the object
        /// unchanged.
        /// </summary>
        [DispId(11), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual double ScaleHeight
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(ScaleHeight), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ScaleHeight;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(ScaleHeight), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ScaleHeight = value;
            }
        }

        /// <summary>
        /// Write-only like Action. A value sent here cannot be read back through the wrapper.
        /// </summary>
        [Browsable(false), DispId(13), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual VSDraw8Lib.DrawSettings Draw
        {
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(Draw), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Draw = value;
            }
        }

        /// <summary>
        /// X1, Y1, X2 and Y2 (ids 14 to 17) are coordinate properties hidden from the grid and
        /// forwarded as doubles.
        /// </summary>
        [Browsable(false), DispId(14), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual double X1
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(X1), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.X1;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(X1), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.X1 = value;
            }
        }

        /// <summary>
        /// Paired with X1. Each coordinate is its own call, so a point needs two assignments.
        /// </summary>
        [Browsable(false), DispId(15), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual double Y1
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(Y1), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Y1;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(Y1), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Y1 = value;
            }
        }

        /// <summary>
        /// Second corner's x coordinate, with the same guard and pass-through as X1.
        /// </summary>
        [Browsable(false), DispId(16), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual double X2
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(X2), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.X2;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(X2), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.X2 = value;
            }
        }

        /// <summary>
        /// Second corner's y coordinate. The wrapper keeps no copy of any of the four values.
        /// </summary>
        [Browsable(false), DispId(17), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual double Y2
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(Y2), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Y2;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(Y2), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Y2 = value;
            }
        }

        /// <summary>
        /// Unlike BackColor, PenColor has no base fallback. Both directions throw when the object
        /// is missing, and both convert through this class's OLE color helpers.
        /// </summary>
        [ComAliasName("System.UInt32"), DispId(18), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual System.Drawing.Color PenColor
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(PenColor), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return GetColorFromOleColor(this.ocx.PenColor);
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(PenColor), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.PenColor = GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// Width as a double, sent with no range check in the wrapper.
        /// </summary>
        [DispId(19), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual double PenWidth
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(PenWidth), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PenWidth;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(PenWidth), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.PenWidth = value;
            }
        }

        /// <summary>
        /// Library enum for the pen's style, forwarded untranslated.
        /// </summary>
        [DispId(20), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual VSDraw8Lib.PenStyleSettings PenStyle
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(PenStyle), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PenStyle;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(PenStyle), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.PenStyle = value;
            }
        }

        /// <summary>
        /// Same conversions as PenColor. Assigning red stores 255 in the object.
        /// </summary>
        [DispId(21), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), ComAliasName("System.UInt32")]
        public virtual System.Drawing.Color BrushColor
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(BrushColor), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return GetColorFromOleColor(this.ocx.BrushColor);
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(BrushColor), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.BrushColor = GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// Library enum for the brush, forwarded untranslated.
        /// </summary>
        [DispId(22), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual VSDraw8Lib.BrushStyleSettings BrushStyle
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(BrushStyle), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.BrushStyle;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(BrushStyle), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.BrushStyle = value;
            }
        }

        /// <summary>
        /// Same OLE color handling as PenColor and BrushColor.
        /// </summary>
        [DispId(23), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), ComAliasName("System.UInt32")]
        public virtual System.Drawing.Color TextColor
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(TextColor), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return GetColorFromOleColor(this.ocx.TextColor);
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(TextColor), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.TextColor = GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// The angle is passed unchanged. Any limit on it belongs to the object, not to this
        /// wrapper.
        /// </summary>
        [DispId(24), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual double TextAngle
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(TextAngle), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.TextAngle;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(TextAngle), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.TextAngle = value;
            }
        }

        /// <summary>
        /// Library enum for text alignment, forwarded untranslated.
        /// </summary>
        [DispId(25), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual VSDraw8Lib.DrawTextAlignSettings TextAlign
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(TextAlign), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.TextAlign;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(TextAlign), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.TextAlign = value;
            }
        }

        /// <summary>
        /// Separate from BackColor: this is a library enum, not a color, and it passes through as
        /// is.
        /// </summary>
        [DispId(26), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual VSDraw8Lib.DrawBackStyleSettings BackStyle
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(BackStyle), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.BackStyle;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(BackStyle), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.BackStyle = value;
            }
        }

        /// <summary>
        /// Named CtlText because Control already declares Text. It sets the object's Text and is
        /// write-only, and its guard names it with a literal string equal to nameof(CtlText).
        /// </summary>
        [Browsable(false), DispId(27), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string CtlText
        {
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlText", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Text = value;
            }
        }

        /// <summary>
        /// Uses the same picture conversions as MouseIcon, but unlike MouseIcon it is hidden from
        /// the designer.
        /// </summary>
        [Browsable(false), DispId(28), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), ComAliasName("stdole.IPictureDisp")]
        public virtual System.Drawing.Image Picture
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(Picture), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return GetPictureFromIPicture(this.ocx.Picture);
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(Picture), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Picture = (stdole.IPictureDisp)GetIPictureFromPicture(value);
            }
        }

        /// <summary>
        /// Write-only string handed to the object without any parsing, so its format is set
        /// entirely by the object.
        /// </summary>
        [Browsable(false), DispId(29), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string Polygon
        {
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(Polygon), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Polygon = value;
            }
        }

        /// <summary>
        /// Same pattern as Polygon: a write-only string passed through unchanged.
        /// </summary>
        [Browsable(false), DispId(30), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string Polyline
        {
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(Polyline), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Polyline = value;
            }
        }

        /// <summary>
        /// Another OLE color property with no base fallback, so reading it throws until the object
        /// exists.
        /// </summary>
        [ComAliasName("System.UInt32"), DispId(42), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual System.Drawing.Color EmptyColor
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(EmptyColor), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return GetColorFromOleColor(this.ocx.EmptyColor);
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(EmptyColor), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.EmptyColor = GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// PageWidth and PageHeight can be set one at a time here, or both together through
        /// SetPageExtent.
        /// </summary>
        [DispId(43), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual double PageWidth
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(PageWidth), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PageWidth;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(PageWidth), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.PageWidth = value;
            }
        }

        /// <summary>
        /// Setting it alone leaves PageWidth as it was.
        /// </summary>
        [DispId(44), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual double PageHeight
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(PageHeight), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PageHeight;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(PageHeight), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.PageHeight = value;
            }
        }

        /// <summary>
        /// LargeChangeHorz, LargeChangeVert, SmallChangeHorz and SmallChangeVert (ids 45 to 48) are
        /// doubles forwarded without any check.
        /// </summary>
        [DispId(45), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual double LargeChangeHorz
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(LargeChangeHorz), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.LargeChangeHorz;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(LargeChangeHorz), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.LargeChangeHorz = value;
            }
        }

        /// <summary>
        /// Vertical counterpart of LargeChangeHorz.
        /// </summary>
        [DispId(46), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual double LargeChangeVert
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(LargeChangeVert), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.LargeChangeVert;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(LargeChangeVert), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.LargeChangeVert = value;
            }
        }

        /// <summary>
        /// Same guard and pass-through as the large-change properties.
        /// </summary>
        [DispId(47), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual double SmallChangeHorz
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(SmallChangeHorz), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.SmallChangeHorz;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(SmallChangeHorz), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.SmallChangeHorz = value;
            }
        }

        /// <summary>
        /// The last of the four change amounts, again with no validation in the wrapper.
        /// </summary>
        [DispId(48), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual double SmallChangeVert
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(SmallChangeVert), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.SmallChangeVert;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(SmallChangeVert), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.SmallChangeVert = value;
            }
        }

        /// <summary>
        /// Boolean forwarded in both directions, visible in the designer.
        /// </summary>
        [DispId(49), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool Track
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(Track), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Track;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(Track), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Track = value;
            }
        }

        /// <summary>
        /// Boolean forwarded in both directions, with no link to the wrapper's own mouse handling.
        /// </summary>
        [DispId(50), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool MouseScroll
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(MouseScroll), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MouseScroll;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(MouseScroll), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.MouseScroll = value;
            }
        }

        /// <summary>
        /// Boolean forwarded unchanged.
        /// </summary>
        [DispId(51), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool ProportionalBars
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(ProportionalBars), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ProportionalBars;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(ProportionalBars), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ProportionalBars = value;
            }
        }

        /// <summary>
        /// ScrollLeft and ScrollTop are hidden from the property grid but can be read and written
        /// at run time.
        /// </summary>
        [Browsable(false), DispId(52), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual double ScrollLeft
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(ScrollLeft), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ScrollLeft;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(ScrollLeft), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ScrollLeft = value;
            }
        }

        /// <summary>
        /// Vertical counterpart of ScrollLeft. Assigning it is a single call on the object.
        /// </summary>
        [Browsable(false), DispId(53), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual double ScrollTop
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(ScrollTop), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ScrollTop;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(ScrollTop), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ScrollTop = value;
            }
        }

        /// <summary>
        /// Float spacing value, forwarded with no conversion.
        /// </summary>
        [DispId(54), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual float LineSpacing
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(LineSpacing), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.LineSpacing;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(LineSpacing), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.LineSpacing = value;
            }
        }

        /// <summary>
        /// Double forwarded as is, with no bounds applied by the wrapper.
        /// </summary>
        [DispId(55), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual double Zoom
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(Zoom), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Zoom;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(Zoom), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Zoom = value;
            }
        }

        /// <summary>
        /// Held separately from Zoom. The wrapper doesn't coordinate the two, and each assignment
        /// goes straight to the object.
        /// </summary>
        [DispId(59), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual VSDraw8Lib.ZoomModeSettings ZoomMode
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(ZoomMode), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ZoomMode;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(ZoomMode), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ZoomMode = value;
            }
        }

        /// <summary>
        /// Write-only string, forwarded like Polygon and CtlText.
        /// </summary>
        [Browsable(false), DispId(60), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string TextOut
        {
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(TextOut), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.TextOut = value;
            }
        }

        /// <summary>
        /// Boolean forwarded unchanged.
        /// </summary>
        [DispId(64), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool KeepTextAspect
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(KeepTextAspect), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.KeepTextAspect;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(KeepTextAspect), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.KeepTextAspect = value;
            }
        }

        /// <summary>
        /// Prefixed because Control.AccessibleName exists. This property reads and writes the
        /// object's AccessibleName, not the wrapper's.
        /// </summary>
        [DispId(212), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string CtlAccessibleName
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(CtlAccessibleName), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AccessibleName;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(CtlAccessibleName), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AccessibleName = value;
            }
        }

        /// <summary>
        /// Prefixed for the same reason as CtlAccessibleName, since Control declares
        /// AccessibleDescription.
        /// </summary>
        [DispId(213), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string CtlAccessibleDescription
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(CtlAccessibleDescription), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AccessibleDescription;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(CtlAccessibleDescription), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AccessibleDescription = value;
            }
        }

        /// <summary>
        /// Has no prefix because Control declares no AccessibleValue, so the object's name is used
        /// as it is.
        /// </summary>
        [DispId(214), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string AccessibleValue
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(AccessibleValue), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AccessibleValue;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(AccessibleValue), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AccessibleValue = value;
            }
        }

        /// <summary>
        /// Typed as object, while Control.AccessibleRole is an enum. The value crosses to and from
        /// the object untouched.
        /// </summary>
        [DispId(215), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual object CtlAccessibleRole
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(CtlAccessibleRole), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AccessibleRole;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(CtlAccessibleRole), System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AccessibleRole = value;
            }
        }

        /// <summary>
        /// Named ClickEvent so that it doesn't hide Control.Click. Its subscribers land in
        /// clickEvent, which RaiseOnClickEvent invokes.
        /// </summary>
        public event System.EventHandler ClickEvent
        {
            // Synchronized locks the instance around each update, so concurrent add and remove
            // calls can't lose one another's handlers.
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                // Combine returns a new delegate. Combining with a null field yields value itself,
                // so the first subscriber needs no special case.
                this.clickEvent = (System.EventHandler)System.Delegate.Combine(this.clickEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                // Remove returns null once the last handler is gone, which the RaiseOn null checks
                // rely on. Removing a handler that was never added leaves the list unchanged.
                this.clickEvent = (System.EventHandler)System.Delegate.Remove(this.clickEvent, value);
            }
        }

        /// <summary>
        /// Control declares DoubleClick, not DblClick, so this name doesn't clash with anything and
        /// needs no suffix.
        /// </summary>
        public event System.EventHandler DblClick
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.dblClick = (System.EventHandler)System.Delegate.Combine(this.dblClick, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.dblClick = (System.EventHandler)System.Delegate.Remove(this.dblClick, value);
            }
        }

        /// <summary>
        /// Suffixed with Event to keep clear of Control.MouseDown. It uses the same synchronized
        /// Combine and Remove pattern as ClickEvent.
        /// </summary>
        public event _IVSDrawEvents_MouseDownEventHandler MouseDownEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.mouseDownEvent = (_IVSDrawEvents_MouseDownEventHandler)System.Delegate.Combine(this.mouseDownEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.mouseDownEvent = (_IVSDrawEvents_MouseDownEventHandler)System.Delegate.Remove(this.mouseDownEvent, value);
            }
        }

        /// <summary>
        /// Suffixed to avoid Control.MouseMove.
        /// </summary>
        public event _IVSDrawEvents_MouseMoveEventHandler MouseMoveEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.mouseMoveEvent = (_IVSDrawEvents_MouseMoveEventHandler)System.Delegate.Combine(this.mouseMoveEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.mouseMoveEvent = (_IVSDrawEvents_MouseMoveEventHandler)System.Delegate.Remove(this.mouseMoveEvent, value);
            }
        }

        /// <summary>
        /// Suffixed to avoid Control.MouseUp.
        /// </summary>
        public event _IVSDrawEvents_MouseUpEventHandler MouseUpEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.mouseUpEvent = (_IVSDrawEvents_MouseUpEventHandler)System.Delegate.Combine(this.mouseUpEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.mouseUpEvent = (_IVSDrawEvents_MouseUpEventHandler)System.Delegate.Remove(this.mouseUpEvent, value);
            }
        }

        /// <summary>
        /// Suffixed to avoid Control.KeyDown.
        /// </summary>
        public event _IVSDrawEvents_KeyDownEventHandler KeyDownEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.keyDownEvent = (_IVSDrawEvents_KeyDownEventHandler)System.Delegate.Combine(this.keyDownEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.keyDownEvent = (_IVSDrawEvents_KeyDownEventHandler)System.Delegate.Remove(this.keyDownEvent, value);
            }
        }

        /// <summary>
        /// Suffixed to avoid Control.KeyPress.
        /// </summary>
        public event _IVSDrawEvents_KeyPressEventHandler KeyPressEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.keyPressEvent = (_IVSDrawEvents_KeyPressEventHandler)System.Delegate.Combine(this.keyPressEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.keyPressEvent = (_IVSDrawEvents_KeyPressEventHandler)System.Delegate.Remove(this.keyPressEvent, value);
            }
        }

        /// <summary>
        /// Suffixed to avoid Control.KeyUp.
        /// </summary>
        public event _IVSDrawEvents_KeyUpEventHandler KeyUpEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.keyUpEvent = (_IVSDrawEvents_KeyUpEventHandler)System.Delegate.Combine(this.keyUpEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.keyUpEvent = (_IVSDrawEvents_KeyUpEventHandler)System.Delegate.Remove(this.keyUpEvent, value);
            }
        }

        /// <summary>
        /// Control declares no Scroll event, so the plain name is used here.
        /// </summary>
        public event System.EventHandler Scroll
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.scroll = (System.EventHandler)System.Delegate.Combine(this.scroll, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.scroll = (System.EventHandler)System.Delegate.Remove(this.scroll, value);
            }
        }

        /// <summary>
        /// Sets both page dimensions in one call on the object, where PageWidth and PageHeight
        /// would take two.
        /// </summary>
        public virtual void SetPageExtent(double pageWidth, double pageHeight)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(SetPageExtent), System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetPageExtent(pageWidth, pageHeight);
        }

        /// <summary>
        /// Both ref arguments are read as input and then overwritten in place by the object, so
        /// pass copies if the original values are still needed.
        /// </summary>
        public virtual void ClientToPage(ref float x, ref float y)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(ClientToPage), System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ClientToPage(ref x, ref y);
        }

        /// <summary>
        /// Works in the opposite direction to ClientToPage, with the same in-place rule for both
        /// arguments.
        /// </summary>
        public virtual void PageToClient(ref float x, ref float y)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(PageToClient), System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.PageToClient(ref x, ref y);
        }

        /// <summary>
        /// Needs the object like every method here. It takes no arguments and returns nothing.
        /// </summary>
        public virtual void PrintDoc()
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(PrintDoc), System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.PrintDoc();
        }

        /// <summary>
        /// Measures the text with the control's current settings.
        /// </summary>
        public virtual double get_TextHeight(string text)
        {
            // Measuring needs the object like every other call, and the text, null included, is
            // passed on as given.
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(get_TextHeight), System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_TextHeight(text);
        }

        /// <summary>
        /// Measures the text with the control's current settings.
        /// </summary>
        public virtual double get_TextWidth(string text)
        {
            // Pairs with get_TextHeight. Each measurement is a separate call on the object.
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(get_TextWidth), System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_TextWidth(text);
        }

        /// <summary>
        /// Short overload: the two trailing optional arguments are left out.
        /// </summary>
        public virtual void DrawLine(double x1, double y1)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(DrawLine), System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Missing.Value in the last two slots marks those optional parameters as not supplied.
            object[] args = new object[] { x1, y1, Missing.Value, Missing.Value };
            Type type = typeof(VSDraw8Lib.IVSDraw);
            // Looking the method up by name alone expects IVSDraw to declare a single DrawLine.
            // With more than one, GetMethod would throw AmbiguousMatchException.
            MethodInfo method = type.GetMethod("DrawLine");
            // Unlike the direct call in the longer overload, an exception raised by the object
            // arrives here wrapped in TargetInvocationException.
            method.Invoke(this.ocx, args);
        }

        /// <summary>
        /// Full overload. x2 and y2 are typed object, so a caller may pass numbers or
        /// Missing.Value, and either goes to the object directly.
        /// </summary>
        public virtual void DrawLine(double x1, double y1, object x2, object y2)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(DrawLine), System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.DrawLine(x1, y1, x2, y2);
        }

        /// <summary>
        /// Short overload with the two optional radii left out.
        /// </summary>
        public virtual void DrawRectangle(double x1, double y1, double x2, double y2)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(DrawRectangle), System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The four corners go first and Missing.Value fills the two radius slots, six
            // arguments in all.
            object[] args = new object[] { x1, y1, x2, y2, Missing.Value, Missing.Value };
            Type type = typeof(VSDraw8Lib.IVSDraw);
            // Same single-name lookup rule as DrawLine.
            MethodInfo method = type.GetMethod("DrawRectangle");
            // Errors from the object come back wrapped in TargetInvocationException, as in
            // DrawLine.
            method.Invoke(this.ocx, args);
        }

        /// <summary>
        /// Full overload. The radii are objects handed straight to the interface call.
        /// </summary>
        public virtual void DrawRectangle(double x1, double y1, double x2, double y2, object radius1, object radius2)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(DrawRectangle), System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.DrawRectangle(x1, y1, x2, y2, radius1, radius2);
        }

        /// <summary>
        /// Short overload with the two optional angle arguments left out.
        /// </summary>
        public virtual void DrawEllipse(double x1, double y1, double x2, double y2)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(DrawEllipse), System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Missing.Value marks start and end as not supplied in the reflective call.
            object[] args = new object[] { x1, y1, x2, y2, Missing.Value, Missing.Value };
            Type type = typeof(VSDraw8Lib.IVSDraw);
            MethodInfo method = type.GetMethod("DrawEllipse");
            // Same reflective invocation and the same exception wrapping as the other short
            // overloads.
            method.Invoke(this.ocx, args);
        }

        /// <summary>
        /// Full overload. start and end go to the object unchanged.
        /// </summary>
        public virtual void DrawEllipse(double x1, double y1, double x2, double y2, object start, object end)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(DrawEllipse), System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.DrawEllipse(x1, y1, x2, y2, start, end);
        }

        /// <summary>
        /// Short overload. The center and radius are passed on, and the last two slots receive
        /// Missing.Value.
        /// </summary>
        public virtual void DrawCircle(double centerX, double centerY, double radius)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(DrawCircle), System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Five slots: center x, center y, radius, and two unsupplied optional values.
            object[] args = new object[] { centerX, centerY, radius, Missing.Value, Missing.Value };
            Type type = typeof(VSDraw8Lib.IVSDraw);
            MethodInfo method = type.GetMethod("DrawCircle");
            // Invoked by reflection, so a failure surfaces as TargetInvocationException.
            method.Invoke(this.ocx, args);
        }

        /// <summary>
        /// Full overload, calling the interface method directly with start and end as given.
        /// </summary>
        public virtual void DrawCircle(double centerX, double centerY, double radius, object start, object end)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(DrawCircle), System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.DrawCircle(centerX, centerY, radius, start, end);
        }

        /// <summary>
        /// The Image is converted to an IPictureDisp before the call. left, top, width and height
        /// are passed unchanged.
        /// </summary>
        public virtual void DrawPicture(System.Drawing.Image picture, double left, double top, double width, double height)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(DrawPicture), System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.DrawPicture((stdole.IPictureDisp)GetIPictureFromPicture(picture), left, top, width, height);
        }

        /// <summary>
        /// Forwards with no arguments. The wrapper keeps no drawing state of its own to reset.
        /// </summary>
        public virtual void Clear()
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(Clear), System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Clear();
        }

        /// <summary>
        /// Has the same signature as Control.Show, so a call through an AxVSDraw reference reaches
        /// the object's Show, while a call through a Control reference still runs Control.Show.
        /// </summary>
        public virtual void Show()
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(Show), System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Show();
        }

        /// <summary>
        /// Forwards with no arguments behind the usual guard.
        /// </summary>
        public virtual void Copy()
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(Copy), System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Copy();
        }

        /// <summary>
        /// Separate from PrintDoc. Each maps to its own method on the object.
        /// </summary>
        public virtual void Print()
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(Print), System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Print();
        }

        /// <summary>
        /// The file name is passed as given, with no existence check here, so any failure comes
        /// from the object.
        /// </summary>
        public virtual void LoadDoc(string fileName)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(LoadDoc), System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.LoadDoc(fileName);
        }

        /// <summary>
        /// The file name is passed as given. Whether an existing file is replaced is left to the
        /// object.
        /// </summary>
        public virtual void SaveDoc(string fileName)
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(SaveDoc), System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SaveDoc(fileName);
        }

        /// <summary>
        /// Also reached through the about-box delegate registered in the constructor.
        /// </summary>
        public virtual void About()
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(About), System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.About();
        }

        /// <summary>
        /// Like Show, this shadows Control.Refresh only for callers that hold an AxVSDraw
        /// reference.
        /// </summary>
        public virtual void Refresh()
        {
            if (this.ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException(nameof(Refresh), System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Refresh();
        }

        /// <summary>
        /// Connects the multicaster to the object's _IVSDrawEvents connection point. It reads
        /// this.ocx, so AttachInterfaces must already have set it.
        /// </summary>
        protected override void CreateSink()
        {
            // Any failure is swallowed. The control keeps working, but no events arrive through
            // this route.
            try
            {
                this.eventMulticaster = new AxVSDrawEventMulticaster(this);
                // The cookie keeps the connection so that DetachSink can end it later.
                this.cookie = new System.Windows.Forms.AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(VSDraw8Lib._IVSDrawEvents));
            }
            catch (System.Exception)
            {
            }
        }

        protected override void DetachSink()
        {
            try
            {
                // A null cookie, left when CreateSink failed or never ran, throws here and is
                // caught like any other disconnect failure.
                this.cookie.Disconnect();
            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// Where AxHost hosts no ActiveX control (it throws here off Windows), the control is the
        /// managed class that carries this CLSID as its ProgId, created as CreateObject finds a
        /// class. Its events reach the multicaster through the control's own events (not through
        /// CreateSink: a ConnectionPointCookie there cannot even be finalized), and it shows itself
        /// as a child of this control's window, which Control.CreateHandle makes.
        /// </summary>
        protected override void CreateHandle()
        {
            // Creation and event wiring run only while ocx is null, so a later handle recreation
            // reuses the existing object and its subscriptions.
            if (this.ocx == null)
            {
                // CreateObject receives the CLSID string as its class name and an empty server
                // name, meaning the local machine. The cast throws if the result doesn't implement
                // IVSDraw.
                this.ocx = (VSDraw8Lib.IVSDraw)Microsoft.VisualBasic.Interaction.CreateObject("{a2b1d983-b1a8-48f9-8b4b-f8fd75df9ab7}", "");
                // A multicaster bound to this control, the same kind CreateSink builds.
                this.eventMulticaster = new AxVSDrawEventMulticaster(this);
                // The object must also implement _IVSDrawEvents_Event, or this cast throws
                // InvalidCastException.
                VSDraw8Lib._IVSDrawEvents_Event events = (VSDraw8Lib._IVSDrawEvents_Event)this.ocx;
                // Each of the nine events is hooked to the multicaster member of the same name, in
                // place of the connection point route.
                events.Click += this.eventMulticaster.Click;
                events.DblClick += this.eventMulticaster.DblClick;
                events.MouseDown += this.eventMulticaster.MouseDown;
                events.MouseMove += this.eventMulticaster.MouseMove;
                events.MouseUp += this.eventMulticaster.MouseUp;
                events.KeyDown += this.eventMulticaster.KeyDown;
                events.KeyPress += this.eventMulticaster.KeyPress;
                events.KeyUp += this.eventMulticaster.KeyUp;
                events.Scroll += this.eventMulticaster.Scroll;
            }
            // Goes through the emitted delegate, so AxHost's own CreateHandle never runs for this
            // control.
            controlCreateHandle(this);
            // The object must be a Control. This cast throws InvalidCastException for anything
            // else, including an object already set by AttachInterfaces that isn't one.
            Control control = (Control)this.ocx;
            // Fill docking keeps the drawing surface the same size as this wrapper through later
            // resizes.
            control.Dock = DockStyle.Fill;
            this.Controls.Add(control);
        }

        /// <summary>
        /// Control.CreateHandle, called past AxHost's override.
        /// </summary>
        private static readonly Action<Control> controlCreateHandle = ControlCreateHandle();

        /// <summary>
        /// Builds a one-call stub as a DynamicMethod owned by AxVSDraw with visibility checks
        /// skipped, which is what allows it to call the non-public Control.CreateHandle.
        /// </summary>
        private static Action<Control> ControlCreateHandle()
        {
            System.Reflection.Emit.DynamicMethod method = new System.Reflection.Emit.DynamicMethod("ControlCreateHandle", null, new Type[] { typeof(Control) }, typeof(AxVSDraw), true);
            System.Reflection.Emit.ILGenerator il = method.GetILGenerator();
            // Loads the Control argument as the target of the call.
            il.Emit(System.Reflection.Emit.OpCodes.Ldarg_0);
            // OpCodes.Call binds statically to Control.CreateHandle. A callvirt would dispatch
            // back into this class's override, and base.CreateHandle() in C# would reach AxHost's.
            il.Emit(System.Reflection.Emit.OpCodes.Call, typeof(Control).GetMethod("CreateHandle", BindingFlags.Instance | BindingFlags.NonPublic));
            il.Emit(System.Reflection.Emit.OpCodes.Ret);
            // Wrapped as an Action<Control> once, when the static field is initialized, so the IL
            // is emitted a single time.
            return (Action<Control>)method.CreateDelegate(typeof(Action<Control>));
        }

        /// <summary>
        /// The control's properties are valid once it exists.
        /// </summary>
        protected new bool PropsValid()
        {
            // Hides AxHost.PropsValid with new, so only calls made through an AxVSDraw reference,
            // like the getters above, use this test. AxHost's own code keeps calling its version.
            return this.ocx != null;
        }

        /// <summary>
        /// OLE_COLOR conversions for the color properties.
        /// </summary>
        protected new static uint GetOleColorFromColor(System.Drawing.Color color)
        {
            // ToOle gives an int that is cast to uint in the default unchecked context. A system
            // color such as SystemColors.Window, whose OLE form has the top bit set, becomes
            // 0x80000005.
            return (uint)System.Drawing.ColorTranslator.ToOle(color);
        }

        protected new static System.Drawing.Color GetColorFromOleColor(uint color)
        {
            // Casting back to int restores the bit pattern, and FromOle maps a top-bit value back
            // to the matching system color. 255 comes back as red.
            return System.Drawing.ColorTranslator.FromOle((int)color);
        }

        /// <summary>
        /// The control's font, or the default font where the control has none to hand over.
        /// </summary>
        protected new static System.Drawing.Font GetFontFromIFont(object font)
        {
            // Only an object that already is a System.Drawing.Font passes the as cast. null or any
            // other form of font yields Control.DefaultFont.
            return font as System.Drawing.Font ?? Control.DefaultFont;
        }

        /// <summary>
        /// Fetches the hosted object from AxHost and types it as IVSDraw for every forwarder above.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                // If GetOcx or the cast throws, the exception is swallowed and ocx is left as it
                // was, so later members throw InvalidActiveXStateException instead.
                this.ocx = (VSDraw8Lib.IVSDraw)this.GetOcx();
            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// Internal forwarding point into ClickEvent. sender and e pass through unchanged, and with
        /// no subscribers nothing happens.
        /// </summary>
        internal void RaiseOnClickEvent(object sender, System.EventArgs e)
        {
            if (this.clickEvent != null)
            {
                this.clickEvent(sender, e);
            }
        }

        /// <summary>
        /// Forwards into DblClick. A null delegate means no handlers, and the call does nothing.
        /// </summary>
        internal void RaiseOnDblClick(object sender, System.EventArgs e)
        {
            if (this.dblClick != null)
            {
                this.dblClick(sender, e);
            }
        }

        /// <summary>
        /// Passes the event-specific argument object to MouseDownEvent subscribers exactly as
        /// received.
        /// </summary>
        internal void RaiseOnMouseDownEvent(object sender, _IVSDrawEvents_MouseDownEvent e)
        {
            if (this.mouseDownEvent != null)
            {
                this.mouseDownEvent(sender, e);
            }
        }

        /// <summary>
        /// Same null check and pass-through for MouseMoveEvent.
        /// </summary>
        internal void RaiseOnMouseMoveEvent(object sender, _IVSDrawEvents_MouseMoveEvent e)
        {
            if (this.mouseMoveEvent != null)
            {
                this.mouseMoveEvent(sender, e);
            }
        }

        /// <summary>
        /// Same null check and pass-through for MouseUpEvent.
        /// </summary>
        internal void RaiseOnMouseUpEvent(object sender, _IVSDrawEvents_MouseUpEvent e)
        {
            if (this.mouseUpEvent != null)
            {
                this.mouseUpEvent(sender, e);
            }
        }

        /// <summary>
        /// Hands the key argument object to KeyDownEvent subscribers unchanged.
        /// </summary>
        internal void RaiseOnKeyDownEvent(object sender, _IVSDrawEvents_KeyDownEvent e)
        {
            if (this.keyDownEvent != null)
            {
                this.keyDownEvent(sender, e);
            }
        }

        /// <summary>
        /// Same null check and pass-through for KeyPressEvent.
        /// </summary>
        internal void RaiseOnKeyPressEvent(object sender, _IVSDrawEvents_KeyPressEvent e)
        {
            if (this.keyPressEvent != null)
            {
                this.keyPressEvent(sender, e);
            }
        }

        /// <summary>
        /// Same null check and pass-through for KeyUpEvent.
        /// </summary>
        internal void RaiseOnKeyUpEvent(object sender, _IVSDrawEvents_KeyUpEvent e)
        {
            if (this.keyUpEvent != null)
            {
                this.keyUpEvent(sender, e);
            }
        }

        /// <summary>
        /// Raises the designer-default Scroll event, with plain EventArgs passed through as
        /// received.
        /// </summary>
        internal void RaiseOnScroll(object sender, System.EventArgs e)
        {
            if (this.scroll != null)
            {
                this.scroll(sender, e);
            }
        }
    }
}

/*
 * Hosts a COM control on a Windows Forms surface through AxHost and forwards each member to the
 * control's Idzstactxctrl interface, which is held in ocx. That field stays null until
 * AttachInterfaces runs, after the base class has created the underlying control. Until then, the
 * control-specific members throw InvalidActiveXStateException. The ambient members BackColor,
 * Font, ForeColor and Enabled instead fall back to the values the base Control keeps. Their
 * setters always store the value on the base first, and pass it to the control only once it is
 * attached. Colours and fonts are converted between their .NET and OLE forms on every call, so
 * callers never handle OLE values.
 */
namespace AxDZSTACTXLib
{

    /// <summary>
    /// The class id here and the string passed to the base constructor name the same COM class; if
    /// only one of them is changed, the designer and runtime creation point at different
    /// components.
    /// </summary>
    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    [System.Windows.Forms.AxHost.ClsidAttribute("{6c5fd78f-9ed8-11d1-87c0-444553540000}")]
    public class Axdzstactxctrl : System.Windows.Forms.AxHost
    {
        
        /// <summary>
        /// Set only by AttachInterfaces; it remains null before attachment and also when the cast
        /// there throws, so every guarded member below keeps throwing in that case.
        /// </summary>
        private DZSTACTXLib.Idzstactxctrl ocx;

        public Axdzstactxctrl() : 
                base("6c5fd78f-9ed8-11d1-87c0-444553540000")
        {
            // Routes the base class's about-box request through About, so it gets the same null
            // check as a direct call.
            this.SetAboutBoxDelegate(new System.Windows.Forms.AxHost.AboutBoxDelegate(this.About));
        }

        /// <summary>
        /// Current percentage, passed to and from the control unchanged with no range check here,
        /// so any int reaches it. Hidden serialization keeps the designer from writing it into form
        /// initialisation code, where the control might not yet be attached.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        public virtual int StatusPercent
        {
            get
            {
                if ((this.ocx == null))
                {
                    // The exception carries the member name and whether a get or a set was
                    // attempted, which tells the caller which access happened before attachment.
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("StatusPercent", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.StatusPercent;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("StatusPercent", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.StatusPercent = value;
            }
        }
        
        /// <summary>
        /// The control stores an OLE colour (a UInt32 alias); the getter converts it with
        /// GetColorFromOleColor and the setter with GetOleColorFromColor, so callers only see
        /// System.Drawing.Color.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("System.UInt32")]
        public virtual System.Drawing.Color MarkerColor
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MarkerColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return System.Windows.Forms.AxHost.GetColorFromOleColor(this.ocx.MarkerColor);
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MarkerColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.MarkerColor = System.Windows.Forms.AxHost.GetOleColorFromColor(value);
            }
        }
        
        /// <summary>
        /// Forwarded directly; nothing here keeps a copy, so the value is lost if read before
        /// attachment (it throws instead).
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        public virtual bool Use3DFlag
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Use3DFlag", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Use3DFlag;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Use3DFlag", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Use3DFlag = value;
            }
        }
        
        /// <summary>
        /// Previous percentage, forwarded like StatusPercent. Browsable false hides it from the
        /// property grid, but code can still read and write it once the control is attached.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        [System.ComponentModel.BrowsableAttribute(false)]
        public virtual int StatusOldPercent
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("StatusOldPercent", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.StatusOldPercent;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("StatusOldPercent", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.StatusOldPercent = value;
            }
        }
        
        /// <summary>
        /// The string goes to the control as given, including null; no trimming or length check
        /// happens here.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        public virtual string StatusText
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("StatusText", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.StatusText;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("StatusText", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.StatusText = value;
            }
        }
        
        /// <summary>
        /// Passed through as a plain int; this wrapper gives no meaning to its bits.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int stOptions
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("stOptions", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.stOptions;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("stOptions", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.stOptions = value;
            }
        }
        
        /// <summary>
        /// DispId -501 is the standard OLE back-colour id. Unlike the members above, this override
        /// never throws: it reads from the control only when the control is attached and its
        /// properties are valid, and otherwise returns the base value.
        /// </summary>
        [System.ComponentModel.BrowsableAttribute(true)]
        [System.Runtime.InteropServices.DispIdAttribute(-501)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("System.UInt32")]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public override System.Drawing.Color BackColor
        {
            get
            {
                // PropsValid guards the window during which the control exists but its properties
                // may not be usable yet; in that window base.BackColor is returned.
                if (((this.ocx != null) 
                            && this.PropsValid()))
                {
                    return System.Windows.Forms.AxHost.GetColorFromOleColor(this.ocx.BackColor);
                }
                return base.BackColor;
            }
            set
            {
                // Setting the base first keeps the value when the control is not attached yet, so
                // a colour set early is still reported by the getter afterwards.
                base.BackColor = value;
                if ((this.ocx != null))
                {
                    this.ocx.BackColor = System.Windows.Forms.AxHost.GetOleColorFromColor(value);
                }
            }
        }
        
        /// <summary>
        /// Although -503 is the standard border-colour id, this property is not one of the ambient
        /// overrides: it has no base fallback and throws before attachment.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-503)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("System.UInt32")]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual System.Drawing.Color BorderColor
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BorderColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return System.Windows.Forms.AxHost.GetColorFromOleColor(this.ocx.BorderColor);
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BorderColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.BorderColor = System.Windows.Forms.AxHost.GetOleColorFromColor(value);
            }
        }
        
        /// <summary>
        /// Converted through the OLE IFont form in both directions; the setter casts the result to
        /// IFontDisp because that is the type the control's interface accepts.
        /// </summary>
        [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.IFontDisp")]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.BrowsableAttribute(true)]
        [System.Runtime.InteropServices.DispIdAttribute(-512)]
        public override System.Drawing.Font Font
        {
            get
            {
                if (((this.ocx != null) 
                            && this.PropsValid()))
                {
                    return System.Windows.Forms.AxHost.GetFontFromIFont(this.ocx.Font);
                }
                return base.Font;
            }
            set
            {
                // Stored on the base even when ocx is null, so the getter's fallback returns this
                // font until the control is attached and valid.
                base.Font = value;
                if ((this.ocx != null))
                {
                    this.ocx.Font = ((stdole.IFontDisp)(System.Windows.Forms.AxHost.GetIFontFromFont(value)));
                }
            }
        }
        
        /// <summary>
        /// Same pattern as BackColor: the control value is used when attached and valid,
        /// base.ForeColor otherwise, and the setter writes both.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(-513)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("System.UInt32")]
        [System.ComponentModel.BrowsableAttribute(true)]
        public override System.Drawing.Color ForeColor
        {
            get
            {
                if (((this.ocx != null) 
                            && this.PropsValid()))
                {
                    return System.Windows.Forms.AxHost.GetColorFromOleColor(this.ocx.ForeColor);
                }
                return base.ForeColor;
            }
            set
            {
                base.ForeColor = value;
                if ((this.ocx != null))
                {
                    this.ocx.ForeColor = System.Windows.Forms.AxHost.GetOleColorFromColor(value);
                }
            }
        }
        
        /// <summary>
        /// Ambient enabled state; the base Control keeps its own copy so enabling and disabling
        /// works on the hosting window too, not only inside the control.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.BrowsableAttribute(true)]
        [System.Runtime.InteropServices.DispIdAttribute(-514)]
        public override bool Enabled
        {
            get
            {
                if (((this.ocx != null) 
                            && this.PropsValid()))
                {
                    return this.ocx.Enabled;
                }
                return base.Enabled;
            }
            set
            {
                // Setting the base first means the host's state changes even if no control is
                // attached yet.
                base.Enabled = value;
                if ((this.ocx != null))
                {
                    this.ocx.Enabled = value;
                }
            }
        }
        
        /// <summary>
        /// Read-only window handle reported by the control as an Int32; there is no setter, and
        /// reading it before attachment throws.
        /// </summary>
        [System.Runtime.InteropServices.ComAliasNameAttribute("System.Int32")]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.BrowsableAttribute(false)]
        [System.Runtime.InteropServices.DispIdAttribute(-515)]
        public virtual int Window
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Window", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Window;
            }
        }
        
        /// <summary>
        /// Forwarded to the control with the usual guard; it is independent of BorderColor, which
        /// is set separately.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-519)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool BorderVisible
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BorderVisible", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.BorderVisible;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BorderVisible", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.BorderVisible = value;
            }
        }
        
        /// <summary>
        /// Declared virtual without override, so it hides Control.AutoSize: code holding this
        /// object as a plain Control reaches the base property, not the control's.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(-500)]
        public virtual bool AutoSize
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AutoSize", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AutoSize;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AutoSize", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AutoSize = value;
            }
        }
        
        /// <summary>
        /// Shows the component's about box; it is called both directly and through the delegate
        /// registered in the constructor, and throws if the control is not attached.
        /// </summary>
        public virtual void About()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("About", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.About();
        }
        
        /// <summary>
        /// The base class calls this after creating the underlying control. It is the only place
        /// ocx is assigned, so every other member depends on it having run successfully.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                // GetOcx returns the raw COM object; the cast yields the interface all members
                // call, and if it fails the exception is caught and ocx stays null.
                this.ocx = ((DZSTACTXLib.Idzstactxctrl)(this.GetOcx()));
            }
            catch (System.Exception)
            {
            }
        }
    }
}

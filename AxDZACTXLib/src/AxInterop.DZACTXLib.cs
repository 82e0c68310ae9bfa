/*
 * Hosts a COM zip component inside a Windows Forms control and forwards its interface one member
 * at a time. AxHost creates the component from the class id given to the constructor.
 * AttachInterfaces then stores its interface in ocx, and CreateSink connects an event sink through
 * a connection point. Afterwards every property and method forwards straight to ocx and throws
 * InvalidActiveXStateException while ocx is still null; Enabled instead falls back to the base
 * control. Component callbacks arrive through the sink at the internal Raise methods, which invoke
 * the handlers the public events have gathered in the private delegate fields.
 */
namespace AxDZACTXLib
{
    using System;
    using System.ComponentModel;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;
    
    /// <summary>
    /// The class id here is the same one the constructor passes to AxHost, which creates the
    /// component from that string. DefaultEvent makes ZipMajorStatus the event a designer wires up
    /// on double-click. DesignTimeVisible keeps the control available for placement on a form in
    /// the designer.
    /// </summary>
    [ClsidAttribute("{0e9d0e4f-7ab8-11d1-9400-00a0248f2ef0}"), DefaultEventAttribute("ZipMajorStatus"), DesignTimeVisibleAttribute(true)]
    public class Axdzactxctrl : AxHost
    {
        
        /// <summary>
        /// Typed interface to the live component, assigned only in AttachInterfaces. It stays null
        /// until AxHost has created the component, and also if the cast there fails. Every
        /// forwarding member tests it first, so using the control that early raises
        /// InvalidActiveXStateException rather than a NullReferenceException.
        /// </summary>
        private DZACTXLib.Idzactxctrl ocx;
        
        /// <summary>
        /// Sink handed to the component's connection point in CreateSink. It is built with a
        /// reference to this control and is replaced each time CreateSink runs.
        /// </summary>
        private AxdzactxctrlEventMulticaster eventMulticaster;
        
        /// <summary>
        /// Connection returned when the sink is advised. DetachSink calls Disconnect on it to stop
        /// callbacks. It remains null if CreateSink never ran or the cookie constructor threw.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;
        
        /// <summary>
        /// Handler chain behind ZipRenameCallbackEX. The add accessor builds it with
        /// Delegate.Combine, and it is null while nobody is subscribed.
        /// </summary>
        private _dzactxEvents_ZipRenameCallbackEXEventHandler _onZipRenameCallbackEXEvent;
        
        /// <summary>
        /// Handler chain for ZipMemToMemCallback1. When it is null, RaiseOnZipMemToMemCallback1
        /// does nothing, so a callback with no subscriber is dropped silently.
        /// </summary>
        private _dzactxEvents_ZipMemToMemCallback1EventHandler _onZipMemToMemCallback1Event;
        
        /// <summary>
        /// Handler chain for ZipMemToMemCallback. It is separate from the field above, so the two
        /// memory callbacks never share subscribers.
        /// </summary>
        private _dzactxEvents_ZipMemToMemCallbackEventHandler _onZipMemToMemCallbackEvent;
        
        /// <summary>
        /// Handler chain for ZipRenameCallback. It is independent of the EX chain, and a handler
        /// attached to one is not called for the other.
        /// </summary>
        private _dzactxEvents_ZipRenameCallbackEventHandler _onZipRenameCallbackEvent;
        
        /// <summary>
        /// Handler chain for ZipMessageCallback. It is read only by RaiseOnZipMessageCallback and
        /// written only by the event accessors.
        /// </summary>
        private _dzactxEvents_ZipMessageCallbackEventHandler _onZipMessageCallbackEvent;
        
        /// <summary>
        /// Handler chain for ZipMinorStatus. It is null until the first add and again after the
        /// last remove.
        /// </summary>
        private _dzactxEvents_ZipMinorStatusEventHandler _onZipMinorStatusEvent;
        
        /// <summary>
        /// Handler chain for ZipMajorStatus, the class's default event.
        /// </summary>
        private _dzactxEvents_ZipMajorStatusEventHandler _onZipMajorStatusEvent;
        
        /// <summary>
        /// Passes the class id to AxHost. The component is created later by AxHost, not here, so
        /// ocx is still null when the constructor returns.
        /// </summary>
        public Axdzactxctrl() : 
                base("0e9d0e4f-7ab8-11d1-9400-00a0248f2ef0")
        {
            // Only the delegate is stored at this point. AxHost's about-box request later calls
            // About, which throws InvalidActiveXStateException if the component has not been
            // attached yet.
            this.SetAboutBoxDelegate(new AxHost.AboutBoxDelegate(this.About));
        }
        
        /// <summary>
        /// The negative DispId values on AutoSize, Enabled, Window and Valid are OLE stock property
        /// identifiers, while the component's own members use positive numbers. Hidden
        /// serialization stops the designer from writing an assignment for this property, or for
        /// any other hidden one, into the form's InitializeComponent.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(-500)]
        public virtual bool AutoSize
        {
            // The exception carries the member name and PropertyGet, which tells the caller that a
            // read happened before the component was attached.
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("AutoSize", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AutoSize;
            }
            // A write made before attachment is not stored anywhere. It throws, so the assignment
            // has to be repeated once the component exists.
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("AutoSize", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AutoSize = value;
            }
        }
        
        /// <summary>
        /// Overrides the base Enabled so the Windows Forms state and the component's stock Enabled
        /// move together. Browsable true keeps it visible in the property grid even though designer
        /// serialization is hidden.
        /// </summary>
        [DispId(-514)]
        [BrowsableAttribute(true)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public override bool Enabled
        {
            get
            {
                // The component is asked only when it exists and AxHost reports its properties
                // valid. Otherwise the base control's flag answers, so unlike the other properties
                // this getter does not throw InvalidActiveXStateException.
                if (((this.ocx != null) 
                            && this.PropsValid()))
                {
                    return this.ocx.Enabled;
                }
                return base.Enabled;
            }
            set
            {
                // The base is updated first and unconditionally, so the value survives while ocx
                // is null. For example, setting false before creation leaves base.Enabled false
                // and the component untouched, and the getter then returns false from the base.
                base.Enabled = value;
                // The value is forwarded only when the component is attached, so an early
                // assignment raises no exception.
                if ((this.ocx != null))
                {
                    this.ocx.Enabled = value;
                }
            }
        }
        
        /// <summary>
        /// Read-only, with no setter, so an assignment does not compile. ComAliasName records the
        /// declared System.Int32 type, and Browsable false keeps the property out of the property
        /// grid.
        /// </summary>
        [DispId(-515)]
        [BrowsableAttribute(false)]
        [ComAliasName("System.Int32")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int Window
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Window", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Window;
            }
        }
        
        /// <summary>
        /// Plain forwarded property: nothing on this side checks the value or its consistency. A
        /// failing HRESULT from the component surfaces as an exception from the interop call.
        /// </summary>
        [DispId(-524)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool Valid
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Valid", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Valid;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Valid", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Valid = value;
            }
        }
        
        /// <summary>
        /// Typed with the library's DZACTION enumeration. C# allows any integer to be cast to an
        /// enum, so a value the enumeration does not name still reaches the component unchanged.
        /// </summary>
        [DispId(40)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual DZACTXLib.DZACTION ActionDZ
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ActionDZ", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ActionDZ;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ActionDZ", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ActionDZ = value;
            }
        }
        
        /// <summary>
        /// DispId 19 binds this wrapper to member 19 of the component's dispatch interface. The
        /// properties from ActionDZ to ZipSubOptions are declared in alphabetical order, which does
        /// not follow their DispId numbers.
        /// </summary>
        [DispId(19)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool AddCommentFlag
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("AddCommentFlag", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AddCommentFlag;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("AddCommentFlag", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AddCommentFlag = value;
            }
        }
        
        /// <summary>
        /// The wrapper links no two properties together: setting this flag changes neither Date nor
        /// any other member here.
        /// </summary>
        [DispId(21)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool AfterDateFlag
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("AfterDateFlag", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AfterDateFlag;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("AfterDateFlag", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AfterDateFlag = value;
            }
        }
        
        /// <summary>
        /// Reads are live calls into the component, not cached copies. Each read reflects the
        /// component's current state, including any change the component has made itself.
        /// </summary>
        [DispId(3)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool BackgroundProcessFlag
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("BackgroundProcessFlag", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.BackgroundProcessFlag;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("BackgroundProcessFlag", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.BackgroundProcessFlag = value;
            }
        }
        
        /// <summary>
        /// A null string assigned here is passed on as null; this layer does not substitute an
        /// empty string.
        /// </summary>
        [DispId(20)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string Comment
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Comment", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Comment;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Comment", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Comment = value;
            }
        }
        
        /// <summary>
        /// Typed with the library's CompFactor enumeration. As with the other enum-typed
        /// properties, the value is not validated before it reaches the component.
        /// </summary>
        [DispId(8)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual DZACTXLib.CompFactor CompressionFactor
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("CompressionFactor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CompressionFactor;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("CompressionFactor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CompressionFactor = value;
            }
        }
        
        /// <summary>
        /// Both accessors are virtual, so a subclass can intercept this flag, for example to
        /// validate or log it, and still call base to reach the component.
        /// </summary>
        [DispId(18)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool ConvertLFtoCRLFFlag
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ConvertLFtoCRLFFlag", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ConvertLFtoCRLFFlag;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ConvertLFtoCRLFFlag", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ConvertLFtoCRLFFlag = value;
            }
        }
        
        /// <summary>
        /// Declared as a string rather than a DateTime, so no parsing or culture conversion happens
        /// here. The text reaches the component exactly as given.
        /// </summary>
        [DispId(22)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string Date
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Date", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Date;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Date", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Date = value;
            }
        }
        
        /// <summary>
        /// Changing this flag runs no action in the wrapper; it only updates the component's
        /// setting.
        /// </summary>
        [DispId(15)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool DeleteOriginalFlag
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DeleteOriginalFlag", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DeleteOriginalFlag;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DeleteOriginalFlag", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DeleteOriginalFlag = value;
            }
        }
        
        /// <summary>
        /// DispId 33 identifies the member. Its attributes match the other hidden component
        /// settings, which are serialized only through the component, not through designer code.
        /// </summary>
        [DispId(33)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool DiagnosticFlag
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DiagnosticFlag", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DiagnosticFlag;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DiagnosticFlag", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DiagnosticFlag = value;
            }
        }
        
        /// <summary>
        /// Holds only the boolean flag. The suffix text lives in StoreSuffixes (DispId 31), which
        /// is a separate call with its own null check.
        /// </summary>
        [DispId(30)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool DontCompressTheseSuffixesFlag
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DontCompressTheseSuffixesFlag", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DontCompressTheseSuffixesFlag;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DontCompressTheseSuffixesFlag", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DontCompressTheseSuffixesFlag = value;
            }
        }
        
        /// <summary>
        /// Forwarded unchanged, like the other flags. Toggling it twice in a row simply performs
        /// two interop calls.
        /// </summary>
        [DispId(6)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool DosifyFlag
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DosifyFlag", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DosifyFlag;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DosifyFlag", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DosifyFlag = value;
            }
        }
        
        /// <summary>
        /// The string and its flag EncryptFlag (DispId 34) are separate properties. Setting one
        /// leaves the other as it was.
        /// </summary>
        [DispId(35)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string EncryptCode
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("EncryptCode", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.EncryptCode;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("EncryptCode", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.EncryptCode = value;
            }
        }
        
        /// <summary>
        /// An independent boolean. Nothing here requires EncryptCode to be set before or after it.
        /// </summary>
        [DispId(34)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool EncryptFlag
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("EncryptFlag", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.EncryptFlag;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("EncryptFlag", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.EncryptFlag = value;
            }
        }
        
        /// <summary>
        /// Writable as well as readable. A write is forwarded exactly like any other property
        /// write, and the value is typed with the library's ZIPRESPONSE enumeration.
        /// </summary>
        [DispId(39)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual DZACTXLib.ZIPRESPONSE ErrorCode
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ErrorCode", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ErrorCode;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ErrorCode", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ErrorCode = value;
            }
        }
        
        /// <summary>
        /// The text counterpart of ExcludeFollowingFlag, which carries DispId 26 while this one
        /// carries 27. Neither accessor touches the other property.
        /// </summary>
        [DispId(27)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string ExcludeFollowing
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ExcludeFollowing", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ExcludeFollowing;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ExcludeFollowing", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ExcludeFollowing = value;
            }
        }
        
        /// <summary>
        /// Flag half of the ExcludeFollowing pair. Its getter and setter each throw with the
        /// matching invoke kind when ocx is null.
        /// </summary>
        [DispId(26)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool ExcludeFollowingFlag
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ExcludeFollowingFlag", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ExcludeFollowingFlag;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ExcludeFollowingFlag", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ExcludeFollowingFlag = value;
            }
        }
        
        /// <summary>
        /// String property passed through without trimming or length checks on this side.
        /// </summary>
        [DispId(42)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string ExtProgTitle
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ExtProgTitle", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ExtProgTitle;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ExtProgTitle", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ExtProgTitle = value;
            }
        }
        
        /// <summary>
        /// Flag forwarded as given. Its value is read from the component on every get.
        /// </summary>
        [DispId(12)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool FixFlag
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("FixFlag", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FixFlag;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("FixFlag", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FixFlag = value;
            }
        }
        
        /// <summary>
        /// Separate from FixFlag, with DispId 13 against 12. The wrapper enforces no combination of
        /// the two.
        /// </summary>
        [DispId(13)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool FixHarderFlag
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("FixHarderFlag", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FixHarderFlag;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("FixHarderFlag", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FixHarderFlag = value;
            }
        }
        
        /// <summary>
        /// Plain forwarded flag. Being virtual, it can be overridden in a derived host.
        /// </summary>
        [DispId(16)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool GrowExistingFlag
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("GrowExistingFlag", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.GrowExistingFlag;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("GrowExistingFlag", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.GrowExistingFlag = value;
            }
        }
        
        /// <summary>
        /// The text counterpart of IncludeOnlyFollowingFlag (DispId 24). It is set independently of
        /// the exclude pair above.
        /// </summary>
        [DispId(25)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string IncludeFollowing
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("IncludeFollowing", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.IncludeFollowing;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("IncludeFollowing", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.IncludeFollowing = value;
            }
        }
        
        /// <summary>
        /// Flag half of the include pair. Changing it neither clears nor alters IncludeFollowing.
        /// </summary>
        [DispId(24)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool IncludeOnlyFollowingFlag
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("IncludeOnlyFollowingFlag", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.IncludeOnlyFollowingFlag;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("IncludeOnlyFollowingFlag", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.IncludeOnlyFollowingFlag = value;
            }
        }
        
        /// <summary>
        /// Forwarded boolean; there is no default held in the wrapper, so the component's own value
        /// is what a first read returns.
        /// </summary>
        [DispId(29)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool IncludeSysandHiddenFlag
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("IncludeSysandHiddenFlag", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.IncludeSysandHiddenFlag;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("IncludeSysandHiddenFlag", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.IncludeSysandHiddenFlag = value;
            }
        }
        
        /// <summary>
        /// Forwarded boolean with DispId 14.
        /// </summary>
        [DispId(14)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool IncludeVolumeFlag
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("IncludeVolumeFlag", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.IncludeVolumeFlag;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("IncludeVolumeFlag", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.IncludeVolumeFlag = value;
            }
        }
        
        /// <summary>
        /// DispId 2. The string is passed through whole, with no splitting or parsing in this
        /// class.
        /// </summary>
        [DispId(2)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string ItemList
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ItemList", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ItemList;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ItemList", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ItemList = value;
            }
        }
        
        /// <summary>
        /// Subscribing to or unsubscribing from the ZipMajorStatus event does not change this flag,
        /// and setting the flag does not touch the event's handler chain.
        /// </summary>
        [DispId(4)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool MajorStatusFlag
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("MajorStatusFlag", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MajorStatusFlag;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("MajorStatusFlag", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.MajorStatusFlag = value;
            }
        }
        
        /// <summary>
        /// Independent of ZipMessageCallback's handler chain: attaching a handler leaves this flag
        /// as it was.
        /// </summary>
        [DispId(36)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool MessageCallbackFlag
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("MessageCallbackFlag", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MessageCallbackFlag;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("MessageCallbackFlag", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.MessageCallbackFlag = value;
            }
        }
        
        /// <summary>
        /// Independent of ZipMinorStatus's handler chain. The flag lives only in the component, and
        /// the chain lives only in this class.
        /// </summary>
        [DispId(5)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool MinorStatusFlag
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("MinorStatusFlag", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MinorStatusFlag;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("MinorStatusFlag", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.MinorStatusFlag = value;
            }
        }
        
        /// <summary>
        /// Typed with the library's MULTIVOLCONTROL enumeration and forwarded without validation.
        /// </summary>
        [DispId(37)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual DZACTXLib.MULTIVOLCONTROL MultiVolumeControl
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("MultiVolumeControl", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MultiVolumeControl;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("MultiVolumeControl", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.MultiVolumeControl = value;
            }
        }
        
        /// <summary>
        /// DispId 28. Separate from NoDirectoryNamesFlag (17), with no coupling between them here.
        /// </summary>
        [DispId(28)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool NoDirectoryEntriesFlag
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("NoDirectoryEntriesFlag", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.NoDirectoryEntriesFlag;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("NoDirectoryEntriesFlag", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.NoDirectoryEntriesFlag = value;
            }
        }
        
        /// <summary>
        /// Forwarded boolean; the getter returns whatever the component reports.
        /// </summary>
        [DispId(17)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool NoDirectoryNamesFlag
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("NoDirectoryNamesFlag", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.NoDirectoryNamesFlag;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("NoDirectoryNamesFlag", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.NoDirectoryNamesFlag = value;
            }
        }
        
        /// <summary>
        /// Forwarded boolean with DispId 23.
        /// </summary>
        [DispId(23)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool OldAsLatestFlag
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("OldAsLatestFlag", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.OldAsLatestFlag;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("OldAsLatestFlag", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.OldAsLatestFlag = value;
            }
        }
        
        /// <summary>
        /// Flag paired with TempPath (DispId 11). The wrapper does not check that a path is set
        /// when this flag is true.
        /// </summary>
        [DispId(10)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool PathForTempFlag
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("PathForTempFlag", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PathForTempFlag;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("PathForTempFlag", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.PathForTempFlag = value;
            }
        }
        
        /// <summary>
        /// Separate from AllQuiet (DispId 46). Each flag reaches the component through its own
        /// interop call.
        /// </summary>
        [DispId(9)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool QuietFlag
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("QuietFlag", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.QuietFlag;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("QuietFlag", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.QuietFlag = value;
            }
        }
        
        /// <summary>
        /// Forwarded boolean with DispId 7.
        /// </summary>
        [DispId(7)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool RecurseFlag
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("RecurseFlag", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.RecurseFlag;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("RecurseFlag", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.RecurseFlag = value;
            }
        }
        
        /// <summary>
        /// Separate from the ZipRenameCallback and ZipRenameCallbackEX handler chains; subscribing
        /// to either event leaves this flag untouched.
        /// </summary>
        [DispId(32)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool RenameCallbackFlag
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("RenameCallbackFlag", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.RenameCallbackFlag;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("RenameCallbackFlag", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.RenameCallbackFlag = value;
            }
        }
        
        /// <summary>
        /// String counterpart of DontCompressTheseSuffixesFlag, passed through unchanged.
        /// </summary>
        [DispId(31)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string StoreSuffixes
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("StoreSuffixes", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.StoreSuffixes;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("StoreSuffixes", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.StoreSuffixes = value;
            }
        }
        
        /// <summary>
        /// A path string passed through without normalizing or checking that the directory exists.
        /// </summary>
        [DispId(11)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string TempPath
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("TempPath", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.TempPath;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("TempPath", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.TempPath = value;
            }
        }
        
        /// <summary>
        /// DispId 1, the lowest positive id on the interface. The file name is forwarded as given,
        /// and null is passed on as null.
        /// </summary>
        [DispId(1)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string ZIPFile
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ZIPFile", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ZIPFile;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ZIPFile", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ZIPFile = value;
            }
        }
        
        /// <summary>
        /// DispId 44. Like the other strings, it is forwarded with no conversion.
        /// </summary>
        [DispId(44)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string ZIPString
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ZIPString", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ZIPString;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ZIPString", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ZIPString = value;
            }
        }
        
        /// <summary>
        /// Typed with the library's ZIPSUBOPTION enumeration. It is independent of ZipSubOptions2,
        /// which has its own enumeration type and DispId 51.
        /// </summary>
        [DispId(38)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual DZACTXLib.ZIPSUBOPTION ZipSubOptions
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ZipSubOptions", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ZipSubOptions;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ZipSubOptions", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ZipSubOptions = value;
            }
        }
        
        /// <summary>
        /// MemoryBlockSize and MemoryBlockSizeH are two separate int properties. The wrapper never
        /// combines them, so each must be set on its own.
        /// </summary>
        [DispId(41)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int MemoryBlockSize
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("MemoryBlockSize", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MemoryBlockSize;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("MemoryBlockSize", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.MemoryBlockSize = value;
            }
        }
        
        /// <summary>
        /// Declared as object, so the component's value passes through untyped. A caller casting
        /// the result gets an InvalidCastException if the runtime type differs from what it
        /// expects. Browsable false keeps it out of the property grid.
        /// </summary>
        [DispId(43)]
        [BrowsableAttribute(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual object MemoryBlock
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("MemoryBlock", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MemoryBlock;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("MemoryBlock", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.MemoryBlock = value;
            }
        }
        
        /// <summary>
        /// An int forwarded as is; no unit conversion or clamping happens here, so a negative value
        /// reaches the component unchanged.
        /// </summary>
        [DispId(45)]
        [BrowsableAttribute(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int WaitSeconds
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("WaitSeconds", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.WaitSeconds;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("WaitSeconds", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.WaitSeconds = value;
            }
        }
        
        /// <summary>
        /// Forwarded boolean, distinct from QuietFlag.
        /// </summary>
        [DispId(46)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool AllQuiet
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("AllQuiet", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AllQuiet;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("AllQuiet", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AllQuiet = value;
            }
        }
        
        /// <summary>
        /// Hidden from the property grid by Browsable false, but fully readable and writable from
        /// code.
        /// </summary>
        [BrowsableAttribute(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(47)]
        public virtual bool UseEncodedBinary
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("UseEncodedBinary", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.UseEncodedBinary;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("UseEncodedBinary", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.UseEncodedBinary = value;
            }
        }
        
        /// <summary>
        /// Hidden from the property grid as well; its getter and setter forward like the rest.
        /// </summary>
        [BrowsableAttribute(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(48)]
        public virtual bool UseMemToMemByteArray
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("UseMemToMemByteArray", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.UseMemToMemByteArray;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("UseMemToMemByteArray", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.UseMemToMemByteArray = value;
            }
        }
        
        /// <summary>
        /// Declared as object, and accompanied by the SetFileSizeArrayValue and SetFileSizeArrayDim
        /// methods below, which act on the component rather than on any copy held here.
        /// </summary>
        [DispId(49)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual object FileSizeArray
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("FileSizeArray", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FileSizeArray;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("FileSizeArray", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FileSizeArray = value;
            }
        }
        
        /// <summary>
        /// Forwarded boolean with DispId 50.
        /// </summary>
        [DispId(50)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool LargeZIPFilesFlag
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("LargeZIPFilesFlag", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.LargeZIPFilesFlag;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("LargeZIPFilesFlag", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.LargeZIPFilesFlag = value;
            }
        }
        
        /// <summary>
        /// Typed with the library's ZIPSUBOPTION2 enumeration and kept apart from ZipSubOptions.
        /// </summary>
        [DispId(51)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual DZACTXLib.ZIPSUBOPTION2 ZipSubOptions2
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ZipSubOptions2", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ZipSubOptions2;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ZipSubOptions2", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ZipSubOptions2 = value;
            }
        }
        
        /// <summary>
        /// Second int of the pair with MemoryBlockSize. Setting one does not update the other.
        /// </summary>
        [DispId(52)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int MemoryBlockSizeH
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("MemoryBlockSizeH", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MemoryBlockSizeH;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("MemoryBlockSizeH", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.MemoryBlockSizeH = value;
            }
        }
        
        /// <summary>
        /// Read-only and hidden from the property grid. Each read asks the component again for the
        /// ZATTR value.
        /// </summary>
        [BrowsableAttribute(false)]
        [DispId(53)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual DZACTXLib.ZATTR ZAConst
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ZAConst", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ZAConst;
            }
        }
        
        /// <summary>
        /// MethodImplOptions.Synchronized locks on this control instance, so concurrent add and
        /// remove calls cannot lose a handler. Any other code that locks on the same control will
        /// contend with subscription.
        /// </summary>
        public event _dzactxEvents_ZipRenameCallbackEXEventHandler ZipRenameCallbackEX
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                // Delegate.Combine appends, so handlers run in the order they were added. Adding
                // the same handler twice puts it in the chain twice, and it then runs twice per
                // callback.
                this._onZipRenameCallbackEXEvent = ((_dzactxEvents_ZipRenameCallbackEXEventHandler)(System.Delegate.Combine(this._onZipRenameCallbackEXEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                // Delegate.Remove takes out only the last matching entry. Removing a handler that
                // was never added leaves the chain unchanged, and removing the last one sets the
                // field back to null.
                this._onZipRenameCallbackEXEvent = ((_dzactxEvents_ZipRenameCallbackEXEventHandler)(System.Delegate.Remove(this._onZipRenameCallbackEXEvent, value)));
            }
        }
        
        /// <summary>
        /// Kept apart from ZipMemToMemCallback: each has its own field and Raise method, so a
        /// handler on one never receives the other's callbacks.
        /// </summary>
        public event _dzactxEvents_ZipMemToMemCallback1EventHandler ZipMemToMemCallback1
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this._onZipMemToMemCallback1Event = ((_dzactxEvents_ZipMemToMemCallback1EventHandler)(System.Delegate.Combine(this._onZipMemToMemCallback1Event, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this._onZipMemToMemCallback1Event = ((_dzactxEvents_ZipMemToMemCallback1EventHandler)(System.Delegate.Remove(this._onZipMemToMemCallback1Event, value)));
            }
        }
        
        /// <summary>
        /// Subscribers are stored in _onZipMemToMemCallbackEvent and invoked by
        /// RaiseOnZipMemToMemCallback.
        /// </summary>
        public event _dzactxEvents_ZipMemToMemCallbackEventHandler ZipMemToMemCallback
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this._onZipMemToMemCallbackEvent = ((_dzactxEvents_ZipMemToMemCallbackEventHandler)(System.Delegate.Combine(this._onZipMemToMemCallbackEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this._onZipMemToMemCallbackEvent = ((_dzactxEvents_ZipMemToMemCallbackEventHandler)(System.Delegate.Remove(this._onZipMemToMemCallbackEvent, value)));
            }
        }
        
        /// <summary>
        /// Separate from ZipRenameCallbackEX, with its own handler chain and its own event argument
        /// type.
        /// </summary>
        public event _dzactxEvents_ZipRenameCallbackEventHandler ZipRenameCallback
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this._onZipRenameCallbackEvent = ((_dzactxEvents_ZipRenameCallbackEventHandler)(System.Delegate.Combine(this._onZipRenameCallbackEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this._onZipRenameCallbackEvent = ((_dzactxEvents_ZipRenameCallbackEventHandler)(System.Delegate.Remove(this._onZipRenameCallbackEvent, value)));
            }
        }
        
        /// <summary>
        /// Synchronized add and remove, like the other events. The handler chain is read without a
        /// lock when the event is raised.
        /// </summary>
        public event _dzactxEvents_ZipMessageCallbackEventHandler ZipMessageCallback
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this._onZipMessageCallbackEvent = ((_dzactxEvents_ZipMessageCallbackEventHandler)(System.Delegate.Combine(this._onZipMessageCallbackEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this._onZipMessageCallbackEvent = ((_dzactxEvents_ZipMessageCallbackEventHandler)(System.Delegate.Remove(this._onZipMessageCallbackEvent, value)));
            }
        }
        
        /// <summary>
        /// The chain starts out null, so subscribing before or after the component is created makes
        /// no difference to the handler list.
        /// </summary>
        public event _dzactxEvents_ZipMinorStatusEventHandler ZipMinorStatus
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this._onZipMinorStatusEvent = ((_dzactxEvents_ZipMinorStatusEventHandler)(System.Delegate.Combine(this._onZipMinorStatusEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this._onZipMinorStatusEvent = ((_dzactxEvents_ZipMinorStatusEventHandler)(System.Delegate.Remove(this._onZipMinorStatusEvent, value)));
            }
        }
        
        /// <summary>
        /// The designer's default event for this control, as set by DefaultEventAttribute on the
        /// class.
        /// </summary>
        public event _dzactxEvents_ZipMajorStatusEventHandler ZipMajorStatus
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this._onZipMajorStatusEvent = ((_dzactxEvents_ZipMajorStatusEventHandler)(System.Delegate.Combine(this._onZipMajorStatusEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this._onZipMajorStatusEvent = ((_dzactxEvents_ZipMajorStatusEventHandler)(System.Delegate.Remove(this._onZipMajorStatusEvent, value)));
            }
        }
        
        /// <summary>
        /// Both arguments are object, so they travel to the component untyped. No type, index or
        /// range check happens here, and the MethodInvoke kind in the exception marks a call made
        /// before attachment.
        /// </summary>
        public virtual void SetFileSizeArrayValue(object value, object index)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("SetFileSizeArrayValue", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetFileSizeArrayValue(value, index);
        }
        
        /// <summary>
        /// Forwards newDim unchanged. The wrapper keeps no copy of any dimension, so nothing on
        /// this side changes when it is called.
        /// </summary>
        public virtual void SetFileSizeArrayDim(object newDim)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("SetFileSizeArrayDim", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetFileSizeArrayDim(newDim);
        }
        
        /// <summary>
        /// Reached both by a direct call and through the about-box delegate registered in the
        /// constructor.
        /// </summary>
        public virtual void About()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("About", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.About();
        }
        
        /// <summary>
        /// AxHost calls this to connect the event sink. It reads ocx, so AttachInterfaces must
        /// already have stored the interface. With ocx null the cookie constructor fails, the empty
        /// catch absorbs the exception, and the component delivers no events.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                // A new multicaster is built every time AxHost asks for a sink, replacing any
                // earlier one held in the field.
                this.eventMulticaster = new AxdzactxctrlEventMulticaster(this);
                // typeof(_dzactxEvents) selects the connection point interface to advise, and the
                // returned cookie is what DetachSink later disconnects.
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, eventMulticaster, typeof(DZACTXLib._dzactxEvents));
            }
            catch (System.Exception )
            {
            }
        }
        
        /// <summary>
        /// Ends the connection made in CreateSink so the component stops calling into the sink. Any
        /// exception, including the NullReferenceException from a cookie that was never created, is
        /// caught so teardown continues.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                // The cookie field is not cleared after disconnecting; a later CreateSink simply
                // overwrites it.
                this.cookie.Disconnect();
            }
            catch (System.Exception )
            {
            }
        }
        
        /// <summary>
        /// AxHost calls this after creating the component. GetOcx returns the underlying COM
        /// object, and the cast queries it for Idzactxctrl. If either step throws, the catch leaves
        /// ocx as it was, so the forwarding members keep throwing InvalidActiveXStateException.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                this.ocx = ((DZACTXLib.Idzactxctrl)(this.GetOcx()));
            }
            catch (System.Exception )
            {
            }
        }
        
        /// <summary>
        /// Internal, so this event can be raised only from inside this assembly. The sender and
        /// event object reach the subscribers unchanged, and an exception thrown by a handler is
        /// not caught here but travels back to the caller.
        /// </summary>
        internal void RaiseOnZipRenameCallbackEX(object sender, _dzactxEvents_ZipRenameCallbackEXEvent e)
        {
            if ((this._onZipRenameCallbackEXEvent != null))
            {
                this._onZipRenameCallbackEXEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Every handler receives the same e object in turn, so a change one handler makes to its
        /// fields is visible to the next one.
        /// </summary>
        internal void RaiseOnZipMemToMemCallback1(object sender, _dzactxEvents_ZipMemToMemCallback1Event e)
        {
            if ((this._onZipMemToMemCallback1Event != null))
            {
                this._onZipMemToMemCallback1Event(sender, e);
            }
        }
        
        /// <summary>
        /// Runs on whatever thread calls it. No marshalling to the UI thread happens here, so a
        /// handler that touches controls depends on the caller's thread.
        /// </summary>
        internal void RaiseOnZipMemToMemCallback(object sender, _dzactxEvents_ZipMemToMemCallbackEvent e)
        {
            if ((this._onZipMemToMemCallbackEvent != null))
            {
                this._onZipMemToMemCallbackEvent(sender, e);
            }
        }
        
        /// <summary>
        /// With no subscriber the callback is dropped and e is left exactly as the caller passed
        /// it.
        /// </summary>
        internal void RaiseOnZipRenameCallback(object sender, _dzactxEvents_ZipRenameCallbackEvent e)
        {
            if ((this._onZipRenameCallbackEvent != null))
            {
                this._onZipRenameCallbackEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Invokes the whole chain in subscription order. If one handler throws, the handlers after
        /// it in the chain do not run.
        /// </summary>
        internal void RaiseOnZipMessageCallback(object sender, _dzactxEvents_ZipMessageCallbackEvent e)
        {
            if ((this._onZipMessageCallbackEvent != null))
            {
                this._onZipMessageCallbackEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Same null-guarded dispatch as the other Raise methods, applied to the ZipMinorStatus
        /// chain.
        /// </summary>
        internal void RaiseOnZipMinorStatus(object sender, _dzactxEvents_ZipMinorStatusEvent e)
        {
            if ((this._onZipMinorStatusEvent != null))
            {
                this._onZipMinorStatusEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Raises the default event. The sender is passed through as given, not replaced with this
        /// control.
        /// </summary>
        internal void RaiseOnZipMajorStatus(object sender, _dzactxEvents_ZipMajorStatusEvent e)
        {
            if ((this._onZipMajorStatusEvent != null))
            {
                this._onZipMajorStatusEvent(sender, e);
            }
        }
    }
}

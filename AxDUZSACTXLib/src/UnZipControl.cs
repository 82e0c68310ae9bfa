/*
 * Hosts a COM control, identified by a fixed class id, inside Windows Forms through AxHost and
 * mirrors its dispatch members as .NET properties and events. AxHost first calls AttachInterfaces,
 * which casts the created object to Iduzactxctrl and keeps it in ocx. CreateSink then connects an
 * event multicaster to the control's _duzactxEvents connection point, and DetachSink later
 * disconnects it. Almost every property getter and setter forwards straight to ocx and throws
 * InvalidActiveXStateException while ocx is still null, so these members work only after
 * AttachInterfaces has succeeded. The seven events live in private delegate fields, and the
 * internal Raise methods invoke them when called.
 */
namespace AxDUZSACTXLib
{
    using System;
    using System.ComponentModel;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;

    /// <summary>
    /// DesignTimeVisible(true) lets the designer place the control. DefaultEvent makes
    /// UnZipMajorStatus the event wired on double-click. The Clsid attribute carries the same class
    /// id that the constructor passes to AxHost, and the two strings must stay identical, or the
    /// designer and the runtime would name different COM classes.
    /// </summary>
    [DesignTimeVisible(true), DefaultEvent("UnZipMajorStatus"), AxHost.Clsid("{3835d16f-803f-4765-97a0-f657c0d44163}")]
    public class UnZipControl : AxHost
    {
        /// <summary>
        /// Typed view of the hosted component. It is null until AttachInterfaces casts it
        /// successfully, and every forwarding member except Enabled throws
        /// InvalidActiveXStateException while it is null.
        /// </summary>
        private DUZSACTXLib.Iduzactxctrl ocx;
        /// <summary>
        /// Sink object handed to the connection point in CreateSink. It is built with a reference
        /// back to this control and kept in a field, so it stays reachable for as long as the
        /// connection is advised.
        /// </summary>
        private AxduzsactxctrlEventMulticaster eventMulticaster;
        /// <summary>
        /// Connection returned by ConnectionPointCookie, which DetachSink disconnects. It stays
        /// unassigned when CreateSink fails, and no other member reads it.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;
        /// <summary>
        /// Backing delegates for the seven public events, one field per event. A null field means
        /// nobody is subscribed, which is why each Raise method tests for null before invoking.
        /// </summary>
        private _duzactxEvents_UnZipRenameCallbackEXEventHandler _duzactxEvents_UnZipRenameCallbackEXEvent;
        private _duzactxEvents_UnZipMemToMemCallback1EventHandler _duzactxEvents_UnZipMemToMemCallback1Event;
        private _duzactxEvents_UnZipMemToMemCallbackEventHandler _duzactxEvents_UnZipMemToMemCallbackEvent;
        private _duzactxEvents_UnZipRenameCallbackEventHandler _duzactxEvents_UnZipRenameCallbackEvent;
        private _duzactxEvents_UnZipMessageCallbackEventHandler _duzactxEvents_UnZipMessageCallbackEvent;
        private _duzactxEvents_UnZipMinorStatusEventHandler _duzactxEvents_UnZipMinorStatusEvent;
        private _duzactxEvents_UnZipMajorStatusEventHandler _duzactxEvents_UnZipMajorStatusEvent;

        /// <summary>
        /// Custom accessors are used instead of a field-like event, so that add and remove take the
        /// instance lock below and the Raise methods can read the backing field directly.
        /// </summary>
        public event _duzactxEvents_UnZipRenameCallbackEXEventHandler UnZipRenameCallbackEX
        {
            // Synchronized on an instance accessor locks on this object, so concurrent
            // subscriptions cannot lose a handler through a read-modify-write race.
            // Delegate.Combine returns a new delegate whose invocation list is the old list plus
            // value, and combining with a null field yields value itself.
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                _duzactxEvents_UnZipRenameCallbackEXEvent = (_duzactxEvents_UnZipRenameCallbackEXEventHandler) Delegate.Combine(_duzactxEvents_UnZipRenameCallbackEXEvent, value);
            }
            // Delegate.Remove drops the last occurrence of value from the list, so a handler added
            // twice and removed once still fires once per call. Removing a handler that is not
            // subscribed leaves the field unchanged, and removing the only handler sets the field
            // back to null.
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                _duzactxEvents_UnZipRenameCallbackEXEvent = (_duzactxEvents_UnZipRenameCallbackEXEventHandler) Delegate.Remove(_duzactxEvents_UnZipRenameCallbackEXEvent, value);
            }
        }

        /// <summary>
        /// Same lock-and-combine pattern as UnZipRenameCallbackEX, backed by its own field, so
        /// subscribers of one event never receive another event's calls.
        /// </summary>
        public event _duzactxEvents_UnZipMemToMemCallback1EventHandler UnZipMemToMemCallback1
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                _duzactxEvents_UnZipMemToMemCallback1Event = (_duzactxEvents_UnZipMemToMemCallback1EventHandler) Delegate.Combine(_duzactxEvents_UnZipMemToMemCallback1Event, value);
            }
            // Removing the last handler returns the field to null, after which
            // RaiseOnUnZipMemToMemCallback1 does nothing.
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                _duzactxEvents_UnZipMemToMemCallback1Event = (_duzactxEvents_UnZipMemToMemCallback1EventHandler) Delegate.Remove(_duzactxEvents_UnZipMemToMemCallback1Event, value);
            }
        }

        /// <summary>
        /// Subscriptions accumulate in their own field under the instance lock, and handlers run in
        /// the order they were added.
        /// </summary>
        public event _duzactxEvents_UnZipMemToMemCallbackEventHandler UnZipMemToMemCallback
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                _duzactxEvents_UnZipMemToMemCallbackEvent = (_duzactxEvents_UnZipMemToMemCallbackEventHandler) Delegate.Combine(_duzactxEvents_UnZipMemToMemCallbackEvent, value);
            }
            // Removal works as for the other events: the field becomes null once its last handler
            // is gone.
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                _duzactxEvents_UnZipMemToMemCallbackEvent = (_duzactxEvents_UnZipMemToMemCallbackEventHandler) Delegate.Remove(_duzactxEvents_UnZipMemToMemCallbackEvent, value);
            }
        }

        /// <summary>
        /// Handlers for the plain rename callback are kept apart from the EX variant, so
        /// subscribing to one does not subscribe to the other.
        /// </summary>
        public event _duzactxEvents_UnZipRenameCallbackEventHandler UnZipRenameCallback
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                _duzactxEvents_UnZipRenameCallbackEvent = (_duzactxEvents_UnZipRenameCallbackEventHandler) Delegate.Combine(_duzactxEvents_UnZipRenameCallbackEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                _duzactxEvents_UnZipRenameCallbackEvent = (_duzactxEvents_UnZipRenameCallbackEventHandler) Delegate.Remove(_duzactxEvents_UnZipRenameCallbackEvent, value);
            }
        }

        /// <summary>
        /// Add and remove take the same object lock as every other event accessor here, so
        /// subscribing to different events is also serialized.
        /// </summary>
        public event _duzactxEvents_UnZipMessageCallbackEventHandler UnZipMessageCallback
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                _duzactxEvents_UnZipMessageCallbackEvent = (_duzactxEvents_UnZipMessageCallbackEventHandler) Delegate.Combine(_duzactxEvents_UnZipMessageCallbackEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                _duzactxEvents_UnZipMessageCallbackEvent = (_duzactxEvents_UnZipMessageCallbackEventHandler) Delegate.Remove(_duzactxEvents_UnZipMessageCallbackEvent, value);
            }
        }

        /// <summary>
        /// Minor status subscribers are combined under the instance lock like the rest.
        /// </summary>
        public event _duzactxEvents_UnZipMinorStatusEventHandler UnZipMinorStatus
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                _duzactxEvents_UnZipMinorStatusEvent = (_duzactxEvents_UnZipMinorStatusEventHandler) Delegate.Combine(_duzactxEvents_UnZipMinorStatusEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                _duzactxEvents_UnZipMinorStatusEvent = (_duzactxEvents_UnZipMinorStatusEventHandler) Delegate.Remove(_duzactxEvents_UnZipMinorStatusEvent, value);
            }
        }

        /// <summary>
        /// The class attribute names this as the designer's default event; otherwise it follows the
        /// same accessor pattern as the others.
        /// </summary>
        public event _duzactxEvents_UnZipMajorStatusEventHandler UnZipMajorStatus
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                _duzactxEvents_UnZipMajorStatusEvent = (_duzactxEvents_UnZipMajorStatusEventHandler) Delegate.Combine(_duzactxEvents_UnZipMajorStatusEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                _duzactxEvents_UnZipMajorStatusEvent = (_duzactxEvents_UnZipMajorStatusEventHandler) Delegate.Remove(_duzactxEvents_UnZipMajorStatusEvent, value);
            }
        }

        /// <summary>
        /// Passes the class id to AxHost, which creates the COM object from it later. When the
        /// constructor returns, ocx is still null because AttachInterfaces has not yet run.
        /// </summary>
        public UnZipControl() : base("3835d16f-803f-4765-97a0-f657c0d44163")
        {
            // Registers About with AxHost, so the host's about-box request ends up calling the
            // component's own About method through this wrapper.
            base.SetAboutBoxDelegate(new AxHost.AboutBoxDelegate(this.About));
        }

        /// <summary>
        /// Shows the component's about box. Like the properties, it refuses to run before
        /// AttachInterfaces has set ocx, and it throws InvalidActiveXStateException naming the
        /// method with the MethodInvoke kind.
        /// </summary>
        public virtual void About()
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("About", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.About();
        }

        /// <summary>
        /// AxHost calls this after the COM object exists. GetOcx returns that object, and the cast
        /// narrows it to Iduzactxctrl. If either step throws, the exception is discarded and ocx
        /// stays null, so the failure surfaces later as InvalidActiveXStateException on the first
        /// property access rather than here.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                this.ocx = (DUZSACTXLib.Iduzactxctrl) base.GetOcx();
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// AxHost calls this after AttachInterfaces, so ocx is normally already set when the sink
        /// is connected.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                // The multicaster is created first because the cookie needs it as the object to
                // advise.
                this.eventMulticaster = new AxduzsactxctrlEventMulticaster(this);
                // ConnectionPointCookie looks up the connection point for _duzactxEvents on ocx
                // and advises the multicaster on it. Any exception is discarded and leaves cookie
                // unassigned, and then no component callbacks reach this control through the sink.
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(DUZSACTXLib._duzactxEvents));
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// AxHost calls this when the sink should be released, and Disconnect unadvises the
        /// multicaster. When CreateSink never assigned cookie, the call throws and the exception is
        /// caught, so detaching never passes an error back to AxHost.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                this.cookie.Disconnect();
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Hidden serialization keeps the Windows Forms designer from writing this value into
        /// generated code, so only caller code sets it at run time. DispId 0x22, which is 34
        /// decimal, binds it to that member number of the component. The DispIds in this class mix
        /// hex and decimal, so convert them before comparing with the type library.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x22)]
        public virtual DUZSACTXLib.DUZACTION ActionDZ
        {
            // The guard reports the member name and the PropertyGet kind, so the exception shows
            // which access came too early. After the guard, the DUZACTION value is returned
            // exactly as ocx supplies it.
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ActionDZ", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ActionDZ;
            }
            // The setter guard uses the PropertySet kind. The enum value is forwarded without
            // range checks, so an undefined DUZACTION cast from an int reaches the component as it
            // is.
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ActionDZ", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ActionDZ = value;
            }
        }

        /// <summary>
        /// Boolean pass-through at DispId 0x2d (45). Like every member here, it keeps no copy of
        /// its own: the getter always asks the component, so a value the component changes
        /// internally shows up on the next read.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x2d)]
        public virtual bool AllQuiet
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("AllQuiet", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AllQuiet;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("AllQuiet", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AllQuiet = value;
            }
        }

        /// <summary>
        /// AutoSize is declared without override, so it hides Control.AutoSize. Code holding the
        /// control through a Control or AxHost reference reaches the base property, and only code
        /// typed as UnZipControl reaches the component's value at DispId -500.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(-500)]
        public virtual bool AutoSize
        {
            // Unlike Enabled, this getter has no fallback to the base property and throws while
            // ocx is null.
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("AutoSize", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AutoSize;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("AutoSize", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AutoSize = value;
            }
        }

        /// <summary>
        /// Bool at DispId 5, stored only in the component. Setting it before the interfaces are
        /// attached throws rather than being remembered for later.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(5)]
        public virtual bool BackgroundProcessFlag
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("BackgroundProcessFlag", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.BackgroundProcessFlag;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("BackgroundProcessFlag", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.BackgroundProcessFlag = value;
            }
        }

        /// <summary>
        /// DispId 0x13 (19). It is a bool on both sides, so the wrapper converts nothing, and
        /// whatever the flag does happens inside the component.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x13)]
        public virtual bool ConvertLFtoCRLFFlag
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ConvertLFtoCRLFFlag", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ConvertLFtoCRLFFlag;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ConvertLFtoCRLFFlag", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ConvertLFtoCRLFFlag = value;
            }
        }

        /// <summary>
        /// String pass-through at DispId 0x15 (21). The wrapper neither stores nor alters the
        /// string, and a null assignment is handed to the component as given.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x15)]
        public virtual string DecryptCode
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("DecryptCode", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DecryptCode;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("DecryptCode", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DecryptCode = value;
            }
        }

        /// <summary>
        /// DispId 20 is written in decimal, unlike its neighbours 0x15 and 0x16. The value is
        /// forwarded unchanged in both directions.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(20)]
        public virtual bool DecryptFlag
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("DecryptFlag", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DecryptFlag;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("DecryptFlag", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DecryptFlag = value;
            }
        }

        /// <summary>
        /// String at DispId 4. No path checking or normalising is done here, so the component
        /// receives exactly the text the caller assigns.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(4)]
        public virtual string Destination
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Destination", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Destination;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Destination", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Destination = value;
            }
        }

        /// <summary>
        /// DispId 0x12 (18). Plain bool pass-through behind the usual ocx check.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x12)]
        public virtual bool DiagnosticFlag
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("DiagnosticFlag", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DiagnosticFlag;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("DiagnosticFlag", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DiagnosticFlag = value;
            }
        }

        /// <summary>
        /// The only property that overrides a Control member, and the only one that works before
        /// attachment. Browsable(true) keeps it in the property grid even though its serialization
        /// is hidden. DispId -514 is negative, like AutoSize, Window and Valid.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(-514)]
        [Browsable(true)]
        public override bool Enabled
        {
            get
            {
                // PropsValid is AxHost's check that property access on the component is currently
                // allowed. The component is asked only when that check passes and ocx exists;
                // otherwise the Windows Forms value is returned, so reading never throws.
                if ((this.ocx != null) && base.PropsValid())
                {
                    return this.ocx.Enabled;
                }
                return base.Enabled;
            }
            set
            {
                // The base value is set first, so the Windows Forms state is right even while ocx
                // is null. The component is updated only when it exists, so a value set before
                // attachment is not pushed to the component by this setter.
                base.Enabled = value;
                if (this.ocx != null)
                {
                    this.ocx.Enabled = value;
                }
            }
        }

        /// <summary>
        /// Typed as the UNZIPRESPONSE enum at DispId 0x18 (24). It is writable, so caller code can
        /// overwrite the value the component reports, and the wrapper neither interprets it nor
        /// raises anything on any value.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x18)]
        public virtual DUZSACTXLib.UNZIPRESPONSE ErrorCode
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ErrorCode", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ErrorCode;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ErrorCode", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ErrorCode = value;
            }
        }

        /// <summary>
        /// String at DispId 0x25 (37), forwarded unchanged.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x25)]
        public virtual string ExtProgTitle
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ExtProgTitle", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ExtProgTitle;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ExtProgTitle", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ExtProgTitle = value;
            }
        }

        /// <summary>
        /// String at DispId 2. The wrapper does no wildcard or separator handling, so the component
        /// applies its own matching rules.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(2)]
        public virtual string Filespec
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Filespec", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Filespec;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Filespec", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Filespec = value;
            }
        }

        /// <summary>
        /// Bool at DispId 8. This wrapper does not couple it to UpdateFlag or OverwriteFlag; any
        /// interaction among them is up to the component.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(8)]
        public virtual bool FreshenFlag
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("FreshenFlag", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FreshenFlag;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("FreshenFlag", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FreshenFlag = value;
            }
        }

        /// <summary>
        /// DispId 6. The wrapper does not link this flag to the UnZipMajorStatus event: subscribing
        /// to the event does not set the flag, and setting the flag does not subscribe anything.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(6)]
        public virtual bool MajorStatusFlag
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("MajorStatusFlag", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MajorStatusFlag;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("MajorStatusFlag", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.MajorStatusFlag = value;
            }
        }

        /// <summary>
        /// DispId 0x16 (22). On this side it is independent of UnZipMessageCallback subscriptions,
        /// and caller code configures the two separately.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x16)]
        public virtual bool MessageCallbackFlag
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("MessageCallbackFlag", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MessageCallbackFlag;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("MessageCallbackFlag", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.MessageCallbackFlag = value;
            }
        }

        /// <summary>
        /// DispId 7, a bool forwarded through the same guard. As with MajorStatusFlag,
        /// subscriptions to UnZipMinorStatus are managed apart from it.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(7)]
        public virtual bool MinorStatusFlag
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("MinorStatusFlag", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MinorStatusFlag;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("MinorStatusFlag", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.MinorStatusFlag = value;
            }
        }

        /// <summary>
        /// Browsable(false) also removes it from the property grid on top of hidden serialization,
        /// so it can be reached only from code. Int at DispId 0x26 (38), and negative values are
        /// not rejected here.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x26)]
        public virtual int MemoryBlockSize
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("MemoryBlockSize", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MemoryBlockSize;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("MemoryBlockSize", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.MemoryBlockSize = value;
            }
        }

        /// <summary>
        /// Separate int at DispId 0x35 (53). The wrapper treats it as an independent value and
        /// never combines it with MemoryBlockSize, so callers set and read the two on their own.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x35)]
        public virtual int MemoryBlockSizeH
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("MemoryBlockSizeH", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MemoryBlockSizeH;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("MemoryBlockSizeH", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.MemoryBlockSizeH = value;
            }
        }

        /// <summary>
        /// Typed as object at DispId 40 (0x28). Any object the caller assigns goes to the component
        /// without type checking here, and the caller must cast whatever comes back.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(40)]
        public virtual object MemoryBlock
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("MemoryBlock", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MemoryBlock;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("MemoryBlock", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.MemoryBlock = value;
            }
        }

        /// <summary>
        /// DispId 15 (0x0F). Plain bool, guarded like the rest.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(15)]
        public virtual bool NoDirectoryItemsFlag
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("NoDirectoryItemsFlag", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.NoDirectoryItemsFlag;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("NoDirectoryItemsFlag", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.NoDirectoryItemsFlag = value;
            }
        }

        /// <summary>
        /// DispId 13. It is a separate member from NoDirectoryItemsFlag, and the wrapper sets
        /// neither one from the other.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(13)]
        public virtual bool NoDirectoryNamesFlag
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("NoDirectoryNamesFlag", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.NoDirectoryNamesFlag;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("NoDirectoryNamesFlag", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.NoDirectoryNamesFlag = value;
            }
        }

        /// <summary>
        /// DispId 10. Forwarded as it is, with no confirmation or checking by the wrapper.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(10)]
        public virtual bool OverwriteFlag
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("OverwriteFlag", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.OverwriteFlag;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("OverwriteFlag", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.OverwriteFlag = value;
            }
        }

        /// <summary>
        /// DispId 11. It is distinct from AllQuiet at 0x2d; the wrapper keeps the two separate and
        /// never sets one from the other.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(11)]
        public virtual bool QuietFlag
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("QuietFlag", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.QuietFlag;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("QuietFlag", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.QuietFlag = value;
            }
        }

        /// <summary>
        /// DispId 14. Bool pass-through.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(14)]
        public virtual bool RecurseFlag
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("RecurseFlag", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.RecurseFlag;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("RecurseFlag", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.RecurseFlag = value;
            }
        }

        /// <summary>
        /// DispId 0x23 (35). Setting it does not subscribe to UnZipRenameCallback or
        /// UnZipRenameCallbackEX; handlers are added only through those events.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x23)]
        public virtual bool RenameCallbackFlag
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("RenameCallbackFlag", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.RenameCallbackFlag;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("RenameCallbackFlag", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.RenameCallbackFlag = value;
            }
        }

        /// <summary>
        /// Int at DispId 0x10 (16). It can be written through the wrapper, and every read goes back
        /// to the component, so the value reflects the component's current state and not a cached
        /// copy.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x10)]
        public virtual int ReturnCount
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ReturnCount", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ReturnCount;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ReturnCount", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ReturnCount = value;
            }
        }

        /// <summary>
        /// String at DispId 0x11 (17), returned exactly as the component gives it, with no trimming
        /// or splitting.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x11)]
        public virtual string ReturnString
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ReturnString", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ReturnString;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ReturnString", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ReturnString = value;
            }
        }

        /// <summary>
        /// DispId 12. Forwarded unchanged.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(12)]
        public virtual bool TestFlag
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TestFlag", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.TestFlag;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TestFlag", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.TestFlag = value;
            }
        }

        /// <summary>
        /// Int at DispId 3, forwarded with no bounds check, so out-of-range values reach the
        /// component.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(3)]
        public virtual int UnZIPIndex
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("UnZIPIndex", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.UnZIPIndex;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("UnZIPIndex", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.UnZIPIndex = value;
            }
        }

        /// <summary>
        /// String at DispId 0x29 (41). The wrapper does not check it against UnZIPStringSize or
        /// UnZIPStringOffset; each of these is forwarded on its own.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x29)]
        public virtual string UnZIPString
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("UnZIPString", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.UnZIPString;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("UnZIPString", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.UnZIPString = value;
            }
        }

        /// <summary>
        /// Int at DispId 0x2a (42), forwarded on its own.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x2a)]
        public virtual int UnZIPStringOffset
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("UnZIPStringOffset", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.UnZIPStringOffset;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("UnZIPStringOffset", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.UnZIPStringOffset = value;
            }
        }

        /// <summary>
        /// Int at DispId 0x37 (55). It is kept as an independent value, and the wrapper never
        /// merges it with UnZIPStringOffset.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x37)]
        public virtual int UnZIPStringOffsetH
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("UnZIPStringOffsetH", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.UnZIPStringOffsetH;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("UnZIPStringOffsetH", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.UnZIPStringOffsetH = value;
            }
        }

        /// <summary>
        /// Int at DispId 0x2b (43), with no check against the length of UnZIPString.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x2b)]
        public virtual int UnZIPStringSize
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("UnZIPStringSize", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.UnZIPStringSize;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("UnZIPStringSize", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.UnZIPStringSize = value;
            }
        }

        /// <summary>
        /// DispId 0x38 (56). Like the other H members, it is read and written alone.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x38)]
        public virtual int UnZIPStringSizeH
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("UnZIPStringSizeH", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.UnZIPStringSizeH;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("UnZIPStringSizeH", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.UnZIPStringSizeH = value;
            }
        }

        /// <summary>
        /// UNZIPSUBOPTION value at DispId 0x17 (23). Whatever value of that type the caller
        /// assigns, including one built by casting or combining, passes through untouched, and the
        /// wrapper never validates it.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x17)]
        public virtual DUZSACTXLib.UNZIPSUBOPTION UnZipSubOptions
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("UnZipSubOptions", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.UnZipSubOptions;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("UnZipSubOptions", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.UnZipSubOptions = value;
            }
        }

        /// <summary>
        /// Separate UNZIPSUBOPTION2 value at DispId 0x34 (52). It does not replace UnZipSubOptions,
        /// and both are forwarded independently.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x34)]
        public virtual DUZSACTXLib.UNZIPSUBOPTION2 UnZipSubOptions2
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("UnZipSubOptions2", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.UnZipSubOptions2;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("UnZipSubOptions2", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.UnZipSubOptions2 = value;
            }
        }

        /// <summary>
        /// DispId 9. Bool pass-through.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(9)]
        public virtual bool UpdateFlag
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("UpdateFlag", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.UpdateFlag;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("UpdateFlag", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.UpdateFlag = value;
            }
        }

        /// <summary>
        /// Hidden from both the property grid and designer serialization, at DispId 0x2e (46).
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x2e)]
        public virtual bool UseEncodedBinary
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("UseEncodedBinary", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.UseEncodedBinary;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("UseEncodedBinary", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.UseEncodedBinary = value;
            }
        }

        /// <summary>
        /// DispId 0x2f (47), code-only like UseEncodedBinary. The wrapper does not tie it to the
        /// UnZipMemToMemCallback events or to MemoryBlock.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x2f)]
        public virtual bool UseMemToMemByteArray
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("UseMemToMemByteArray", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.UseMemToMemByteArray;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("UseMemToMemByteArray", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.UseMemToMemByteArray = value;
            }
        }

        /// <summary>
        /// String at DispId 1. No existence check happens here, so a missing or empty path is
        /// noticed, if at all, only by the component.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1)]
        public virtual string ZipFile
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ZipFile", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ZipFile;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ZipFile", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ZipFile = value;
            }
        }

        /// <summary>
        /// Short at DispId 0x1c (28). An int value must be narrowed with an explicit cast before it
        /// can be assigned to this property.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x1c)]
        public virtual short zi_cMethod
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("zi_cMethod", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.zi_cMethod;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("zi_cMethod", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.zi_cMethod = value;
            }
        }

        /// <summary>
        /// Short at DispId 0x24 (36), forwarded unchanged.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x24)]
        public virtual short zi_cOption
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("zi_cOption", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.zi_cOption;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("zi_cOption", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.zi_cOption = value;
            }
        }

        /// <summary>
        /// Short at DispId 0x1d (29), behind the same guard as the other zi_ members.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x1d)]
        public virtual short zi_cPathType
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("zi_cPathType", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.zi_cPathType;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("zi_cPathType", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.zi_cPathType = value;
            }
        }

        /// <summary>
        /// Signed int at DispId 0x1b (27), so it cannot hold values above 2,147,483,647.
        /// zi_cSizeHighPart is a separate member that the wrapper never adds to it.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x1b)]
        public virtual int zi_cSize
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("zi_cSize", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.zi_cSize;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("zi_cSize", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.zi_cSize = value;
            }
        }

        /// <summary>
        /// Int at DispId 0x31 (49), read and written on its own.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x31)]
        public virtual int zi_cSizeHighPart
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("zi_cSizeHighPart", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.zi_cSizeHighPart;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("zi_cSizeHighPart", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.zi_cSizeHighPart = value;
            }
        }

        /// <summary>
        /// Signed int at DispId 30 (0x1E). A value with its top bit set reads as negative;
        /// unchecked((uint)value) gives the unsigned view, so -1 becomes 4294967295.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(30)]
        public virtual int zi_crc_32
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("zi_crc_32", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.zi_crc_32;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("zi_crc_32", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.zi_crc_32 = value;
            }
        }

        /// <summary>
        /// ZIENCINFO value at DispId 0x39 (57), the highest positive DispId in this class,
        /// forwarded unchanged.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x39)]
        public virtual DUZSACTXLib.ZIENCINFO zi_EncryptInfo
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("zi_EncryptInfo", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.zi_EncryptInfo;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("zi_EncryptInfo", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.zi_EncryptInfo = value;
            }
        }

        /// <summary>
        /// Int at DispId 0x33 (51).
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x33)]
        public virtual int zi_ExtVersion
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("zi_ExtVersion", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.zi_ExtVersion;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("zi_ExtVersion", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.zi_ExtVersion = value;
            }
        }

        /// <summary>
        /// ZIATTR value at DispId 0x21 (33), forwarded unchanged.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x21)]
        public virtual DUZSACTXLib.ZIATTR zi_attr
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("zi_attr", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.zi_attr;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("zi_attr", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.zi_attr = value;
            }
        }

        /// <summary>
        /// String at DispId 0x1f (31). The wrapper does no date parsing, so callers that need a
        /// DateTime must parse the text themselves.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x1f)]
        public virtual string zi_DateTime
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("zi_DateTime", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.zi_DateTime;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("zi_DateTime", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.zi_DateTime = value;
            }
        }

        /// <summary>
        /// A second string at DispId 50 (0x32), separate from zi_DateTime; the wrapper derives
        /// neither from the other.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(50)]
        public virtual string zi_DateTimeEx
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("zi_DateTimeEx", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.zi_DateTimeEx;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("zi_DateTimeEx", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.zi_DateTimeEx = value;
            }
        }

        /// <summary>
        /// String at DispId 0x20 (32), returned as the component supplies it.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x20)]
        public virtual string zi_FileName
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("zi_FileName", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.zi_FileName;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("zi_FileName", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.zi_FileName = value;
            }
        }

        /// <summary>
        /// Int at DispId 0x19 (25). It is separate from UnZIPIndex at DispId 3, and the wrapper
        /// does not copy one into the other.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x19)]
        public virtual int zi_index
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("zi_index", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.zi_index;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("zi_index", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.zi_index = value;
            }
        }

        /// <summary>
        /// Int at DispId 0x1a (26), with the same signed 32-bit range as zi_cSize.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x1a)]
        public virtual int zi_oSize
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("zi_oSize", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.zi_oSize;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("zi_oSize", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.zi_oSize = value;
            }
        }

        /// <summary>
        /// Int at DispId 0x30 (48). Like the other high-part and H members, it is kept apart from
        /// zi_oSize.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x30)]
        public virtual int zi_oSizeHighPart
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("zi_oSizeHighPart", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.zi_oSizeHighPart;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("zi_oSizeHighPart", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.zi_oSizeHighPart = value;
            }
        }

        /// <summary>
        /// Code-only int at DispId 0x27 (39), not shown in the property grid.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x27)]
        public virtual int StartingOffset
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("StartingOffset", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.StartingOffset;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("StartingOffset", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.StartingOffset = value;
            }
        }

        /// <summary>
        /// Code-only int at DispId 0x36 (54). It is paired with StartingOffset by name only, and
        /// the wrapper does not combine the two.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x36)]
        public virtual int StartingOffsetH
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("StartingOffsetH", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.StartingOffsetH;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("StartingOffsetH", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.StartingOffsetH = value;
            }
        }

        /// <summary>
        /// Code-only int at DispId 0x2c (44). The wrapper does not reject zero or negative values.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x2c)]
        public virtual int WaitSeconds
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("WaitSeconds", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.WaitSeconds;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("WaitSeconds", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.WaitSeconds = value;
            }
        }

        /// <summary>
        /// Read-only, because there is no setter, so an assignment does not compile. ComAliasName
        /// records that the COM signature names the type System.Int32, and the value arrives as an
        /// int at DispId -515.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [ComAliasName("System.Int32")]
        [DispId(-515)]
        public virtual int Window
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Window", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Window;
            }
        }

        /// <summary>
        /// Bool at DispId -524, negative like AutoSize, Enabled and Window. Unlike Enabled, it has
        /// no fallback and throws before attachment.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(-524)]
        public virtual bool Valid
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Valid", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Valid;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Valid", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Valid = value;
            }
        }

        /// <summary>
        /// Internal, so only code inside this assembly can raise the event. Sender and arguments go
        /// to the handlers unchanged, the handlers run synchronously on the calling thread, and an
        /// exception from one handler stops the rest and propagates to the caller.
        /// </summary>
        internal void RaiseOnUnZipRenameCallbackEX(object sender, _duzactxEvents_UnZipRenameCallbackEXEvent e)
        {
            // A null field means there are no subscribers, and invoking it would throw
            // NullReferenceException, so the call is skipped.
            if (this._duzactxEvents_UnZipRenameCallbackEXEvent != null)
            {
                this._duzactxEvents_UnZipRenameCallbackEXEvent(sender, e);
            }
        }

        /// <summary>
        /// Same null-guarded forwarding as the rename callbacks. Handlers see the event object
        /// itself, so anything one handler changes in it is visible to the handlers after it.
        /// </summary>
        internal void RaiseOnUnZipMemToMemCallback1(object sender, _duzactxEvents_UnZipMemToMemCallback1Event e)
        {
            if (this._duzactxEvents_UnZipMemToMemCallback1Event != null)
            {
                this._duzactxEvents_UnZipMemToMemCallback1Event(sender, e);
            }
        }

        /// <summary>
        /// The handlers for the plain memory-to-memory callback are reached only through this
        /// field, never through the Callback1 field.
        /// </summary>
        internal void RaiseOnUnZipMemToMemCallback(object sender, _duzactxEvents_UnZipMemToMemCallbackEvent e)
        {
            if (this._duzactxEvents_UnZipMemToMemCallbackEvent != null)
            {
                this._duzactxEvents_UnZipMemToMemCallbackEvent(sender, e);
            }
        }

        /// <summary>
        /// Invokes the plain rename handlers; UnZipRenameCallbackEX subscribers are not called from
        /// here.
        /// </summary>
        internal void RaiseOnUnZipRenameCallback(object sender, _duzactxEvents_UnZipRenameCallbackEvent e)
        {
            if (this._duzactxEvents_UnZipRenameCallbackEvent != null)
            {
                this._duzactxEvents_UnZipRenameCallbackEvent(sender, e);
            }
        }

        /// <summary>
        /// Forwards message callbacks. With no subscribers the method returns without doing
        /// anything.
        /// </summary>
        internal void RaiseOnUnZipMessageCallback(object sender, _duzactxEvents_UnZipMessageCallbackEvent e)
        {
            if (this._duzactxEvents_UnZipMessageCallbackEvent != null)
            {
                this._duzactxEvents_UnZipMessageCallbackEvent(sender, e);
            }
        }

        /// <summary>
        /// Runs minor status handlers in subscription order on the caller's thread.
        /// </summary>
        internal void RaiseOnUnZipMinorStatus(object sender, _duzactxEvents_UnZipMinorStatusEvent e)
        {
            if (this._duzactxEvents_UnZipMinorStatusEvent != null)
            {
                this._duzactxEvents_UnZipMinorStatusEvent(sender, e);
            }
        }

        /// <summary>
        /// Runs major status handlers, the designer's default event, in the same null-checked way
        /// as the other six Raise methods.
        /// </summary>
        internal void RaiseOnUnZipMajorStatus(object sender, _duzactxEvents_UnZipMajorStatusEvent e)
        {
            if (this._duzactxEvents_UnZipMajorStatusEvent != null)
            {
                this._duzactxEvents_UnZipMajorStatusEvent(sender, e);
            }
        }
    }
}

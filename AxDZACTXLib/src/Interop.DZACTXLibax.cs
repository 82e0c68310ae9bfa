/*
 * Bridges a COM event interface to .NET events on the hosting control. When the component fires a
 * callback, the matching multicaster method copies its by-reference arguments into a new mutable
 * argument object and passes that object to the parent control's RaiseOn method for the event.
 * After that call returns, it copies every field back into the ref parameters. The argument object
 * is the only state shared between the component and the handlers, so whatever its fields hold
 * when RaiseOn returns is what the component receives.
 */
namespace AxDZACTXLib
{
    using System;
    using System.Windows.Forms;
    using System.Drawing.Design;
    
    
    /// <summary>
    /// Arguments for the extended rename callback: the same fields as the plain rename arguments
    /// plus lOrigSizeL and lOrigSizeH. All fields are public and writable so handlers can change
    /// them. The constructor only copies each parameter into the field of the same name.
    /// </summary>
    public class _dzactxEvents_ZipRenameCallbackEXEvent
    {
        public System.String itemName;
        public System.Int32 iDate;
        public System.Int32 iTime;
        public System.Int32 lAttrib;
        public System.String origItemName;
        public System.Int32 lOrigSizeL;
        public System.Int32 lOrigSizeH;
        /// <summary>
        /// Whatever value this holds after the handlers run is copied back into the component's rc
        /// ref parameter.
        /// </summary>
        public System.Int32 rc;
        
        public _dzactxEvents_ZipRenameCallbackEXEvent(System.String itemName, System.Int32 iDate, System.Int32 iTime, System.Int32 lAttrib, System.String origItemName, System.Int32 lOrigSizeL, System.Int32 lOrigSizeH, System.Int32 rc)
        {
            this.itemName = itemName;
            this.iDate = iDate;
            this.iTime = iTime;
            this.lAttrib = lAttrib;
            this.origItemName = origItemName;
            this.lOrigSizeL = lOrigSizeL;
            this.lOrigSizeH = lOrigSizeH;
            this.rc = rc;
        }
    }
    
    /// <summary>
    /// Matches the string-buffer memory callback arguments, except that lpMemBuf is a System.Array
    /// rather than a System.String.
    /// </summary>
    public class _dzactxEvents_ZipMemToMemCallback1Event
    {
        public System.Int32 lAction;
        /// <summary>
        /// Holds the same Array reference that was passed in, so element changes made by a handler
        /// act on that instance. Assigning a different array here replaces the buffer that is
        /// written back.
        /// </summary>
        public System.Array lpMemBuf;
        public System.Int32 pdwSize;
        public System.Int32 dwTotalReadL;
        public System.Int32 dwTotalReadH;
        public System.Int32 dwTotalWrittenL;
        public System.Int32 dwTotalWrittenH;
        public System.Int32 plRet;
        
        public _dzactxEvents_ZipMemToMemCallback1Event(System.Int32 lAction, System.Array lpMemBuf, System.Int32 pdwSize, System.Int32 dwTotalReadL, System.Int32 dwTotalReadH, System.Int32 dwTotalWrittenL, System.Int32 dwTotalWrittenH, System.Int32 plRet)
        {
            this.lAction = lAction;
            this.lpMemBuf = lpMemBuf;
            this.pdwSize = pdwSize;
            this.dwTotalReadL = dwTotalReadL;
            this.dwTotalReadH = dwTotalReadH;
            this.dwTotalWrittenL = dwTotalWrittenL;
            this.dwTotalWrittenH = dwTotalWrittenH;
            this.plRet = plRet;
        }
    }
    
    /// <summary>
    /// Memory callback arguments whose buffer is a string. Strings are immutable in .NET, so a
    /// handler can change the buffer only by assigning a new string to lpMemBuf.
    /// </summary>
    public class _dzactxEvents_ZipMemToMemCallbackEvent
    {
        public System.Int32 lAction;
        public System.String lpMemBuf;
        public System.Int32 pdwSize;
        public System.Int32 dwTotalReadL;
        public System.Int32 dwTotalReadH;
        public System.Int32 dwTotalWrittenL;
        public System.Int32 dwTotalWrittenH;
        public System.Int32 plRet;
        
        public _dzactxEvents_ZipMemToMemCallbackEvent(System.Int32 lAction, System.String lpMemBuf, System.Int32 pdwSize, System.Int32 dwTotalReadL, System.Int32 dwTotalReadH, System.Int32 dwTotalWrittenL, System.Int32 dwTotalWrittenH, System.Int32 plRet)
        {
            this.lAction = lAction;
            this.lpMemBuf = lpMemBuf;
            this.pdwSize = pdwSize;
            this.dwTotalReadL = dwTotalReadL;
            this.dwTotalReadH = dwTotalReadH;
            this.dwTotalWrittenL = dwTotalWrittenL;
            this.dwTotalWrittenH = dwTotalWrittenH;
            this.plRet = plRet;
        }
    }
    
    /// <summary>
    /// Plain rename callback arguments: item name, date, time, attribute, original name and rc,
    /// with no size fields.
    /// </summary>
    public class _dzactxEvents_ZipRenameCallbackEvent
    {
        public System.String itemName;
        public System.Int32 iDate;
        public System.Int32 iTime;
        public System.Int32 lAttrib;
        public System.String origItemName;
        public System.Int32 rc;
        
        public _dzactxEvents_ZipRenameCallbackEvent(System.String itemName, System.Int32 iDate, System.Int32 iTime, System.Int32 lAttrib, System.String origItemName, System.Int32 rc)
        {
            this.itemName = itemName;
            this.iDate = iDate;
            this.iTime = iTime;
            this.lAttrib = lAttrib;
            this.origItemName = origItemName;
            this.rc = rc;
        }
    }
    
    /// <summary>
    /// Message callback arguments: two integers, two strings, msgID, mbType and rc. Handlers may
    /// overwrite any of them, and all seven are copied back.
    /// </summary>
    public class _dzactxEvents_ZipMessageCallbackEvent
    {
        public System.Int32 msgID;
        public System.Int32 mbType;
        public System.Int32 p1;
        public System.Int32 p2;
        public System.String sz1;
        public System.String sz2;
        public System.Int32 rc;
        
        public _dzactxEvents_ZipMessageCallbackEvent(System.Int32 msgID, System.Int32 mbType, System.Int32 p1, System.Int32 p2, System.String sz1, System.String sz2, System.Int32 rc)
        {
            this.msgID = msgID;
            this.mbType = mbType;
            this.p1 = p1;
            this.p2 = p2;
            this.sz1 = sz1;
            this.sz2 = sz2;
            this.rc = rc;
        }
    }
    
    /// <summary>
    /// The minor and major status argument types have the same three fields. They are kept as
    /// separate types so that each event has its own delegate signature.
    /// </summary>
    public class _dzactxEvents_ZipMinorStatusEvent
    {
        public System.String itemName;
        public System.Int32 percent;
        /// <summary>
        /// Copied back to the component after the handlers run, so a handler's change to this value
        /// reaches the caller.
        /// </summary>
        public System.Int32 cancel;
        
        public _dzactxEvents_ZipMinorStatusEvent(System.String itemName, System.Int32 percent, System.Int32 cancel)
        {
            this.itemName = itemName;
            this.percent = percent;
            this.cancel = cancel;
        }
    }
    
    /// <summary>
    /// Same shape as the minor status arguments, but raised through RaiseOnZipMajorStatus.
    /// </summary>
    public class _dzactxEvents_ZipMajorStatusEvent
    {
        public System.String itemName;
        public System.Int32 percent;
        public System.Int32 cancel;
        
        public _dzactxEvents_ZipMajorStatusEvent(System.String itemName, System.Int32 percent, System.Int32 cancel)
        {
            this.itemName = itemName;
            this.percent = percent;
            this.cancel = cancel;
        }
    }
    
    /// <summary>
    /// Implements the component's event interface. Every member runs the same three steps in order:
    /// wrap the ref arguments in a new object, raise the event on the parent, then write each field
    /// back. Each call creates a fresh argument object, so no state carries over from one callback
    /// to the next.
    /// </summary>
    public class AxdzactxctrlEventMulticaster : DZACTXLib._dzactxEvents
    {
        
        /// <summary>
        /// Set once by the constructor and never checked for null. Every callback dereferences it,
        /// so a null parent throws NullReferenceException on the first event.
        /// </summary>
        private Axdzactxctrl parent;
        
        public AxdzactxctrlEventMulticaster(Axdzactxctrl parent)
        {
            this.parent = parent;
        }
        
        /// <summary>
        /// If a handler throws, the exception leaves this method before the write-back. The ref
        /// parameters then keep the values the component passed in.
        /// </summary>
        public virtual void ZipRenameCallbackEX(ref System.String itemName, ref System.Int32 iDate, ref System.Int32 iTime, ref System.Int32 lAttrib, ref System.String origItemName, ref System.Int32 lOrigSizeL, ref System.Int32 lOrigSizeH, ref System.Int32 rc)
        {
            _dzactxEvents_ZipRenameCallbackEXEvent __eha = new _dzactxEvents_ZipRenameCallbackEXEvent(itemName, iDate, iTime, lAttrib, origItemName, lOrigSizeL, lOrigSizeH, rc);

            parent.RaiseOnZipRenameCallbackEX(parent, __eha);
        // The copy-back must come after the raise call. If it ran earlier, changes made by
        // handlers would never reach the component. Fields that no handler touched are written
        // back with their original values.
        itemName = __eha.itemName;
        iDate = __eha.iDate;
        iTime = __eha.iTime;
        lAttrib = __eha.lAttrib;
        origItemName = __eha.origItemName;
        lOrigSizeL = __eha.lOrigSizeL;
        lOrigSizeH = __eha.lOrigSizeH;
        rc = __eha.rc;
        }
        
        /// <summary>
        /// Only the array reference is copied into and out of the argument object. If a handler
        /// leaves lpMemBuf alone, the same reference is returned in lpMemBuf.
        /// </summary>
        public virtual void ZipMemToMemCallback1(ref System.Int32 lAction, ref System.Array lpMemBuf, ref System.Int32 pdwSize, ref System.Int32 dwTotalReadL, ref System.Int32 dwTotalReadH, ref System.Int32 dwTotalWrittenL, ref System.Int32 dwTotalWrittenH, ref System.Int32 plRet)
        {
            _dzactxEvents_ZipMemToMemCallback1Event __eha = new _dzactxEvents_ZipMemToMemCallback1Event(lAction, lpMemBuf, pdwSize, dwTotalReadL, dwTotalReadH, dwTotalWrittenL, dwTotalWrittenH, plRet);

            parent.RaiseOnZipMemToMemCallback1(parent, __eha);
        lAction = __eha.lAction;
        lpMemBuf = __eha.lpMemBuf;
        pdwSize = __eha.pdwSize;
        dwTotalReadL = __eha.dwTotalReadL;
        dwTotalReadH = __eha.dwTotalReadH;
        dwTotalWrittenL = __eha.dwTotalWrittenL;
        dwTotalWrittenH = __eha.dwTotalWrittenH;
        plRet = __eha.plRet;
        }
        
        /// <summary>
        /// Works like the Array variant, but the string buffer can only be changed by assigning a
        /// new string.
        /// </summary>
        public virtual void ZipMemToMemCallback(ref System.Int32 lAction, ref System.String lpMemBuf, ref System.Int32 pdwSize, ref System.Int32 dwTotalReadL, ref System.Int32 dwTotalReadH, ref System.Int32 dwTotalWrittenL, ref System.Int32 dwTotalWrittenH, ref System.Int32 plRet)
        {
            _dzactxEvents_ZipMemToMemCallbackEvent __eha = new _dzactxEvents_ZipMemToMemCallbackEvent(lAction, lpMemBuf, pdwSize, dwTotalReadL, dwTotalReadH, dwTotalWrittenL, dwTotalWrittenH, plRet);

            parent.RaiseOnZipMemToMemCallback(parent, __eha);
        lAction = __eha.lAction;
        lpMemBuf = __eha.lpMemBuf;
        pdwSize = __eha.pdwSize;
        dwTotalReadL = __eha.dwTotalReadL;
        dwTotalReadH = __eha.dwTotalReadH;
        dwTotalWrittenL = __eha.dwTotalWrittenL;
        dwTotalWrittenH = __eha.dwTotalWrittenH;
        plRet = __eha.plRet;
        }
        
        /// <summary>
        /// Rename variant without lOrigSizeL and lOrigSizeH. Only the six fields of that type are
        /// round-tripped.
        /// </summary>
        public virtual void ZipRenameCallback(ref System.String itemName, ref System.Int32 iDate, ref System.Int32 iTime, ref System.Int32 lAttrib, ref System.String origItemName, ref System.Int32 rc)
        {
            _dzactxEvents_ZipRenameCallbackEvent __eha = new _dzactxEvents_ZipRenameCallbackEvent(itemName, iDate, iTime, lAttrib, origItemName, rc);

            parent.RaiseOnZipRenameCallback(parent, __eha);
        itemName = __eha.itemName;
        iDate = __eha.iDate;
        iTime = __eha.iTime;
        lAttrib = __eha.lAttrib;
        origItemName = __eha.origItemName;
        rc = __eha.rc;
        }
        
        /// <summary>
        /// All seven arguments, both strings included, are written back after
        /// RaiseOnZipMessageCallback returns.
        /// </summary>
        public virtual void ZipMessageCallback(ref System.Int32 msgID, ref System.Int32 mbType, ref System.Int32 p1, ref System.Int32 p2, ref System.String sz1, ref System.String sz2, ref System.Int32 rc)
        {
            _dzactxEvents_ZipMessageCallbackEvent __eha = new _dzactxEvents_ZipMessageCallbackEvent(msgID, mbType, p1, p2, sz1, sz2, rc);

            parent.RaiseOnZipMessageCallback(parent, __eha);
        msgID = __eha.msgID;
        mbType = __eha.mbType;
        p1 = __eha.p1;
        p2 = __eha.p2;
        sz1 = __eha.sz1;
        sz2 = __eha.sz2;
        rc = __eha.rc;
        }
        
        /// <summary>
        /// For example, if the component passes percent 40 and a handler sets percent to 50, the
        /// component's percent becomes 50 once this method returns.
        /// </summary>
        public virtual void ZipMinorStatus(ref System.String itemName, ref System.Int32 percent, ref System.Int32 cancel)
        {
            _dzactxEvents_ZipMinorStatusEvent __eha = new _dzactxEvents_ZipMinorStatusEvent(itemName, percent, cancel);

            parent.RaiseOnZipMinorStatus(parent, __eha);
        itemName = __eha.itemName;
        percent = __eha.percent;
        cancel = __eha.cancel;
        }
        
        /// <summary>
        /// Identical to the minor status path, except that it uses the major status argument type
        /// and RaiseOnZipMajorStatus.
        /// </summary>
        public virtual void ZipMajorStatus(ref System.String itemName, ref System.Int32 percent, ref System.Int32 cancel)
        {
            _dzactxEvents_ZipMajorStatusEvent __eha = new _dzactxEvents_ZipMajorStatusEvent(itemName, percent, cancel);

            parent.RaiseOnZipMajorStatus(parent, __eha);
        itemName = __eha.itemName;
        percent = __eha.percent;
        cancel = __eha.cancel;
        }
    }
    /// <summary>
    /// One delegate per event. Each receives the sender and the mutable argument object, and
    /// handlers report results by assigning its fields rather than by returning a value.
    /// </summary>
    public delegate void _dzactxEvents_ZipRenameCallbackEXEventHandler(object sender, _dzactxEvents_ZipRenameCallbackEXEvent e);
    public delegate void _dzactxEvents_ZipMemToMemCallback1EventHandler(object sender, _dzactxEvents_ZipMemToMemCallback1Event e);
    public delegate void _dzactxEvents_ZipMemToMemCallbackEventHandler(object sender, _dzactxEvents_ZipMemToMemCallbackEvent e);
    public delegate void _dzactxEvents_ZipRenameCallbackEventHandler(object sender, _dzactxEvents_ZipRenameCallbackEvent e);
    public delegate void _dzactxEvents_ZipMessageCallbackEventHandler(object sender, _dzactxEvents_ZipMessageCallbackEvent e);
    public delegate void _dzactxEvents_ZipMinorStatusEventHandler(object sender, _dzactxEvents_ZipMinorStatusEvent e);
    public delegate void _dzactxEvents_ZipMajorStatusEventHandler(object sender, _dzactxEvents_ZipMajorStatusEvent e);
}

// Stand-in for the rest of the zip ActiveX control's interop types (DZACTXLib): the event interface that
// _dzactxEvents_EventProvider implements and the handler delegates it and _dzactxEvents_SinkHelper use, which DZACTXLib does not hold.
using System;
using System.Runtime.InteropServices;

namespace DZACTXLib
{
    /// <summary>
    /// Declared as the add/remove methods the provider implements, one pair per event of _dzactxEvents.
    /// </summary>
    [ComEventInterface(typeof(_dzactxEvents), typeof(_dzactxEvents_EventProvider))]
    [ComVisible(false)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface _dzactxEvents_Event
    {
        /// <summary>
        /// Each event is declared here only as a plain add/remove method pair. An interface made by
        /// tlbimp also declares each one as an event, so in this stub AddHandler or event syntax on
        /// this interface finds no event.
        /// </summary>
        void add_ZipMajorStatus(_dzactxEvents_ZipMajorStatusEventHandler D);
        void remove_ZipMajorStatus(_dzactxEvents_ZipMajorStatusEventHandler D);
        void add_ZipMinorStatus(_dzactxEvents_ZipMinorStatusEventHandler D);
        void remove_ZipMinorStatus(_dzactxEvents_ZipMinorStatusEventHandler D);
        void add_ZipMessageCallback(_dzactxEvents_ZipMessageCallbackEventHandler D);
        void remove_ZipMessageCallback(_dzactxEvents_ZipMessageCallbackEventHandler D);
        void add_ZipRenameCallback(_dzactxEvents_ZipRenameCallbackEventHandler D);
        void remove_ZipRenameCallback(_dzactxEvents_ZipRenameCallbackEventHandler D);
        void add_ZipMemToMemCallback(_dzactxEvents_ZipMemToMemCallbackEventHandler D);
        void remove_ZipMemToMemCallback(_dzactxEvents_ZipMemToMemCallbackEventHandler D);
        void add_ZipMemToMemCallback1(_dzactxEvents_ZipMemToMemCallback1EventHandler D);
        void remove_ZipMemToMemCallback1(_dzactxEvents_ZipMemToMemCallback1EventHandler D);
        void add_ZipRenameCallbackEX(_dzactxEvents_ZipRenameCallbackEXEventHandler D);
        void remove_ZipRenameCallbackEX(_dzactxEvents_ZipRenameCallbackEXEventHandler D);
    }

    [ComVisible(false)]
    public delegate void _dzactxEvents_ZipMinorStatusEventHandler([In(), Out()] [MarshalAs(UnmanagedType.BStr)] ref string ItemName, [In(), Out()] ref int Percent, [In(), Out()] ref int Cancel);
    [ComVisible(false)]
    public delegate void _dzactxEvents_ZipMessageCallbackEventHandler([In(), Out()] ref int MsgID, [In(), Out()] ref int mbType, [In(), Out()] ref int p1, [In(), Out()] ref int p2, [In(), Out()] [MarshalAs(UnmanagedType.BStr)] ref string sz1, [In(), Out()] [MarshalAs(UnmanagedType.BStr)] ref string sz2, [In(), Out()] ref int rc);
    [ComVisible(false)]
    public delegate void _dzactxEvents_ZipRenameCallbackEventHandler([In(), Out()] [MarshalAs(UnmanagedType.BStr)] ref string ItemName, [In(), Out()] ref int iDate, [In(), Out()] ref int iTime, [In(), Out()] ref int lAttrib, [In(), Out()] [MarshalAs(UnmanagedType.BStr)] ref string OrigItemName, [In(), Out()] ref int rc);
    [ComVisible(false)]
    public delegate void _dzactxEvents_ZipMemToMemCallbackEventHandler([In(), Out()] ref int lAction, [In(), Out()] [MarshalAs(UnmanagedType.BStr)] ref string lpMemBuf, [In(), Out()] ref int pdwSize, [In(), Out()] ref int dwTotalReadL, [In(), Out()] ref int dwTotalReadH, [In(), Out()] ref int dwTotalWrittenL, [In(), Out()] ref int dwTotalWrittenH, [In(), Out()] ref int plRet);
    [ComVisible(false)]
    public delegate void _dzactxEvents_ZipMemToMemCallback1EventHandler([In(), Out()] ref int lAction, [In(), Out()] ref System.Array lpMemBuf, [In(), Out()] ref int pdwSize, [In(), Out()] ref int dwTotalReadL, [In(), Out()] ref int dwTotalReadH, [In(), Out()] ref int dwTotalWrittenL, [In(), Out()] ref int dwTotalWrittenH, [In(), Out()] ref int plRet);
    [ComVisible(false)]
    public delegate void _dzactxEvents_ZipRenameCallbackEXEventHandler([In(), Out()] [MarshalAs(UnmanagedType.BStr)] ref string ItemName, [In(), Out()] ref int iDate, [In(), Out()] ref int iTime, [In(), Out()] ref int lAttrib, [In(), Out()] [MarshalAs(UnmanagedType.BStr)] ref string OrigItemName, [In(), Out()] ref int lOrigSizeL, [In(), Out()] ref int lOrigSizeH, [In(), Out()] ref int rc);
}

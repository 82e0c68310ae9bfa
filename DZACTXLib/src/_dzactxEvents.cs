/*
 * Declares the dispatch-only events interface the component calls on each advised sink, and the
 * delegate type for its major status event. Every method is reached by its DispId and takes all
 * arguments [In, Out] by reference. Whatever a sink writes back therefore crosses to the component
 * when the call returns.
 */
using System;
using System.Runtime.InteropServices;

namespace DZACTXLib
{
    /// <summary>
    /// InterfaceIsIDispatch makes calls arrive through IDispatch.Invoke, so the DispIds 1 to 7, not
    /// the method order, decide which method a call reaches.
    /// </summary>
    [ComImport()]
    [Guid("07119BE3-876B-11D1-9400-00A0248F2EF0")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface _dzactxEvents
    {
        [PreserveSig()]
        [DispId(1)]
        void ZipMajorStatus([In(), Out()] [MarshalAs(UnmanagedType.BStr)] ref string ItemName, [In(), Out()] ref int Percent, [In(), Out()] ref int Cancel);
        [PreserveSig()]
        [DispId(2)]
        void ZipMinorStatus([In(), Out()] [MarshalAs(UnmanagedType.BStr)] ref string ItemName, [In(), Out()] ref int Percent, [In(), Out()] ref int Cancel);
        [PreserveSig()]
        [DispId(3)]
        void ZipMessageCallback([In(), Out()] ref int MsgID, [In(), Out()] ref int mbType, [In(), Out()] ref int p1, [In(), Out()] ref int p2, [In(), Out()] [MarshalAs(UnmanagedType.BStr)] ref string sz1, [In(), Out()] [MarshalAs(UnmanagedType.BStr)] ref string sz2, [In(), Out()] ref int rc);
        [PreserveSig()]
        [DispId(4)]
        void ZipRenameCallback([In(), Out()] [MarshalAs(UnmanagedType.BStr)] ref string ItemName, [In(), Out()] ref int iDate, [In(), Out()] ref int iTime, [In(), Out()] ref int lAttrib, [In(), Out()] [MarshalAs(UnmanagedType.BStr)] ref string OrigItemName, [In(), Out()] ref int rc);
        /// <summary>
        /// DispIds 5 and 6 share a layout except for the buffer: a BSTR here, and a SAFEARRAY as
        /// System.Array in DispId 6.
        /// </summary>
        [PreserveSig()]
        [DispId(5)]
        void ZipMemToMemCallback([In(), Out()] ref int lAction, [In(), Out()] [MarshalAs(UnmanagedType.BStr)] ref string lpMemBuf, [In(), Out()] ref int pdwSize, [In(), Out()] ref int dwTotalReadL, [In(), Out()] ref int dwTotalReadH, [In(), Out()] ref int dwTotalWrittenL, [In(), Out()] ref int dwTotalWrittenH, [In(), Out()] ref int plRet);
        [PreserveSig()]
        [DispId(6)]
        void ZipMemToMemCallback1([In(), Out()] ref int lAction, [In(), Out()] ref System.Array lpMemBuf, [In(), Out()] ref int pdwSize, [In(), Out()] ref int dwTotalReadL, [In(), Out()] ref int dwTotalReadH, [In(), Out()] ref int dwTotalWrittenL, [In(), Out()] ref int dwTotalWrittenH, [In(), Out()] ref int plRet);
        /// <summary>
        /// Extends DispId 4 with two more ints inserted before rc, which keeps rc last in both.
        /// </summary>
        [PreserveSig()]
        [DispId(7)]
        void ZipRenameCallbackEX([In(), Out()] [MarshalAs(UnmanagedType.BStr)] ref string ItemName, [In(), Out()] ref int iDate, [In(), Out()] ref int iTime, [In(), Out()] ref int lAttrib, [In(), Out()] [MarshalAs(UnmanagedType.BStr)] ref string OrigItemName, [In(), Out()] ref int lOrigSizeL, [In(), Out()] ref int lOrigSizeH, [In(), Out()] ref int rc);
    }

    /// <summary>
    /// The signature matches ZipMajorStatus exactly, so the sink can pass its refs straight
    /// through; ComVisible(false) keeps the delegate out of COM exports.
    /// </summary>
    [ComVisible(false)]
    public delegate void _dzactxEvents_ZipMajorStatusEventHandler([In(), Out()] [MarshalAs(UnmanagedType.BStr)] ref string ItemName, [In(), Out()] ref int Percent, [In(), Out()] ref int Cancel);
}

/*
 * Receives the zip component's outgoing event calls through the _dzactxEvents interface and
 * forwards each call to a managed delegate. The event provider creates one instance per subscribed
 * handler. It fills exactly one of the delegate fields, plus the cookie returned when it advised
 * the instance on the component's connection point. Because every advised instance receives every
 * event, each method forwards only when its own delegate is set and otherwise does nothing. All
 * arguments pass by reference, so values a handler writes go back to the component.
 */
using System;

namespace DZACTXLib
{
    /// <summary>
    /// ClassInterfaceType.None keeps COM from generating a class interface, so callers reach this
    /// object only through the _dzactxEvents interface it implements.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class _dzactxEvents_SinkHelper : _dzactxEvents
    {
        /// <summary>
        /// Handler for the extended rename event; like the other six delegate fields, it stays null
        /// on every helper except the one created to carry it.
        /// </summary>
        public _dzactxEvents_ZipRenameCallbackEXEventHandler m_ZipRenameCallbackEXDelegate = null;
        public _dzactxEvents_ZipMemToMemCallback1EventHandler m_ZipMemToMemCallback1Delegate = null;
        public _dzactxEvents_ZipMemToMemCallbackEventHandler m_ZipMemToMemCallbackDelegate = null;
        public _dzactxEvents_ZipRenameCallbackEventHandler m_ZipRenameCallbackDelegate = null;
        public _dzactxEvents_ZipMessageCallbackEventHandler m_ZipMessageCallbackDelegate = null;
        public _dzactxEvents_ZipMinorStatusEventHandler m_ZipMinorStatusDelegate = null;
        public _dzactxEvents_ZipMajorStatusEventHandler m_ZipMajorStatusDelegate = null;
        /// <summary>
        /// Cookie from IConnectionPoint.Advise for this instance; the provider hands it to Unadvise
        /// when the matching handler is removed, and Unadvise needs this exact value to detach this
        /// instance.
        /// </summary>
        public int m_dwCookie = 0;

        /// <summary>
        /// Internal, so only code in this assembly, such as the event provider, creates helpers.
        /// </summary>
        internal _dzactxEvents_SinkHelper()
        {
        }

        /// <summary>
        /// Forwards the extended rename event's eight arguments in the same order: the six of the
        /// plain rename event plus two more ints before the last one. With no handler, the values
        /// return to the component unchanged.
        /// </summary>
        public void ZipRenameCallbackEX([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string a, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int b, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int c, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int d, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string e, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int f, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int g, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int h)
        {
            if (m_ZipRenameCallbackEXDelegate != null)
            {
                m_ZipRenameCallbackEXDelegate(ref a, ref b, ref c, ref d, ref e, ref f, ref g, ref h);
                return;
            }
        }
        /// <summary>
        /// Forwards the array form of the memory-to-memory event; the array itself passes by
        /// reference, so a handler may hand back a different array.
        /// </summary>
        public void ZipMemToMemCallback1([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int a, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref System.Array b, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int c, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int d, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int e, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int f, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int g, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int h)
        {
            if (m_ZipMemToMemCallback1Delegate != null)
            {
                m_ZipMemToMemCallback1Delegate(ref a, ref b, ref c, ref d, ref e, ref f, ref g, ref h);
                return;
            }
        }
        /// <summary>
        /// Same shape as the array form, except the buffer crosses as a BSTR string, which a
        /// handler can replace by assigning a new string.
        /// </summary>
        public void ZipMemToMemCallback([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int a, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string b, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int c, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int d, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int e, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int f, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int g, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int h)
        {
            if (m_ZipMemToMemCallbackDelegate != null)
            {
                m_ZipMemToMemCallbackDelegate(ref a, ref b, ref c, ref d, ref e, ref f, ref g, ref h);
                return;
            }
        }
        /// <summary>
        /// Forwards the six-argument rename event; helpers made for the extended rename event leave
        /// this one unhandled, and the reverse holds too.
        /// </summary>
        public void ZipRenameCallback([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string a, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int b, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int c, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int d, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string e, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int f)
        {
            if (m_ZipRenameCallbackDelegate != null)
            {
                m_ZipRenameCallbackDelegate(ref a, ref b, ref c, ref d, ref e, ref f);
                return;
            }
        }
        /// <summary>
        /// Forwards the message event, whose seven arguments are four ints, two BSTR strings and a
        /// final int, in that order.
        /// </summary>
        public void ZipMessageCallback([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int a, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int b, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int c, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int d, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string e, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string f, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int g)
        {
            if (m_ZipMessageCallbackDelegate != null)
            {
                m_ZipMessageCallbackDelegate(ref a, ref b, ref c, ref d, ref e, ref f, ref g);
                return;
            }
        }
        /// <summary>
        /// Minor and major status share one signature, a BSTR and two ints, but each goes to its
        /// own delegate type and field.
        /// </summary>
        public void ZipMinorStatus([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string a, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int b, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int c)
        {
            if (m_ZipMinorStatusDelegate != null)
            {
                m_ZipMinorStatusDelegate(ref a, ref b, ref c);
                return;
            }
        }
        /// <summary>
        /// Forwards the major status event; a helper advised for any other event ignores it, so
        /// exactly one helper per registered major status handler responds.
        /// </summary>
        public void ZipMajorStatus([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string a, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int b, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int c)
        {
            if (m_ZipMajorStatusDelegate != null)
            {
                m_ZipMajorStatusDelegate(ref a, ref b, ref c);
                return;
            }
        }
    }
}

/*
 * Turns managed event subscriptions into connection-point advisories on the zip component. The
 * constructor keeps the component's connection point container. The first add for any event looks
 * up the connection point and creates the helper list, and every add advises a new
 * _dzactxEvents_SinkHelper that carries only the given delegate and its cookie. Each remove finds
 * the first helper holding an equal delegate and unadvises it. When that was the last helper of
 * any kind, it releases the connection point so the next add starts over. All adds and removes
 * lock the provider instance, which serializes them.
 */
using System;
using System.Runtime.InteropServices;
using System.Collections;

namespace DZACTXLib
{
    internal sealed partial class _dzactxEvents_EventProvider : _dzactxEvents_Event, IDisposable
    {
        /// <summary>
        /// Set once by the constructor and read only by Init to look up the connection point.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// One list shared by all seven event kinds, so its count covers every live subscription;
        /// it is null before the first add and after the last remove.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null means not connected; the add methods test it to decide whether Init must run first.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Looks up the connection point and starts an empty helper list; it replaces any existing
        /// list, so it is called only while m_ConnectionPoint is null.
        /// </summary>
        private void Init()
        {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint tmp = null;
            // Interface ID handed to FindConnectionPoint to select which outgoing interface the
            // helpers will be advised on.
            Guid g = new Guid(new byte[] {
                0xe3,
                0x9b,
                0x11,
                0x7,
                0x6b,
                0x87,
                0xd1,
                0x11,
                0x94,
                0,
                0,
                0xa0,
                0x24,
                0x8f,
                0x2e,
                0xf0});

            // A failing HRESULT here surfaces as an exception, leaving m_ConnectionPoint null and
            // no list created.
            m_ConnectionPointContainer.FindConnectionPoint(ref g, out tmp);
            m_ConnectionPoint = (System.Runtime.InteropServices.ComTypes.IConnectionPoint)tmp;
            m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// Subscribes an extended rename handler: connects on first use, advises a fresh helper,
        /// then records the cookie and delegate on it and keeps it in the list so it can be found
        /// for removal.
        /// </summary>
        public void add_ZipRenameCallbackEX(_dzactxEvents_ZipRenameCallbackEXEventHandler D)
        {
            lock (this)
            {
                // Lazy connection: after the last handler of any kind is removed this is null
                // again, so Init reruns here.
                if (m_ConnectionPoint == null)
                    Init();

                _dzactxEvents_SinkHelper tmp = new _dzactxEvents_SinkHelper();
                int cookie = 0;

                // The helper is advised before its delegate is set, so an event that arrives in
                // between reaches a helper whose null delegate makes it a no-op.
                m_ConnectionPoint.Advise(tmp, out cookie);
                tmp.m_dwCookie = cookie;
                tmp.m_ZipRenameCallbackEXDelegate = D;
                m_aEventSinkHelpers.Add(tmp);
            }
        }

        /// <summary>
        /// Unsubscribes by delegate equality rather than by cookie, removing only the first
        /// matching helper; a handler added twice must be removed twice, and an unmatched delegate
        /// changes nothing.
        /// </summary>
        public void remove_ZipRenameCallbackEX(_dzactxEvents_ZipRenameCallbackEXEventHandler D)
        {
            lock (this)
            {
                // Count is taken before removal and spans all event kinds; with two helpers of any
                // kinds, removing one sees 2 and keeps the connection, and removing the second
                // sees 1 and releases it.
                int nCount = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int index = 0; index < nCount; index++)
                {
                    _dzactxEvents_SinkHelper tmp1 = (_dzactxEvents_SinkHelper)m_aEventSinkHelpers[index];
                    // Delegate.Equals matches on the same target and method, so a newly created
                    // delegate over the same method and object still finds the helper.
                    if (tmp1.m_ZipRenameCallbackEXDelegate != null && tmp1.m_ZipRenameCallbackEXDelegate.Equals(D))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        // Unadvise uses the cookie saved at subscription time to stop the
                        // component calling this helper.
                        m_ConnectionPoint.Unadvise(tmp1.m_dwCookie);
                        // nCount <= 1 means the list held only this helper, so no subscription
                        // remains.
                        if (nCount <= 1)
                        {
                            // Releasing the connection point and clearing both fields returns the
                            // provider to its unconnected state, so the next add goes through
                            // Init.
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        // Stops at the first match; nCount is stale after RemoveAt, so continuing
                        // would index past the shortened list.
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Same subscribe steps, storing the delegate in the array-form memory-to-memory field.
        /// </summary>
        public void add_ZipMemToMemCallback1(_dzactxEvents_ZipMemToMemCallback1EventHandler D)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                    Init();

                _dzactxEvents_SinkHelper tmp = new _dzactxEvents_SinkHelper();
                int cookie = 0;

                m_ConnectionPoint.Advise(tmp, out cookie);
                tmp.m_dwCookie = cookie;
                tmp.m_ZipMemToMemCallback1Delegate = D;
                m_aEventSinkHelpers.Add(tmp);
            }
        }

        /// <summary>
        /// Matches only helpers whose array-form memory field is set; helpers for other event kinds
        /// have it null and are skipped.
        /// </summary>
        public void remove_ZipMemToMemCallback1(_dzactxEvents_ZipMemToMemCallback1EventHandler D)
        {
            lock (this)
            {
                int nCount = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int index = 0; index < nCount; index++)
                {
                    _dzactxEvents_SinkHelper tmp1 = (_dzactxEvents_SinkHelper)m_aEventSinkHelpers[index];
                    if (tmp1.m_ZipMemToMemCallback1Delegate != null && tmp1.m_ZipMemToMemCallback1Delegate.Equals(D))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(tmp1.m_dwCookie);
                        if (nCount <= 1)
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

        /// <summary>
        /// Subscribe for the string-buffer memory-to-memory event.
        /// </summary>
        public void add_ZipMemToMemCallback(_dzactxEvents_ZipMemToMemCallbackEventHandler D)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                    Init();

                _dzactxEvents_SinkHelper tmp = new _dzactxEvents_SinkHelper();
                int cookie = 0;

                m_ConnectionPoint.Advise(tmp, out cookie);
                tmp.m_dwCookie = cookie;
                tmp.m_ZipMemToMemCallbackDelegate = D;
                m_aEventSinkHelpers.Add(tmp);
            }
        }

        /// <summary>
        /// Removal keyed on the string-buffer memory field; the last removal of any kind releases
        /// the connection point.
        /// </summary>
        public void remove_ZipMemToMemCallback(_dzactxEvents_ZipMemToMemCallbackEventHandler D)
        {
            lock (this)
            {
                int nCount = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int index = 0; index < nCount; index++)
                {
                    _dzactxEvents_SinkHelper tmp1 = (_dzactxEvents_SinkHelper)m_aEventSinkHelpers[index];
                    if (tmp1.m_ZipMemToMemCallbackDelegate != null && tmp1.m_ZipMemToMemCallbackDelegate.Equals(D))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(tmp1.m_dwCookie);
                        if (nCount <= 1)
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

        /// <summary>
        /// Subscribe for the six-argument rename event; its helpers stay separate from extended
        /// rename helpers.
        /// </summary>
        public void add_ZipRenameCallback(_dzactxEvents_ZipRenameCallbackEventHandler D)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                    Init();

                _dzactxEvents_SinkHelper tmp = new _dzactxEvents_SinkHelper();
                int cookie = 0;

                m_ConnectionPoint.Advise(tmp, out cookie);
                tmp.m_dwCookie = cookie;
                tmp.m_ZipRenameCallbackDelegate = D;
                m_aEventSinkHelpers.Add(tmp);
            }
        }

        /// <summary>
        /// Removal for the six-argument rename field, with the same first-match and last-helper
        /// release rules.
        /// </summary>
        public void remove_ZipRenameCallback(_dzactxEvents_ZipRenameCallbackEventHandler D)
        {
            lock (this)
            {
                int nCount = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int index = 0; index < nCount; index++)
                {
                    _dzactxEvents_SinkHelper tmp1 = (_dzactxEvents_SinkHelper)m_aEventSinkHelpers[index];
                    if (tmp1.m_ZipRenameCallbackDelegate != null && tmp1.m_ZipRenameCallbackDelegate.Equals(D))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(tmp1.m_dwCookie);
                        if (nCount <= 1)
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

        /// <summary>
        /// Subscribe for the message event.
        /// </summary>
        public void add_ZipMessageCallback(_dzactxEvents_ZipMessageCallbackEventHandler D)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                    Init();

                _dzactxEvents_SinkHelper tmp = new _dzactxEvents_SinkHelper();
                int cookie = 0;

                m_ConnectionPoint.Advise(tmp, out cookie);
                tmp.m_dwCookie = cookie;
                tmp.m_ZipMessageCallbackDelegate = D;
                m_aEventSinkHelpers.Add(tmp);
            }
        }

        /// <summary>
        /// Removal for the message field.
        /// </summary>
        public void remove_ZipMessageCallback(_dzactxEvents_ZipMessageCallbackEventHandler D)
        {
            lock (this)
            {
                int nCount = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int index = 0; index < nCount; index++)
                {
                    _dzactxEvents_SinkHelper tmp1 = (_dzactxEvents_SinkHelper)m_aEventSinkHelpers[index];
                    if (tmp1.m_ZipMessageCallbackDelegate != null && tmp1.m_ZipMessageCallbackDelegate.Equals(D))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(tmp1.m_dwCookie);
                        if (nCount <= 1)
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

        /// <summary>
        /// Subscribe for the minor status event.
        /// </summary>
        public void add_ZipMinorStatus(_dzactxEvents_ZipMinorStatusEventHandler D)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                    Init();

                _dzactxEvents_SinkHelper tmp = new _dzactxEvents_SinkHelper();
                int cookie = 0;

                m_ConnectionPoint.Advise(tmp, out cookie);
                tmp.m_dwCookie = cookie;
                tmp.m_ZipMinorStatusDelegate = D;
                m_aEventSinkHelpers.Add(tmp);
            }
        }

        /// <summary>
        /// Removal for the minor status field.
        /// </summary>
        public void remove_ZipMinorStatus(_dzactxEvents_ZipMinorStatusEventHandler D)
        {
            lock (this)
            {
                int nCount = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int index = 0; index < nCount; index++)
                {
                    _dzactxEvents_SinkHelper tmp1 = (_dzactxEvents_SinkHelper)m_aEventSinkHelpers[index];
                    if (tmp1.m_ZipMinorStatusDelegate != null && tmp1.m_ZipMinorStatusDelegate.Equals(D))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(tmp1.m_dwCookie);
                        if (nCount <= 1)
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

        /// <summary>
        /// Subscribe for the major status event.
        /// </summary>
        public void add_ZipMajorStatus(_dzactxEvents_ZipMajorStatusEventHandler D)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                    Init();

                _dzactxEvents_SinkHelper tmp = new _dzactxEvents_SinkHelper();
                int cookie = 0;

                m_ConnectionPoint.Advise(tmp, out cookie);
                tmp.m_dwCookie = cookie;
                tmp.m_ZipMajorStatusDelegate = D;
                m_aEventSinkHelpers.Add(tmp);
            }
        }

        /// <summary>
        /// Removal for the major status field; like the others, it ends the connection when nCount
        /// was 1.
        /// </summary>
        public void remove_ZipMajorStatus(_dzactxEvents_ZipMajorStatusEventHandler D)
        {
            lock (this)
            {
                int nCount = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int index = 0; index < nCount; index++)
                {
                    _dzactxEvents_SinkHelper tmp1 = (_dzactxEvents_SinkHelper)m_aEventSinkHelpers[index];
                    if (tmp1.m_ZipMajorStatusDelegate != null && tmp1.m_ZipMajorStatusDelegate.Equals(D))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(tmp1.m_dwCookie);
                        if (nCount <= 1)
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

        /// <summary>
        /// Casts the passed object to IConnectionPointContainer at once, so an object without that
        /// interface fails here with InvalidCastException rather than on the first add; no
        /// connection is made until a handler is added.
        /// </summary>
        public _dzactxEvents_EventProvider(object a)
        {
            m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)a;
        }

        /// <summary>
        /// Calls GC.SuppressFinalize, so the runtime does not finalize this object.
        /// </summary>
        public void Dispose()
        {
            GC.SuppressFinalize(this);
        }
    }
}

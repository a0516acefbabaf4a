using System;
using System.Collections;
using System.Runtime.InteropServices;

namespace ZentaTix
{
    internal sealed partial class _DMapXEvents_EventProvider : _DMapXEvents_Event, IDisposable
    {

        #region IDisposable Members

        /// <summary>
        /// Runs the finalizer's cleanup at once instead of waiting for the garbage collector.
        /// </summary>
        public void Dispose()
        {
            this.Cleanup();
            // The cleanup has already run, so this stops the garbage collector from running the
            // finalizer a second time.
            GC.SuppressFinalize(this);
        }
        #endregion

        #region Data Members
        /// <summary>
        /// Held from construction. The connection point is looked up from it only when the first
        /// handler is added.
        /// </summary>
        private UCOMIConnectionPointContainer      m_ConnectionPointContainer;
        /// <summary>
        /// Holds one sink helper per added handler, each with its own Advise cookie. It is null
        /// until the first add and again after the last matching remove, so it is only usable while
        /// m_ConnectionPoint is non-null.
        /// </summary>
        private ArrayList          m_aEventSinkHelpers;
        /// <summary>
        /// Null means there is no live subscription. Every add checks this and calls Init, so the
        /// pair is rebuilt after the last handler has been removed.
        /// </summary>
        private UCOMIConnectionPoint               m_ConnectionPoint;
        #endregion

        #region Constructor
        /// <summary>
        /// Only stores the container. Nothing is subscribed until a handler is added. The cast
        /// throws InvalidCastException if the object does not expose the connection point container
        /// interface.
        /// </summary>
        public _DMapXEvents_EventProvider(object container)
        {
            m_ConnectionPointContainer = (UCOMIConnectionPointContainer)container;
        }
        #endregion

        #region Connection Point Initialization
        //
        // Initialize a connection point. Ask the container for the ConnectionPoint corresponding to
        // the default communications interface that this class supports. Get a reference to that 
        // ConnectionPoint and create an ArrayList to store sinks.
        //
        private void Init()
        {
            UCOMIConnectionPoint pConnectionPoint = null;
            // The 16 bytes are in the Guid(byte[]) layout. FindConnectionPoint matches the
            // interface ID exactly, so changing any byte makes the lookup fail.
            Guid eventsInterfaceId = new System.Guid(new byte[] {0x7F,0xCF,0xE2,0xA2,0xA6,0x61,0xD3,0x11,0xAA,0xE2,0x00,0xA0,0xC9,0xB4,0x65,0xC8});
            // If this throws, m_ConnectionPoint stays null, so the next add runs Init again from
            // the start.
            m_ConnectionPointContainer.FindConnectionPoint(ref eventsInterfaceId, out pConnectionPoint);
            m_ConnectionPoint = pConnectionPoint;
            // A fresh list is made each time. Init only runs when m_ConnectionPoint is null, and
            // the release path nulls the old list together with it.
            m_aEventSinkHelpers = new ArrayList();
        }
        #endregion

        /// <summary>
        /// Each add makes its own sink helper and its own Advise call, so the component calls back
        /// once per registered handler. Only the one delegate for this event is set on the helper.
        /// Adding the same handler twice makes two subscriptions, and it runs twice per event.
        /// </summary>
        public void add_MapMouseMoveEx(_DMapXEvents_MapMouseMoveExEventHandler handler)
        {
            // All add and remove methods share one connection point and one helper list. The null
            // check and Init must happen under this lock so that two first adds do not each create
            // a connection point.
            lock(this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                // We create the SinkHelper with the current delegate
                _DMapXEvents_SinkHelper helper = new _DMapXEvents_SinkHelper();
                int cookie = 0;
                // Advise comes before the helper is put in the list. If it throws, nothing is
                // recorded and there is no cookie to undo.
                m_ConnectionPoint.Advise(helper, out cookie);
                // The cookie is the only handle remove has for undoing exactly this subscription
                // with Unadvise.
                helper.m_dwCookie = cookie;
                helper.m_MapMouseMoveExDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Removes only the first helper whose delegate equals handler under delegate equality
        /// (same target and method). A handler added twice needs two removes. An unknown handler
        /// leaves the list and the connection point unchanged.
        /// </summary>
        public void remove_MapMouseMoveEx(_DMapXEvents_MapMouseMoveExEventHandler handler)
        {
            lock(this)
            {
                // put things in local variables for MT safety
                int localSize = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                // localSize is read before the loop. It stays valid because the loop breaks right
                // after RemoveAt, so the shifted indexes are never read.
                for (int index = 0; index < localSize; index++)
                {
                    _DMapXEvents_SinkHelper helper = (_DMapXEvents_SinkHelper)m_aEventSinkHelpers[index];
                    // Helpers added for other events never had this field set, so the null check
                    // skips them.
                    if (helper.m_MapMouseMoveExDelegate != null &&
                        helper.m_MapMouseMoveExDelegate.Equals(handler))
                    {
                        // remove the helper from the list and tell the connection
                        // point that we are no longer interested
                        m_aEventSinkHelpers.RemoveAt(index);
                        // The cookie is taken from the helper, which is still referenced locally
                        // after RemoveAt.
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        // If there are no more interested clients, release the connection
                        // point. We'll setup it up again on the next caller's request for an
                        // event.
                        if (localSize == 1)
                        {
                            // localSize counts helpers for every event, not just this one. This
                            // branch runs only when the last handler of any kind goes, so handlers
                            // on other events keep the connection point alive.
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            // Both fields are nulled together so the next add sees
                            // m_ConnectionPoint == null and Init builds a new connection point and
                            // list.
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        // we've found our man so bail out
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme as add_MapMouseMoveEx: one Advise and one helper per call, with only
        /// m_ContextMenuClickDelegate set on it.
        /// </summary>
        public void add_ContextMenuClick(_DMapXEvents_ContextMenuClickEventHandler handler)
        {
            lock(this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                // We create the SinkHelper with the current delegate
                _DMapXEvents_SinkHelper helper = new _DMapXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_ContextMenuClickDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Unadvises the first helper whose m_ContextMenuClickDelegate equals handler. The
        /// connection point is released only if that helper was the last one for any event.
        /// </summary>
        public void remove_ContextMenuClick(_DMapXEvents_ContextMenuClickEventHandler handler)
        {
            lock(this)
            {
                // put things in local variables for MT safety
                int localSize = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int index = 0; index < localSize; index++)
                {
                    _DMapXEvents_SinkHelper helper = (_DMapXEvents_SinkHelper)m_aEventSinkHelpers[index];
                    if (helper.m_ContextMenuClickDelegate != null &&
                        helper.m_ContextMenuClickDelegate.Equals(handler))
                    {
                        // remove the helper from the list and tell the connection
                        // point that we are no longer interested
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        // If there are no more interested clients, release the connection
                        // point. We'll setup it up again on the next caller's request for an
                        // event.
                        if (localSize == 1)
                        {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        // we've found our man so bail out
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// One Advise per call. The new helper carries only m_KeyUpDelegate, so duplicate adds give
        /// duplicate calls.
        /// </summary>
        public void add_KeyUp(_DMapXEvents_KeyUpEventHandler handler)
        {
            lock(this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                // We create the SinkHelper with the current delegate
                _DMapXEvents_SinkHelper helper = new _DMapXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_KeyUpDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Matches on m_KeyUpDelegate and removes a single helper. Shared state is released only
        /// when the list held nothing else.
        /// </summary>
        public void remove_KeyUp(_DMapXEvents_KeyUpEventHandler handler)
        {
            lock(this)
            {
                // put things in local variables for MT safety
                int localSize = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int index = 0; index < localSize; index++)
                {
                    _DMapXEvents_SinkHelper helper = (_DMapXEvents_SinkHelper)m_aEventSinkHelpers[index];
                    if (helper.m_KeyUpDelegate != null &&
                        helper.m_KeyUpDelegate.Equals(handler))
                    {
                        // remove the helper from the list and tell the connection
                        // point that we are no longer interested
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        // If there are no more interested clients, release the connection
                        // point. We'll setup it up again on the next caller's request for an
                        // event.
                        if (localSize == 1)
                        {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        // we've found our man so bail out
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// One Advise per call. The helper answers only through m_KeyDownDelegate.
        /// </summary>
        public void add_KeyDown(_DMapXEvents_KeyDownEventHandler handler)
        {
            lock(this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                // We create the SinkHelper with the current delegate
                _DMapXEvents_SinkHelper helper = new _DMapXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_KeyDownDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Removes one matching m_KeyDownDelegate helper. Release happens only when it was the sole
        /// helper across all events.
        /// </summary>
        public void remove_KeyDown(_DMapXEvents_KeyDownEventHandler handler)
        {
            lock(this)
            {
                // put things in local variables for MT safety
                int localSize = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int index = 0; index < localSize; index++)
                {
                    _DMapXEvents_SinkHelper helper = (_DMapXEvents_SinkHelper)m_aEventSinkHelpers[index];
                    if (helper.m_KeyDownDelegate != null &&
                        helper.m_KeyDownDelegate.Equals(handler))
                    {
                        // remove the helper from the list and tell the connection
                        // point that we are no longer interested
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        // If there are no more interested clients, release the connection
                        // point. We'll setup it up again on the next caller's request for an
                        // event.
                        if (localSize == 1)
                        {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        // we've found our man so bail out
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Registers one subscription per call, with m_MapUpdateDelegate as the only delegate set.
        /// </summary>
        public void add_MapUpdate(_DMapXEvents_MapUpdateEventHandler handler)
        {
            lock(this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                // We create the SinkHelper with the current delegate
                _DMapXEvents_SinkHelper helper = new _DMapXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_MapUpdateDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// First match on m_MapUpdateDelegate is unadvised. Other events' helpers keep the
        /// connection point open.
        /// </summary>
        public void remove_MapUpdate(_DMapXEvents_MapUpdateEventHandler handler)
        {
            lock(this)
            {
                // put things in local variables for MT safety
                int localSize = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int index = 0; index < localSize; index++)
                {
                    _DMapXEvents_SinkHelper helper = (_DMapXEvents_SinkHelper)m_aEventSinkHelpers[index];
                    if (helper.m_MapUpdateDelegate != null &&
                        helper.m_MapUpdateDelegate.Equals(handler))
                    {
                        // remove the helper from the list and tell the connection
                        // point that we are no longer interested
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        // If there are no more interested clients, release the connection
                        // point. We'll setup it up again on the next caller's request for an
                        // event.
                        if (localSize == 1)
                        {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        // we've found our man so bail out
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// A separate Advise cookie for each handler added; only m_CustomObjOutClickDelegate is
        /// set.
        /// </summary>
        public void add_CustomObjOutClick(_DMapXEvents_CustomObjOutClickEventHandler handler)
        {
            lock(this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                // We create the SinkHelper with the current delegate
                _DMapXEvents_SinkHelper helper = new _DMapXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_CustomObjOutClickDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Removes one helper per call for m_CustomObjOutClickDelegate. The connection point is
        /// released only when the list is emptied.
        /// </summary>
        public void remove_CustomObjOutClick(_DMapXEvents_CustomObjOutClickEventHandler handler)
        {
            lock(this)
            {
                // put things in local variables for MT safety
                int localSize = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int index = 0; index < localSize; index++)
                {
                    _DMapXEvents_SinkHelper helper = (_DMapXEvents_SinkHelper)m_aEventSinkHelpers[index];
                    if (helper.m_CustomObjOutClickDelegate != null &&
                        helper.m_CustomObjOutClickDelegate.Equals(handler))
                    {
                        // remove the helper from the list and tell the connection
                        // point that we are no longer interested
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        // If there are no more interested clients, release the connection
                        // point. We'll setup it up again on the next caller's request for an
                        // event.
                        if (localSize == 1)
                        {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        // we've found our man so bail out
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// One Advise and one helper per add, carrying m_MapMoveDelegate.
        /// </summary>
        public void add_MapMove(_DMapXEvents_MapMoveEventHandler handler)
        {
            lock(this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                // We create the SinkHelper with the current delegate
                _DMapXEvents_SinkHelper helper = new _DMapXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_MapMoveDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Unadvises the first helper whose m_MapMoveDelegate equals handler. Duplicates need one
        /// remove each.
        /// </summary>
        public void remove_MapMove(_DMapXEvents_MapMoveEventHandler handler)
        {
            lock(this)
            {
                // put things in local variables for MT safety
                int localSize = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int index = 0; index < localSize; index++)
                {
                    _DMapXEvents_SinkHelper helper = (_DMapXEvents_SinkHelper)m_aEventSinkHelpers[index];
                    if (helper.m_MapMoveDelegate != null &&
                        helper.m_MapMoveDelegate.Equals(handler))
                    {
                        // remove the helper from the list and tell the connection
                        // point that we are no longer interested
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        // If there are no more interested clients, release the connection
                        // point. We'll setup it up again on the next caller's request for an
                        // event.
                        if (localSize == 1)
                        {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        // we've found our man so bail out
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Each add is its own subscription, set up with m_CustomObjMouseClickDelegate only.
        /// </summary>
        public void add_CustomObjMouseClick(_DMapXEvents_CustomObjMouseClickEventHandler handler)
        {
            lock(this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                // We create the SinkHelper with the current delegate
                _DMapXEvents_SinkHelper helper = new _DMapXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_CustomObjMouseClickDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Matches m_CustomObjMouseClickDelegate. The shared connection point goes only with the
        /// last helper of any event.
        /// </summary>
        public void remove_CustomObjMouseClick(_DMapXEvents_CustomObjMouseClickEventHandler handler)
        {
            lock(this)
            {
                // put things in local variables for MT safety
                int localSize = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int index = 0; index < localSize; index++)
                {
                    _DMapXEvents_SinkHelper helper = (_DMapXEvents_SinkHelper)m_aEventSinkHelpers[index];
                    if (helper.m_CustomObjMouseClickDelegate != null &&
                        helper.m_CustomObjMouseClickDelegate.Equals(handler))
                    {
                        // remove the helper from the list and tell the connection
                        // point that we are no longer interested
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        // If there are no more interested clients, release the connection
                        // point. We'll setup it up again on the next caller's request for an
                        // event.
                        if (localSize == 1)
                        {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        // we've found our man so bail out
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// One Advise per handler; only m_CustomObjMouseHitDelegate is filled in.
        /// </summary>
        public void add_CustomObjMouseHit(_DMapXEvents_CustomObjMouseHitEventHandler handler)
        {
            lock(this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                // We create the SinkHelper with the current delegate
                _DMapXEvents_SinkHelper helper = new _DMapXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_CustomObjMouseHitDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Removes the first helper matching m_CustomObjMouseHitDelegate. Handlers not found are
        /// ignored.
        /// </summary>
        public void remove_CustomObjMouseHit(_DMapXEvents_CustomObjMouseHitEventHandler handler)
        {
            lock(this)
            {
                // put things in local variables for MT safety
                int localSize = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int index = 0; index < localSize; index++)
                {
                    _DMapXEvents_SinkHelper helper = (_DMapXEvents_SinkHelper)m_aEventSinkHelpers[index];
                    if (helper.m_CustomObjMouseHitDelegate != null &&
                        helper.m_CustomObjMouseHitDelegate.Equals(handler))
                    {
                        // remove the helper from the list and tell the connection
                        // point that we are no longer interested
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        // If there are no more interested clients, release the connection
                        // point. We'll setup it up again on the next caller's request for an
                        // event.
                        if (localSize == 1)
                        {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        // we've found our man so bail out
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// One subscription per call; the helper holds m_MapZoomRateChangeDelegate.
        /// </summary>
        public void add_MapZoomRateChange(_DMapXEvents_MapZoomRateChangeEventHandler handler)
        {
            lock(this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                // We create the SinkHelper with the current delegate
                _DMapXEvents_SinkHelper helper = new _DMapXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_MapZoomRateChangeDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// First match on m_MapZoomRateChangeDelegate is unadvised. Release only happens when no
        /// other helper remains.
        /// </summary>
        public void remove_MapZoomRateChange(_DMapXEvents_MapZoomRateChangeEventHandler handler)
        {
            lock(this)
            {
                // put things in local variables for MT safety
                int localSize = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int index = 0; index < localSize; index++)
                {
                    _DMapXEvents_SinkHelper helper = (_DMapXEvents_SinkHelper)m_aEventSinkHelpers[index];
                    if (helper.m_MapZoomRateChangeDelegate != null &&
                        helper.m_MapZoomRateChangeDelegate.Equals(handler))
                    {
                        // remove the helper from the list and tell the connection
                        // point that we are no longer interested
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        // If there are no more interested clients, release the connection
                        // point. We'll setup it up again on the next caller's request for an
                        // event.
                        if (localSize == 1)
                        {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        // we've found our man so bail out
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Separate Advise per handler; only m_MapTypeChangeDelegate is set.
        /// </summary>
        public void add_MapTypeChange(_DMapXEvents_MapTypeChangeEventHandler handler)
        {
            lock(this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                // We create the SinkHelper with the current delegate
                _DMapXEvents_SinkHelper helper = new _DMapXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_MapTypeChangeDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Removes a single m_MapTypeChangeDelegate helper. The connection point survives while
        /// other events have handlers.
        /// </summary>
        public void remove_MapTypeChange(_DMapXEvents_MapTypeChangeEventHandler handler)
        {
            lock(this)
            {
                // put things in local variables for MT safety
                int localSize = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int index = 0; index < localSize; index++)
                {
                    _DMapXEvents_SinkHelper helper = (_DMapXEvents_SinkHelper)m_aEventSinkHelpers[index];
                    if (helper.m_MapTypeChangeDelegate != null &&
                        helper.m_MapTypeChangeDelegate.Equals(handler))
                    {
                        // remove the helper from the list and tell the connection
                        // point that we are no longer interested
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        // If there are no more interested clients, release the connection
                        // point. We'll setup it up again on the next caller's request for an
                        // event.
                        if (localSize == 1)
                        {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        // we've found our man so bail out
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// One Advise per add, carrying m_MapLButtonDblClkDelegate.
        /// </summary>
        public void add_MapLButtonDblClk(_DMapXEvents_MapLButtonDblClkEventHandler handler)
        {
            lock(this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                // We create the SinkHelper with the current delegate
                _DMapXEvents_SinkHelper helper = new _DMapXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_MapLButtonDblClkDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Unadvises the first helper matching m_MapLButtonDblClkDelegate. Duplicate adds need
        /// matching removes.
        /// </summary>
        public void remove_MapLButtonDblClk(_DMapXEvents_MapLButtonDblClkEventHandler handler)
        {
            lock(this)
            {
                // put things in local variables for MT safety
                int localSize = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int index = 0; index < localSize; index++)
                {
                    _DMapXEvents_SinkHelper helper = (_DMapXEvents_SinkHelper)m_aEventSinkHelpers[index];
                    if (helper.m_MapLButtonDblClkDelegate != null &&
                        helper.m_MapLButtonDblClkDelegate.Equals(handler))
                    {
                        // remove the helper from the list and tell the connection
                        // point that we are no longer interested
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        // If there are no more interested clients, release the connection
                        // point. We'll setup it up again on the next caller's request for an
                        // event.
                        if (localSize == 1)
                        {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        // we've found our man so bail out
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// This is a different event from MapMouseMoveEx. The helper holds only
        /// m_MapMouseMoveDelegate.
        /// </summary>
        public void add_MapMouseMove(_DMapXEvents_MapMouseMoveEventHandler handler)
        {
            lock(this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                // We create the SinkHelper with the current delegate
                _DMapXEvents_SinkHelper helper = new _DMapXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_MapMouseMoveDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Matches m_MapMouseMoveDelegate only. Helpers added through add_MapMouseMoveEx are
        /// skipped.
        /// </summary>
        public void remove_MapMouseMove(_DMapXEvents_MapMouseMoveEventHandler handler)
        {
            lock(this)
            {
                // put things in local variables for MT safety
                int localSize = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int index = 0; index < localSize; index++)
                {
                    _DMapXEvents_SinkHelper helper = (_DMapXEvents_SinkHelper)m_aEventSinkHelpers[index];
                    if (helper.m_MapMouseMoveDelegate != null &&
                        helper.m_MapMouseMoveDelegate.Equals(handler))
                    {
                        // remove the helper from the list and tell the connection
                        // point that we are no longer interested
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        // If there are no more interested clients, release the connection
                        // point. We'll setup it up again on the next caller's request for an
                        // event.
                        if (localSize == 1)
                        {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        // we've found our man so bail out
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// One subscription per call; only m_MapLButtonUpDelegate is set.
        /// </summary>
        public void add_MapLButtonUp(_DMapXEvents_MapLButtonUpEventHandler handler)
        {
            lock(this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                // We create the SinkHelper with the current delegate
                _DMapXEvents_SinkHelper helper = new _DMapXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_MapLButtonUpDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Removes one helper for m_MapLButtonUpDelegate. Release follows only if the list held
        /// just that helper.
        /// </summary>
        public void remove_MapLButtonUp(_DMapXEvents_MapLButtonUpEventHandler handler)
        {
            lock(this)
            {
                // put things in local variables for MT safety
                int localSize = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int index = 0; index < localSize; index++)
                {
                    _DMapXEvents_SinkHelper helper = (_DMapXEvents_SinkHelper)m_aEventSinkHelpers[index];
                    if (helper.m_MapLButtonUpDelegate != null &&
                        helper.m_MapLButtonUpDelegate.Equals(handler))
                    {
                        // remove the helper from the list and tell the connection
                        // point that we are no longer interested
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        // If there are no more interested clients, release the connection
                        // point. We'll setup it up again on the next caller's request for an
                        // event.
                        if (localSize == 1)
                        {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        // we've found our man so bail out
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// One Advise per handler; the helper carries m_MapLButtonDownDelegate.
        /// </summary>
        public void add_MapLButtonDown(_DMapXEvents_MapLButtonDownEventHandler handler)
        {
            lock(this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                // We create the SinkHelper with the current delegate
                _DMapXEvents_SinkHelper helper = new _DMapXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_MapLButtonDownDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// First match on m_MapLButtonDownDelegate is removed and unadvised.
        /// </summary>
        public void remove_MapLButtonDown(_DMapXEvents_MapLButtonDownEventHandler handler)
        {
            lock(this)
            {
                // put things in local variables for MT safety
                int localSize = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int index = 0; index < localSize; index++)
                {
                    _DMapXEvents_SinkHelper helper = (_DMapXEvents_SinkHelper)m_aEventSinkHelpers[index];
                    if (helper.m_MapLButtonDownDelegate != null &&
                        helper.m_MapLButtonDownDelegate.Equals(handler))
                    {
                        // remove the helper from the list and tell the connection
                        // point that we are no longer interested
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        // If there are no more interested clients, release the connection
                        // point. We'll setup it up again on the next caller's request for an
                        // event.
                        if (localSize == 1)
                        {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        // we've found our man so bail out
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Separate subscription per add; only m_ClickDelegate is set.
        /// </summary>
        public void add_Click(_DMapXEvents_ClickEventHandler handler)
        {
            lock(this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                // We create the SinkHelper with the current delegate
                _DMapXEvents_SinkHelper helper = new _DMapXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_ClickDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Removes one helper matching m_ClickDelegate. The connection point is kept while any
        /// other helper remains.
        /// </summary>
        public void remove_Click(_DMapXEvents_ClickEventHandler handler)
        {
            lock(this)
            {
                // put things in local variables for MT safety
                int localSize = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int index = 0; index < localSize; index++)
                {
                    _DMapXEvents_SinkHelper helper = (_DMapXEvents_SinkHelper)m_aEventSinkHelpers[index];
                    if (helper.m_ClickDelegate != null &&
                        helper.m_ClickDelegate.Equals(handler))
                    {
                        // remove the helper from the list and tell the connection
                        // point that we are no longer interested
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        // If there are no more interested clients, release the connection
                        // point. We'll setup it up again on the next caller's request for an
                        // event.
                        if (localSize == 1)
                        {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        // we've found our man so bail out
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// One Advise per call, carrying m_MouseUpDelegate.
        /// </summary>
        public void add_MouseUp(_DMapXEvents_MouseUpEventHandler handler)
        {
            lock(this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                // We create the SinkHelper with the current delegate
                _DMapXEvents_SinkHelper helper = new _DMapXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_MouseUpDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Unadvises the first m_MouseUpDelegate match. Unknown handlers change nothing.
        /// </summary>
        public void remove_MouseUp(_DMapXEvents_MouseUpEventHandler handler)
        {
            lock(this)
            {
                // put things in local variables for MT safety
                int localSize = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int index = 0; index < localSize; index++)
                {
                    _DMapXEvents_SinkHelper helper = (_DMapXEvents_SinkHelper)m_aEventSinkHelpers[index];
                    if (helper.m_MouseUpDelegate != null &&
                        helper.m_MouseUpDelegate.Equals(handler))
                    {
                        // remove the helper from the list and tell the connection
                        // point that we are no longer interested
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        // If there are no more interested clients, release the connection
                        // point. We'll setup it up again on the next caller's request for an
                        // event.
                        if (localSize == 1)
                        {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        // we've found our man so bail out
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// This is separate from MapMouseMove. Only m_MouseMoveDelegate is set on the helper.
        /// </summary>
        public void add_MouseMove(_DMapXEvents_MouseMoveEventHandler handler)
        {
            lock(this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                // We create the SinkHelper with the current delegate
                _DMapXEvents_SinkHelper helper = new _DMapXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_MouseMoveDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Matches m_MouseMoveDelegate only, so map mouse-move helpers are untouched.
        /// </summary>
        public void remove_MouseMove(_DMapXEvents_MouseMoveEventHandler handler)
        {
            lock(this)
            {
                // put things in local variables for MT safety
                int localSize = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int index = 0; index < localSize; index++)
                {
                    _DMapXEvents_SinkHelper helper = (_DMapXEvents_SinkHelper)m_aEventSinkHelpers[index];
                    if (helper.m_MouseMoveDelegate != null &&
                        helper.m_MouseMoveDelegate.Equals(handler))
                    {
                        // remove the helper from the list and tell the connection
                        // point that we are no longer interested
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        // If there are no more interested clients, release the connection
                        // point. We'll setup it up again on the next caller's request for an
                        // event.
                        if (localSize == 1)
                        {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        // we've found our man so bail out
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// One subscription per add; the helper holds m_MouseDownDelegate.
        /// </summary>
        public void add_MouseDown(_DMapXEvents_MouseDownEventHandler handler)
        {
            lock(this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                // We create the SinkHelper with the current delegate
                _DMapXEvents_SinkHelper helper = new _DMapXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_MouseDownDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Removes one helper for m_MouseDownDelegate. Release only happens when it was the last
        /// helper of any kind.
        /// </summary>
        public void remove_MouseDown(_DMapXEvents_MouseDownEventHandler handler)
        {
            lock(this)
            {
                // put things in local variables for MT safety
                int localSize = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int index = 0; index < localSize; index++)
                {
                    _DMapXEvents_SinkHelper helper = (_DMapXEvents_SinkHelper)m_aEventSinkHelpers[index];
                    if (helper.m_MouseDownDelegate != null &&
                        helper.m_MouseDownDelegate.Equals(handler))
                    {
                        // remove the helper from the list and tell the connection
                        // point that we are no longer interested
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        // If there are no more interested clients, release the connection
                        // point. We'll setup it up again on the next caller's request for an
                        // event.
                        if (localSize == 1)
                        {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        // we've found our man so bail out
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// One Advise per handler; only m_KeyPressDelegate is set.
        /// </summary>
        public void add_KeyPress(_DMapXEvents_KeyPressEventHandler handler)
        {
            lock(this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                // We create the SinkHelper with the current delegate
                _DMapXEvents_SinkHelper helper = new _DMapXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_KeyPressDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// First m_KeyPressDelegate match is unadvised. Handlers added twice need two removes.
        /// </summary>
        public void remove_KeyPress(_DMapXEvents_KeyPressEventHandler handler)
        {
            lock(this)
            {
                // put things in local variables for MT safety
                int localSize = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int index = 0; index < localSize; index++)
                {
                    _DMapXEvents_SinkHelper helper = (_DMapXEvents_SinkHelper)m_aEventSinkHelpers[index];
                    if (helper.m_KeyPressDelegate != null &&
                        helper.m_KeyPressDelegate.Equals(handler))
                    {
                        // remove the helper from the list and tell the connection
                        // point that we are no longer interested
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        // If there are no more interested clients, release the connection
                        // point. We'll setup it up again on the next caller's request for an
                        // event.
                        if (localSize == 1)
                        {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        // we've found our man so bail out
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// One subscription per call, carrying m_ReadyStateChangeDelegate.
        /// </summary>
        public void add_ReadyStateChange(_DMapXEvents_ReadyStateChangeEventHandler handler)
        {
            lock(this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                // We create the SinkHelper with the current delegate
                _DMapXEvents_SinkHelper helper = new _DMapXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_ReadyStateChangeDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Removes one helper matching m_ReadyStateChangeDelegate. The connection point is released
        /// and nulled only when the list empties.
        /// </summary>
        public void remove_ReadyStateChange(_DMapXEvents_ReadyStateChangeEventHandler handler)
        {
            lock(this)
            {
                // put things in local variables for MT safety
                int localSize = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int index = 0; index < localSize; index++)
                {
                    _DMapXEvents_SinkHelper helper = (_DMapXEvents_SinkHelper)m_aEventSinkHelpers[index];
                    if (helper.m_ReadyStateChangeDelegate != null &&
                        helper.m_ReadyStateChangeDelegate.Equals(handler))
                    {
                        // remove the helper from the list and tell the connection
                        // point that we are no longer interested
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        // If there are no more interested clients, release the connection
                        // point. We'll setup it up again on the next caller's request for an
                        // event.
                        if (localSize == 1)
                        {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        // we've found our man so bail out
                        break;
                    }
                }
            }
        }
    }
}

/*
 * Connects the _DMapXEvents_Event interface to this provider and tears the provider's connection
 * down. Each explicit event accessor passes its delegate straight to the matching add_X or
 * remove_X method, so subscribing through the interface and calling those methods do the same
 * thing. Cleanup, reached here from the finalizer, walks m_aEventSinkHelpers, unadvises each
 * helper's cookie on m_ConnectionPoint, releases that COM object and clears both fields, all while
 * holding the lock on the provider itself.
 */
using System;
using System.Runtime.InteropServices;

namespace ZentaTix
{
    internal sealed partial class _DMapXEvents_EventProvider
    {
        #region _DMapXEvents_Event Members
        // Explicit implementations, because the add_X and remove_X names are already taken by
        // the methods that do the work.
        event _DMapXEvents_MapLButtonDownEventHandler _DMapXEvents_Event.MapLButtonDown
        {
            // The accessor adds no logic of its own. The delegate, null included, goes unchanged
            // to add_MapLButtonDown, and every accessor pair below does the same for its own
            // event.
            add { add_MapLButtonDown(value); }
            remove { remove_MapLButtonDown(value); }
        }

        event _DMapXEvents_MapLButtonUpEventHandler _DMapXEvents_Event.MapLButtonUp
        {
            add { add_MapLButtonUp(value); }
            remove { remove_MapLButtonUp(value); }
        }

        event _DMapXEvents_MapMouseMoveEventHandler _DMapXEvents_Event.MapMouseMove
        {
            add { add_MapMouseMove(value); }
            remove { remove_MapMouseMove(value); }
        }

        event _DMapXEvents_MapLButtonDblClkEventHandler _DMapXEvents_Event.MapLButtonDblClk
        {
            add { add_MapLButtonDblClk(value); }
            remove { remove_MapLButtonDblClk(value); }
        }

        event _DMapXEvents_MapTypeChangeEventHandler _DMapXEvents_Event.MapTypeChange
        {
            add { add_MapTypeChange(value); }
            remove { remove_MapTypeChange(value); }
        }

        event _DMapXEvents_MapZoomRateChangeEventHandler _DMapXEvents_Event.MapZoomRateChange
        {
            add { add_MapZoomRateChange(value); }
            remove { remove_MapZoomRateChange(value); }
        }

        event _DMapXEvents_CustomObjMouseHitEventHandler _DMapXEvents_Event.CustomObjMouseHit
        {
            add { add_CustomObjMouseHit(value); }
            remove { remove_CustomObjMouseHit(value); }
        }

        event _DMapXEvents_CustomObjMouseClickEventHandler _DMapXEvents_Event.CustomObjMouseClick
        {
            add { add_CustomObjMouseClick(value); }
            remove { remove_CustomObjMouseClick(value); }
        }

        event _DMapXEvents_MapMoveEventHandler _DMapXEvents_Event.MapMove
        {
            add { add_MapMove(value); }
            remove { remove_MapMove(value); }
        }

        event _DMapXEvents_CustomObjOutClickEventHandler _DMapXEvents_Event.CustomObjOutClick
        {
            add { add_CustomObjOutClick(value); }
            remove { remove_CustomObjOutClick(value); }
        }

        event _DMapXEvents_MapUpdateEventHandler _DMapXEvents_Event.MapUpdate
        {
            add { add_MapUpdate(value); }
            remove { remove_MapUpdate(value); }
        }

        event _DMapXEvents_ReadyStateChangeEventHandler _DMapXEvents_Event.ReadyStateChange
        {
            add { add_ReadyStateChange(value); }
            remove { remove_ReadyStateChange(value); }
        }

        event _DMapXEvents_KeyPressEventHandler _DMapXEvents_Event.KeyPress
        {
            add { add_KeyPress(value); }
            remove { remove_KeyPress(value); }
        }

        event _DMapXEvents_KeyDownEventHandler _DMapXEvents_Event.KeyDown
        {
            add { add_KeyDown(value); }
            remove { remove_KeyDown(value); }
        }

        event _DMapXEvents_KeyUpEventHandler _DMapXEvents_Event.KeyUp
        {
            add { add_KeyUp(value); }
            remove { remove_KeyUp(value); }
        }

        event _DMapXEvents_MouseDownEventHandler _DMapXEvents_Event.MouseDown
        {
            add { add_MouseDown(value); }
            remove { remove_MouseDown(value); }
        }

        event _DMapXEvents_MouseMoveEventHandler _DMapXEvents_Event.MouseMove
        {
            add { add_MouseMove(value); }
            remove { remove_MouseMove(value); }
        }

        event _DMapXEvents_MouseUpEventHandler _DMapXEvents_Event.MouseUp
        {
            add { add_MouseUp(value); }
            remove { remove_MouseUp(value); }
        }

        event _DMapXEvents_ClickEventHandler _DMapXEvents_Event.Click
        {
            add { add_Click(value); }
            remove { remove_Click(value); }
        }

        event _DMapXEvents_ContextMenuClickEventHandler _DMapXEvents_Event.ContextMenuClick
        {
            add { add_ContextMenuClick(value); }
            remove { remove_ContextMenuClick(value); }
        }

        event _DMapXEvents_MapMouseMoveExEventHandler _DMapXEvents_Event.MapMouseMoveEx
        {
            add { add_MapMouseMoveEx(value); }
            remove { remove_MapMouseMoveEx(value); }
        }
        #endregion

        /// <summary>
        /// The finalizer: the garbage collector runs the cleanup unless Dispose has already run it.
        /// </summary>
        ~_DMapXEvents_EventProvider()
        {
            // Runs on the finalizer thread, where an unhandled exception would end the process.
            // Cleanup's empty catch keeps any exception from escaping here.
            Cleanup();
        }

        /// <summary>
        /// Unadvises every remaining sink helper, releases the connection point and leaves the
        /// provider as it was before the first add. Being cleanup, it lets no exception out.
        /// </summary>
        private void Cleanup()
        {
            // Locking on the instance keeps the fields from being cleared while other code holds
            // the same provider's lock.
            lock(this)
            {
                try
                {
                    // With no connection point there is nothing to detach. The loop is skipped, so
                    // m_aEventSinkHelpers is not read and may itself be null.
                    if (m_ConnectionPoint != null)
                    {
                        // Each helper's m_dwCookie is the cookie it was advised under, and
                        // Unadvise with it stops calls to that sink. If one Unadvise throws, the
                        // later helpers stay advised and ReleaseComObject is not reached. The
                        // catch takes the exception, and the finally still clears both fields.
                        foreach (_DMapXEvents_SinkHelper helper in m_aEventSinkHelpers)
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        // Lowers the wrapper's reference count on the connection point. Once the
                        // count is released, the wrapper is not to be used again, and the finally
                        // drops this reference to it.
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                    }
                }
                catch (Exception)
                {
                }
                finally
                {
                    // Runs even when the try threw, so after any Cleanup both fields are null and
                    // a second Cleanup finds nothing to unadvise.
                    m_ConnectionPoint = null;
                    m_aEventSinkHelpers = null;
                }
            }
        }
    }
}

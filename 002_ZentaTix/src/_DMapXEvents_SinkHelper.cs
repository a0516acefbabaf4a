/*
 * Receives calls made through the _DMapXEvents interface and passes each one on to a matching
 * public delegate field, so other code can react to single events by assigning only the handlers
 * it needs. Every method takes the same path: if its delegate is non-null, it is invoked with the
 * arguments in their original order; otherwise the call returns and the event is dropped. The
 * constructor is internal, so only code in this assembly can create a helper, and it starts with
 * every handler null and m_dwCookie at 0. The ClassInterface attribute with None means COM sees no
 * generated class interface, only the implemented _DMapXEvents.
 */
namespace ZentaTix
{
    /// <summary>
    ///The _DMapXEvents_SinkHelper Class.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class _DMapXEvents_SinkHelper : _DMapXEvents
    {
        /// <summary>
        /// There is one field per event method, each read only by the method of the same name, and
        /// a null field means that event has no listener. Because these are plain delegate fields,
        /// a multicast delegate assigned here calls all of its targets in order for a single event.
        /// </summary>
        public _DMapXEvents_MapMouseMoveExEventHandler m_MapMouseMoveExDelegate;
        public _DMapXEvents_ContextMenuClickEventHandler m_ContextMenuClickDelegate;
        public _DMapXEvents_KeyUpEventHandler m_KeyUpDelegate;
        public _DMapXEvents_KeyDownEventHandler m_KeyDownDelegate;
        public _DMapXEvents_MapUpdateEventHandler m_MapUpdateDelegate;
        public _DMapXEvents_CustomObjOutClickEventHandler m_CustomObjOutClickDelegate;
        public _DMapXEvents_MapMoveEventHandler m_MapMoveDelegate;
        public _DMapXEvents_CustomObjMouseClickEventHandler m_CustomObjMouseClickDelegate;
        public _DMapXEvents_CustomObjMouseHitEventHandler m_CustomObjMouseHitDelegate;
        public _DMapXEvents_MapZoomRateChangeEventHandler m_MapZoomRateChangeDelegate;
        public _DMapXEvents_MapTypeChangeEventHandler m_MapTypeChangeDelegate;
        public _DMapXEvents_MapLButtonDblClkEventHandler m_MapLButtonDblClkDelegate;
        public _DMapXEvents_MapMouseMoveEventHandler m_MapMouseMoveDelegate;
        public _DMapXEvents_MapLButtonUpEventHandler m_MapLButtonUpDelegate;
        public _DMapXEvents_MapLButtonDownEventHandler m_MapLButtonDownDelegate;
        public _DMapXEvents_ClickEventHandler m_ClickDelegate;
        public _DMapXEvents_MouseUpEventHandler m_MouseUpDelegate;
        public _DMapXEvents_MouseMoveEventHandler m_MouseMoveDelegate;
        public _DMapXEvents_MouseDownEventHandler m_MouseDownDelegate;
        public _DMapXEvents_KeyPressEventHandler m_KeyPressDelegate;
        public _DMapXEvents_ReadyStateChangeEventHandler m_ReadyStateChangeDelegate;

        /// <summary>
        /// The constructor sets this to 0, and the event methods below never touch it, so its value
        /// is whatever the code holding the helper stores in it.
        /// </summary>
        public int m_dwCookie;
        /// <summary>
        /// This carries one more value than MapMouseMove, the CustomID, which is handed on
        /// unchanged together with the flags and both coordinates.
        /// </summary>
        public void MapMouseMoveEx(short Flags, int Longitude, int Latitude, int CustomID)
        {
            // The null test lets an event with no assigned handler arrive without failing, because
            // invoking a null delegate would throw a NullReferenceException back to the caller.
            if (m_MapMouseMoveExDelegate != null)
            {
                m_MapMouseMoveExDelegate(Flags, Longitude, Latitude, CustomID);
                return;
            }
            else
            {
                return;
            }
        }
        /// <summary>
        /// The menu id and both coordinates reach the handler exactly as received, and nothing here
        /// checks or maps them.
        /// </summary>
        public void ContextMenuClick(int lngMenuId, int lngLongitude, int lngLatitude)
        {
            if (m_ContextMenuClickDelegate != null)
            {
                m_ContextMenuClickDelegate(lngMenuId, lngLongitude, lngLatitude);
                return;
            }
            else
            {
                return;
            }
        }
        public void KeyUp(ref short KeyCode, short Shift)
        {
            // Both branches return nothing, so the only effect KeyUp can have on its caller is a
            // KeyCode changed by the handler.
            if (m_KeyUpDelegate != null)
            {
                // Passing KeyCode on with ref keeps that link intact. If it were copied into a
                // local first, any change made by the handler would be lost.
                m_KeyUpDelegate(ref KeyCode, Shift);
                return;
            }
            else
            {
                return;
            }
        }
        /// <summary>
        /// Works the same way as KeyUp: the handler can change KeyCode, and the new value goes back
        /// to the caller.
        /// </summary>
        public void KeyDown(ref short KeyCode, short Shift)
        {
            if (m_KeyDownDelegate != null)
            {
                m_KeyDownDelegate(ref KeyCode, Shift);
                return;
            }
            else
            {
                return;
            }
        }
        /// <summary>
        /// This event, like CustomObjOutClick, Click and ReadyStateChange, passes no arguments, so
        /// the handler learns only that it fired.
        /// </summary>
        public void MapUpdate()
        {
            if (m_MapUpdateDelegate != null)
            {
                m_MapUpdateDelegate();
                return;
            }
            else
            {
                return;
            }
        }
        public void CustomObjOutClick()
        {
            if (m_CustomObjOutClickDelegate != null)
            {
                m_CustomObjOutClickDelegate();
                return;
            }
            else
            {
                return;
            }
        }
        /// <summary>
        /// MapMove passes only the two coordinates, without the Flags value that the map mouse
        /// events carry.
        /// </summary>
        public void MapMove(int Longitude, int Latitude)
        {
            if (m_MapMoveDelegate != null)
            {
                m_MapMoveDelegate(Longitude, Latitude);
                return;
            }
            else
            {
                return;
            }
        }
        /// <summary>
        /// CustomObjMouseClick and CustomObjMouseHit have the same shape and differ only in which
        /// field they call, so a handler assigned to the wrong field would answer the other event.
        /// </summary>
        public void CustomObjMouseClick(int nCustomID)
        {
            if (m_CustomObjMouseClickDelegate != null)
            {
                m_CustomObjMouseClickDelegate(nCustomID);
                return;
            }
            else
            {
                return;
            }
        }
        public void CustomObjMouseHit(int nCustomID)
        {
            if (m_CustomObjMouseHitDelegate != null)
            {
                m_CustomObjMouseHitDelegate(nCustomID);
                return;
            }
            else
            {
                return;
            }
        }
        /// <summary>
        /// The zoom rate and the map type arrive as short values and are forwarded with no range
        /// check, so the handler sees whatever value the caller sends.
        /// </summary>
        public void MapZoomRateChange(short nZoomRate)
        {
            if (m_MapZoomRateChangeDelegate != null)
            {
                m_MapZoomRateChangeDelegate(nZoomRate);
                return;
            }
            else
            {
                return;
            }
        }
        public void MapTypeChange(short nMapType)
        {
            if (m_MapTypeChangeDelegate != null)
            {
                m_MapTypeChangeDelegate(nMapType);
                return;
            }
            else
            {
                return;
            }
        }
        /// <summary>
        /// The four map mouse events share one shape (Flags, Longitude, Latitude) and each goes to
        /// its own field, so the same method can be assigned to several of these fields if it
        /// should handle several of them.
        /// </summary>
        public void MapLButtonDblClk(short Flags, int Longitude, int Latitude)
        {
            if (m_MapLButtonDblClkDelegate != null)
            {
                m_MapLButtonDblClkDelegate(Flags, Longitude, Latitude);
                return;
            }
            else
            {
                return;
            }
        }
        public void MapMouseMove(short Flags, int Longitude, int Latitude)
        {
            if (m_MapMouseMoveDelegate != null)
            {
                m_MapMouseMoveDelegate(Flags, Longitude, Latitude);
                return;
            }
            else
            {
                return;
            }
        }
        public void MapLButtonUp(short Flags, int Longitude, int Latitude)
        {
            if (m_MapLButtonUpDelegate != null)
            {
                m_MapLButtonUpDelegate(Flags, Longitude, Latitude);
                return;
            }
            else
            {
                return;
            }
        }
        public void MapLButtonDown(short Flags, int Longitude, int Latitude)
        {
            if (m_MapLButtonDownDelegate != null)
            {
                m_MapLButtonDownDelegate(Flags, Longitude, Latitude);
                return;
            }
            else
            {
                return;
            }
        }
        public void Click()
        {
            if (m_ClickDelegate != null)
            {
                m_ClickDelegate();
                return;
            }
            else
            {
                return;
            }
        }
        /// <summary>
        /// MouseUp, MouseMove and MouseDown forward the button, the shift state, then x and y, in
        /// that order. These events carry x and y instead of the longitude and latitude used by the
        /// map events.
        /// </summary>
        public void MouseUp(short Button, short Shift, int x, int y)
        {
            if (m_MouseUpDelegate != null)
            {
                m_MouseUpDelegate(Button, Shift, x, y);
                return;
            }
            else
            {
                return;
            }
        }
        public void MouseMove(short Button, short Shift, int x, int y)
        {
            if (m_MouseMoveDelegate != null)
            {
                m_MouseMoveDelegate(Button, Shift, x, y);
                return;
            }
            else
            {
                return;
            }
        }
        public void MouseDown(short Button, short Shift, int x, int y)
        {
            if (m_MouseDownDelegate != null)
            {
                m_MouseDownDelegate(Button, Shift, x, y);
                return;
            }
            else
            {
                return;
            }
        }
        /// <summary>
        /// When m_KeyPressDelegate holds a multicast delegate, each target receives KeyAscii by ref
        /// in turn. A later handler therefore sees the value an earlier one wrote, and the caller
        /// gets the value left by the last handler.
        /// </summary>
        public void KeyPress(ref short KeyAscii)
        {
            if (m_KeyPressDelegate != null)
            {
                m_KeyPressDelegate(ref KeyAscii);
                return;
            }
            else
            {
                return;
            }
        }
        public void ReadyStateChange()
        {
            if (m_ReadyStateChangeDelegate != null)
            {
                m_ReadyStateChangeDelegate();
                return;
            }
            else
            {
                return;
            }
        }

        /// <summary>
        /// Every handler starts out null, so until code assigns one of the public fields, the
        /// matching event method returns at once and does nothing.
        /// </summary>
        internal _DMapXEvents_SinkHelper()
        {
            m_dwCookie = 0;
            m_MapMouseMoveExDelegate = null;
            m_ContextMenuClickDelegate = null;
            m_KeyUpDelegate = null;
            m_KeyDownDelegate = null;
            m_MapUpdateDelegate = null;
            m_CustomObjOutClickDelegate = null;
            m_MapMoveDelegate = null;
            m_CustomObjMouseClickDelegate = null;
            m_CustomObjMouseHitDelegate = null;
            m_MapZoomRateChangeDelegate = null;
            m_MapTypeChangeDelegate = null;
            m_MapLButtonDblClkDelegate = null;
            m_MapMouseMoveDelegate = null;
            m_MapLButtonUpDelegate = null;
            m_MapLButtonDownDelegate = null;
            m_ClickDelegate = null;
            m_MouseUpDelegate = null;
            m_MouseMoveDelegate = null;
            m_MouseDownDelegate = null;
            m_KeyPressDelegate = null;
            m_ReadyStateChangeDelegate = null;
        }

    }
}

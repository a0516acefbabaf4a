/*
 * Passes callbacks from the map control's event interface on to an AxMapX parent.
 * AxMapXEventMulticaster implements ZentaTix._DMapXEvents, and each of its methods packs the
 * callback's arguments into a new argument object, or a new System.EventArgs when there are none.
 * It then hands that object to the matching RaiseOn method of the parent it was built with,
 * passing the parent as sender. The argument classes are plain holders whose public fields are
 * filled by their constructors, with values stored as received and no range checks. Only KeyUp,
 * KeyDown and KeyPress take a ref parameter, and they copy the field back from the argument object
 * after raising. That copy-back is how a handler's change reaches the caller.
 */
namespace AxZentaTix
{


    /// <summary>
    /// _DMapXEvents_MapMouseMoveExEvent
    /// </summary>
    public class _DMapXEvents_MapMouseMoveExEvent
    {
        
        /// <summary>
        /// Takes the same four values in the same order as the multicaster's MapMouseMoveEx and
        /// keeps them unchanged. The customID field is what sets this class apart from
        /// _DMapXEvents_MapMouseMoveEvent.
        /// </summary>
        public _DMapXEvents_MapMouseMoveExEvent(System.Int16 flags, System.Int32 longitude, System.Int32 latitude, System.Int32 customID)
        {
            this.flags = flags;
            this.longitude = longitude;
            this.latitude = latitude;
            this.customID = customID;
        }
        
        /// <summary>
        /// Kept as the 16-bit value the callback delivered. No bit in it is tested or interpreted
        /// anywhere in this code.
        /// </summary>
        public short flags;

        /// <summary>
        /// Integer coordinate passed through without scaling or conversion, so handlers get exactly
        /// the number the callback supplied.
        /// </summary>
        public int longitude;

        public int latitude;

        /// <summary>
        /// Passed through as given. Nothing here checks it against the ids carried by the
        /// CustomObjMouseClick or CustomObjMouseHit arguments.
        /// </summary>
        public int customID;
    }


    /// <summary>
    /// _DMapXEvents_ContextMenuClickEvent
    /// </summary>
    public class _DMapXEvents_ContextMenuClickEvent
    {
        
        /// <summary>
        /// Argument order is menu id, then longitude, then latitude, matching the call in
        /// ContextMenuClick. All three are int, so swapping two of them would still compile and
        /// would silently mislabel the values.
        /// </summary>
        public _DMapXEvents_ContextMenuClickEvent(System.Int32 lngMenuId, System.Int32 lngLongitude, System.Int32 lngLatitude)
        {
            this.lngMenuId = lngMenuId;
            this.lngLongitude = lngLongitude;
            this.lngLatitude = lngLatitude;
        }
        
        /// <summary>
        /// Stored as received. A zero or negative id is not rejected here.
        /// </summary>
        public int lngMenuId;

        public int lngLongitude;

        public int lngLatitude;
    }


    /// <summary>
    /// _DMapXEvents_KeyUpEvent
    /// </summary>
    public class _DMapXEvents_KeyUpEvent
    {
        /// <summary>
        /// keyCode is the value the ref parameter of the multicaster's KeyUp held on entry. KeyUp
        /// reads this field back after the handlers return.
        /// </summary>
        public _DMapXEvents_KeyUpEvent(System.Int16 keyCode, System.Int16 shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }

        /// <summary>
        /// Writable, and read again by KeyUp once RaiseOnKeyUpEvent returns. For example, a handler
        /// that sets it to 0 makes KeyUp hand 0 back through its ref keyCode.
        /// </summary>
        public short keyCode;
        /// <summary>
        /// Not copied back, so any change a handler makes to shift is lost once the event returns.
        /// </summary>
        public short shift;
    }


    /// <summary>
    /// _DMapXEvents_KeyDownEvent
    /// </summary>
    public class _DMapXEvents_KeyDownEvent
    {
        /// <summary>
        /// Same shape as the KeyUp argument class. It is a separate type so that KeyDown handlers
        /// and KeyUp handlers have distinct delegate signatures.
        /// </summary>
        public _DMapXEvents_KeyDownEvent(System.Int16 keyCode, System.Int16 shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }

        /// <summary>
        /// Copied back into KeyDown's ref parameter after raising, so a handler can replace the key
        /// code the caller sees.
        /// </summary>
        public short keyCode;
        /// <summary>
        /// Read-only in effect: KeyDown never reads it back after the handlers run.
        /// </summary>
        public short shift;
    }


    /// <summary>
    /// _DMapXEvents_MapMoveEvent
    /// </summary>
    public class _DMapXEvents_MapMoveEvent
    {

        
        /// <summary>
        /// int and System.Int32 are the same type, so this matches the coordinate fields of the
        /// other argument classes.
        /// </summary>
        public _DMapXEvents_MapMoveEvent(int longitude, int latitude)
        {
            this.longitude= longitude;
            this.latitude = latitude;
        }
        
        /// <summary>
        /// Passed through unchanged from the MapMove callback.
        /// </summary>
        public int longitude;

        public int latitude;
    }


    /// <summary>
    /// _DMapXEvents_CustomObjMouseClickEvent
    /// </summary>
    public class _DMapXEvents_CustomObjMouseClickEvent
    {
        /// <summary>
        /// Carries only the custom object's id. No position is included, unlike the map
        /// mouse-button arguments.
        /// </summary>
        public _DMapXEvents_CustomObjMouseClickEvent(System.Int32 nCustomID)
        {
            this.nCustomID = nCustomID;
        }
        /// <summary>
        /// Stored as received from CustomObjMouseClick.
        /// </summary>
        public int nCustomID;
    }


    /// <summary>
    /// _DMapXEvents_CustomObjMouseHitEvent
    /// </summary>
    public class _DMapXEvents_CustomObjMouseHitEvent
    {
        /// <summary>
        /// Same single field as the click class, but a distinct type, so a click handler delegate
        /// cannot be attached where a hit handler is expected.
        /// </summary>
        public _DMapXEvents_CustomObjMouseHitEvent(System.Int32 nCustomID)
        {
            this.nCustomID = nCustomID;
        }
        public int nCustomID;
    }


    /// <summary>
    /// _DMapXEvents_MapZoomRateChangeEvent
    /// </summary>
    public class _DMapXEvents_MapZoomRateChangeEvent
    {
        /// <summary>
        /// Stored as the raw 16-bit value from MapZoomRateChange. No bounds are checked.
        /// </summary>
        public _DMapXEvents_MapZoomRateChangeEvent(System.Int16 nZoomRate)
        {
            this.nZoomRate = nZoomRate;
        }
        /// <summary>
        /// Writing to this field in a handler has no effect on the control, because
        /// MapZoomRateChange does not read it back.
        /// </summary>
        public short nZoomRate;
    }


    /// <summary>
    /// _DMapXEvents_MapTypeChangeEvent
    /// </summary>
    public class _DMapXEvents_MapTypeChangeEvent
    {
        /// <summary>
        /// Raw 16-bit value from MapTypeChange, not mapped to any enumeration here.
        /// </summary>
        public _DMapXEvents_MapTypeChangeEvent(System.Int16 nMapType)
        {
            this.nMapType = nMapType;
        }
        public short nMapType;
    }


    /// <summary>
    /// _DMapXEvents_MapLButtonDblClkEvent
    /// </summary>
    public class _DMapXEvents_MapLButtonDblClkEvent
    {
        /// <summary>
        /// Same three fields as the map mouse-button classes, kept as a separate type so a handler
        /// can tell a double click from a single press or release.
        /// </summary>
        public _DMapXEvents_MapLButtonDblClkEvent(System.Int16 flags, System.Int32 longitude, System.Int32 latitude)
        {
            this.flags = flags;
            this.longitude = longitude;
            this.latitude = latitude;
        }

        public short flags;
        public int longitude;
        public int latitude;
    }


    /// <summary>
    /// _DMapXEvents_MapMouseMoveEvent
    /// </summary>
    public class _DMapXEvents_MapMouseMoveEvent
    {
        
        /// <summary>
        /// Lacks the customID that the Ex variant carries. Both classes are raised from separate
        /// callbacks.
        /// </summary>
        public _DMapXEvents_MapMouseMoveEvent(System.Int16 flags, System.Int32 longitude, System.Int32 latitude)
        {
            this.flags = flags;
            this.longitude = longitude;
            this.latitude = latitude;
        }
        
        public short flags;

        public int longitude;

        public int latitude;
    }


    /// <summary>
    /// _DMapXEvents_MapLButtonUpEvent
    /// </summary>
    public class _DMapXEvents_MapLButtonUpEvent
    {
        /// <summary>
        /// Values arrive from MapLButtonUp and are stored in the order flags, longitude, latitude.
        /// </summary>
        public _DMapXEvents_MapLButtonUpEvent(System.Int16 flags, System.Int32 longitude, System.Int32 latitude)
        {
            this.flags = flags;
            this.longitude = longitude;
            this.latitude = latitude;
        }

        public short flags;
        public int longitude;
        public int latitude;
    }


    /// <summary>
    /// _DMapXEvents_MapLButtonDownEvent
    /// </summary>
    public class _DMapXEvents_MapLButtonDownEvent
    {
        /// <summary>
        /// Values arrive from MapLButtonDown and are stored in the order flags, longitude,
        /// latitude.
        /// </summary>
        public _DMapXEvents_MapLButtonDownEvent(System.Int16 flags, System.Int32 longitude, System.Int32 latitude)
        {
            this.flags = flags;
            this.longitude = longitude;
            this.latitude = latitude;
        }  
        public short flags;
        public int longitude;
        public int latitude;
    }


    /// <summary>
    /// _DMapXEvents_KeyPressEvent
    /// </summary>
    public class _DMapXEvents_KeyPressEvent
    {

        
        /// <summary>
        /// keyAscii starts as the ref value KeyPress received. KeyPress writes this field back
        /// after raising.
        /// </summary>
        public _DMapXEvents_KeyPressEvent(short keyAscii)
        {
            this.keyAscii = keyAscii;
        }

        /// <summary>
        /// Changing this in a handler alters the character code KeyPress returns to its caller.
        /// </summary>
        public short keyAscii;

    }


    /// <summary>
    /// _DMapXEvents_MouseUpEvent
    /// </summary>
    public class _DMapXEvents_MouseUpEvent
    {
        /// <summary>
        /// x and y are pixel positions within the control, stored as received.
        /// </summary>
        public _DMapXEvents_MouseUpEvent(System.Int16 button, System.Int16 shift, System.Int32 x, System.Int32 y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }

        /// <summary>
        /// Raw 16-bit button and shift values from MouseUp. No conversion to other mouse or key
        /// types happens here.
        /// </summary>
        public short button;
        public short shift;
        public int x;
        public int y;
    }


    /// <summary>
    /// _DMapXEvents_MouseMoveEvent
    /// </summary>
    public class _DMapXEvents_MouseMoveEvent
    {
        /// <summary>
        /// x and y are pixel positions within the control, stored as received.
        /// </summary>
        public _DMapXEvents_MouseMoveEvent(System.Int16 button, System.Int16 shift, System.Int32 x, System.Int32 y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }

        /// <summary>
        /// Raw values from MouseMove, not read back after raising.
        /// </summary>
        public short button;
        public short shift;
        public int x;
        public int y;
    }


    /// <summary>
    /// _DMapXEvents_MouseDownEvent
    /// </summary>
    public class _DMapXEvents_MouseDownEvent
    {
        /// <summary>
        /// x and y are pixel positions within the control, stored as received.
        /// </summary>
        public _DMapXEvents_MouseDownEvent(System.Int16 button, System.Int16 shift, System.Int32 x, System.Int32 y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }

        /// <summary>
        /// Raw values from MouseDown, not read back after raising.
        /// </summary>
        public short button;
        public short shift;
        public int x;
        public int y;
    }


    /// <summary>
    /// AxMapXEventMulticaster
    /// </summary>
    public class AxMapXEventMulticaster : ZentaTix._DMapXEvents
    {
        /// <summary>
        /// Set once in the constructor and never replaced. Every callback raises on this object and
        /// also passes it as sender, so handlers see the parent rather than the multicaster. If it
        /// is null, each callback throws NullReferenceException at its RaiseOn call.
        /// </summary>
        private AxMapX parent;

        /// <summary>
        /// Accepts the parent without checking it. The multicaster holds no other state.
        /// </summary>
        public AxMapXEventMulticaster(AxMapX parent)
        {
            this.parent = parent;
        }

        /// <summary>
        /// Virtual like every callback here, so a subclass can override it to intercept the values
        /// before they reach the parent.
        /// </summary>
        public virtual void MapMouseMoveEx(System.Int16 flags, System.Int32 longitude, System.Int32 latitude, System.Int32 customID)
        {
            _DMapXEvents_MapMouseMoveExEvent e = new _DMapXEvents_MapMouseMoveExEvent(flags,longitude,latitude,customID);
            parent.RaiseOnMapMouseMoveEx(parent, e);
        }

        public virtual void ContextMenuClick(int lngMenuId, int lngLongitude, int lngLatitude)
        {
            _DMapXEvents_ContextMenuClickEvent e = new _DMapXEvents_ContextMenuClickEvent(lngMenuId,lngLongitude,lngLatitude);
            parent.RaiseOnContextMenuClick(parent, e);
        }

        /// <summary>
        /// Flow: wrap keyCode and shift, raise on the parent, then copy e.keyCode back into the ref
        /// parameter. If a handler sets e.keyCode from 65 to 0, the caller receives 0.
        /// </summary>
        public virtual void KeyUp(ref System.Int16 keyCode, System.Int16 shift)
        {
            _DMapXEvents_KeyUpEvent e = new _DMapXEvents_KeyUpEvent(keyCode,shift);
            parent.RaiseOnKeyUpEvent(parent, e);
            // Without this copy-back, a handler's edit would stay in e and never reach the caller.
            keyCode = e.keyCode;
        }

        /// <summary>
        /// Mirrors KeyUp: raise first, then return e.keyCode through the ref parameter.
        /// </summary>
        public virtual void KeyDown(ref System.Int16 keyCode, System.Int16 shift)
        {
            _DMapXEvents_KeyDownEvent e = new _DMapXEvents_KeyDownEvent(keyCode,shift);
            parent.RaiseOnKeyDownEvent(parent, e);
            keyCode= e.keyCode;
        }

        public virtual void MapUpdate()
        {
            // A fresh EventArgs is made on each call, even though it carries no data.
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnMapUpdate(parent, e);
        }


        /// <summary>
        /// No arguments come with this callback, so handlers get only the sender.
        /// </summary>
        public virtual void CustomObjOutClick()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnCustomObjOutClick(parent, e);
        }


        /// <summary>
        /// Longitude and latitude are forwarded in the order the callback receives them.
        /// </summary>
        public virtual void MapMove(int longitude, int latitude)
        {
            _DMapXEvents_MapMoveEvent e = new _DMapXEvents_MapMoveEvent(longitude,latitude);
            parent.RaiseOnMapMove(parent, e);
        }

        /// <summary>
        /// Forwards only the id. Handlers must look up any other details about the object
        /// themselves.
        /// </summary>
        public virtual void CustomObjMouseClick(int nCustomID)
        {
            _DMapXEvents_CustomObjMouseClickEvent e = new _DMapXEvents_CustomObjMouseClickEvent( nCustomID);
            parent.RaiseOnCustomObjMouseClick(parent, e);
        }

        public virtual void CustomObjMouseHit(int nCustomID)
        {
            _DMapXEvents_CustomObjMouseHitEvent e = new _DMapXEvents_CustomObjMouseHitEvent( nCustomID);
            parent.RaiseOnCustomObjMouseHit(parent, e);
        }

        /// <summary>
        /// Changing nZoomRate in a handler is not propagated back, because no value is returned
        /// here.
        /// </summary>
        public virtual void MapZoomRateChange(System.Int16 nZoomRate)
        {
            _DMapXEvents_MapZoomRateChangeEvent e = new _DMapXEvents_MapZoomRateChangeEvent(nZoomRate);
            parent.RaiseOnMapZoomRateChange(parent, e);
        }

        public virtual void MapTypeChange(System.Int16 nMapType)
        {
            _DMapXEvents_MapTypeChangeEvent e = new _DMapXEvents_MapTypeChangeEvent(nMapType);
            parent.RaiseOnMapTypeChange(parent, e);
        }

        /// <summary>
        /// Each map-button callback builds its own argument type, so handlers stay separate even
        /// though the fields match.
        /// </summary>
        public virtual void MapLButtonDblClk(System.Int16 flags, System.Int32 longitude, System.Int32 latitude)
        {
            _DMapXEvents_MapLButtonDblClkEvent e = new _DMapXEvents_MapLButtonDblClkEvent(flags,longitude,latitude);
            parent.RaiseOnMapLButtonDblClk(parent, e);
        }

        public virtual void MapMouseMove(System.Int16 flags, System.Int32 longitude, System.Int32 latitude)
        {
            _DMapXEvents_MapMouseMoveEvent e = new _DMapXEvents_MapMouseMoveEvent(flags,longitude,latitude);
            parent.RaiseOnMapMouseMove(parent, e);
        }

        public virtual void MapLButtonUp(System.Int16 flags, System.Int32 longitude, System.Int32 latitude)
        {
            _DMapXEvents_MapLButtonUpEvent e = new _DMapXEvents_MapLButtonUpEvent(flags,longitude,latitude);
            parent.RaiseOnMapLButtonUp(parent, e);
        }

        public virtual void MapLButtonDown(System.Int16 flags, System.Int32 longitude, System.Int32 latitude)
        {
            _DMapXEvents_MapLButtonDownEvent e = new _DMapXEvents_MapLButtonDownEvent(flags,longitude,latitude);
            parent.RaiseOnMapLButtonDown(parent, e);
        }

        /// <summary>
        /// Raised with an empty EventArgs, so a handler gets no position or button information.
        /// </summary>
        public virtual void Click()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnClickEvent(parent, e);
        }
        
        /// <summary>
        /// The callback parameters map directly onto the MouseUp argument fields, with no
        /// conversion.
        /// </summary>
        public virtual void MouseUp(short button, short shift, int x, int y)
        {
           _DMapXEvents_MouseUpEvent e = new _DMapXEvents_MouseUpEvent(button,shift,x,y);
           parent.RaiseOnMouseUpEvent(parent, e);
        }

        public virtual void MouseMove(short button, short shift, int x, int y)
        {
            _DMapXEvents_MouseMoveEvent e = new _DMapXEvents_MouseMoveEvent(button, shift, x, y);
            parent.RaiseOnMouseMoveEvent(parent, e);
        }

        public virtual void MouseDown(short button, short shift, int x, int y)
        {
            _DMapXEvents_MouseDownEvent e = new _DMapXEvents_MouseDownEvent(button, shift, x, y);
            parent.RaiseOnMouseDownEvent(parent, e);
        }

        /// <summary>
        /// Same copy-back pattern as KeyUp and KeyDown, but for keyAscii. For example, a handler
        /// that sets e.keyAscii to 0 makes the caller receive 0.
        /// </summary>
        public virtual void KeyPress(ref System.Int16 keyAscii)
        {
            _DMapXEvents_KeyPressEvent e = new _DMapXEvents_KeyPressEvent(keyAscii);
            parent.RaiseOnKeyPressEvent(parent, e);
            keyAscii = e.keyAscii;
        }

        /// <summary>
        /// Carries no state value. Handlers that need the current state must query it elsewhere.
        /// </summary>
        public virtual void ReadyStateChange()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnReadyStateChange(parent, e);
        }
        
    }
}

namespace AxZentaTix
{
    /// <summary>
    ///_DMapXEvents_ContextMenuClickEventHandler
    /// </summary>
    public delegate void _DMapXEvents_ContextMenuClickEventHandler(object sender, _DMapXEvents_ContextMenuClickEvent e);

    ///<summary>
    ///_DMapXEvents_CustomObjMouseClickEventHandler       
    ///</summary>
    public delegate void _DMapXEvents_CustomObjMouseClickEventHandler(object sender, _DMapXEvents_CustomObjMouseClickEvent e);

    ///<summary>
    ///_DMapXEvents_CustomObjMouseHitEventHandler
    ///</summary>
    public delegate void _DMapXEvents_CustomObjMouseHitEventHandler(object sender, _DMapXEvents_CustomObjMouseHitEvent e);

    ///<summary>
    ///_DMapXEvents_KeyDownEventHandler
    ///</summary>
    public delegate void _DMapXEvents_KeyDownEventHandler(object sender, _DMapXEvents_KeyDownEvent e);

    ///<summary>
    ///_DMapXEvents_KeyPressEventHandler
    ///</summary>
    public delegate void _DMapXEvents_KeyPressEventHandler(object sender, _DMapXEvents_KeyPressEvent e);

    ///<summary>
    ///_DMapXEvents_KeyUpEventHandler
    ///</summary>
    public delegate void _DMapXEvents_KeyUpEventHandler(object sender, _DMapXEvents_KeyUpEvent e);

    ///<summary>
    ///_DMapXEvents_MapLButtonDblClkEventHandler
    ///</summary>
    public delegate void _DMapXEvents_MapLButtonDblClkEventHandler(object sender, _DMapXEvents_MapLButtonDblClkEvent e);

    ///<summary>
    /// _DMapXEvents_MapLButtonDownEventHandler
    ///</summary>
    public delegate void _DMapXEvents_MapLButtonDownEventHandler(object sender, _DMapXEvents_MapLButtonDownEvent e);

    ///<summary>
    ///_DMapXEvents_MapLButtonUpEventHandler
    ///</summary>
    public delegate void _DMapXEvents_MapLButtonUpEventHandler(object sender, _DMapXEvents_MapLButtonUpEvent e);

    ///<summary>
    ///_DMapXEvents_MapMouseMoveEventHandler
    ///</summary>
    public delegate void _DMapXEvents_MapMouseMoveEventHandler(object sender, _DMapXEvents_MapMouseMoveEvent e);

    /// <summary>
    ///_DMapXEvents_MapMouseMoveExEventHandler
    /// </summary>
    public delegate void _DMapXEvents_MapMouseMoveExEventHandler(object sender, _DMapXEvents_MapMouseMoveExEvent e);

    ///<summary>
    ///_DMapXEvents_MapMoveEventHandler
    ///</summary>
    public delegate void _DMapXEvents_MapMoveEventHandler(object sender, _DMapXEvents_MapMoveEvent e);

    ///<summary>
    ///_DMapXEvents_MapTypeChangeEventHandler
    ///</summary>
    public delegate void _DMapXEvents_MapTypeChangeEventHandler(object sender, _DMapXEvents_MapTypeChangeEvent e);

    ///<summary>
    ///_DMapXEvents_MapZoomRateChangeEventHandler
    ///</summary>
    public delegate void _DMapXEvents_MapZoomRateChangeEventHandler(object sender, _DMapXEvents_MapZoomRateChangeEvent e);

    ///<summary>
    ///_DMapXEvents_MouseDownEventHandler
    ///</summary>
    public delegate void _DMapXEvents_MouseDownEventHandler(object sender, _DMapXEvents_MouseDownEvent e);

    ///<summary>
    ///_DMapXEvents_MouseMoveEventHandler
    ///</summary>
    public delegate void _DMapXEvents_MouseMoveEventHandler(object sender, _DMapXEvents_MouseMoveEvent e);

    ///<summary>
    ///_DMapXEvents_MouseUpEventHandler
    ///</summary>
    public delegate void _DMapXEvents_MouseUpEventHandler(object sender, _DMapXEvents_MouseUpEvent e);
}

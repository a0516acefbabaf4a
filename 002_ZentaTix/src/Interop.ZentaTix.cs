/*
 * Declares the managed view of a COM event interface that a map control fires, plus one delegate
 * per event so managed code can hold handlers with matching signatures. The interface is bound to
 * the COM side by its GUID, and each event is routed by its dispatch id rather than by its
 * position in the declaration. Each delegate repeats the parameter list of one interface member,
 * so the two must be changed together. An enum with a single member sits alongside them.
 */
namespace ZentaTix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// Because the interface is IDispatch-only, the control raises events through IDispatch::Invoke
    /// with a DispId, so the GUID and every DispId must match the control's type library exactly or
    /// events will not reach this sink.
    /// </summary>
    [ComImport(), Guid("A2E2CF7F-61A6-11D3-AAE2-00A0C9B465C8"), TypeLibType(TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DMapXEvents
    {
        /// <summary>
        /// The Map-prefixed mouse events hand over the pointer position as integer Longitude and
        /// Latitude. No conversion happens here, so their scale is whatever the control sends.
        /// </summary>
        [DispId(1)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void MapLButtonDown([In] short Flags, [In] int Longitude, [In] int Latitude);
        /// <summary>
        /// In this file, attribute order on a member varies, but it has no effect on how the member
        /// is bound.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(2)]
        void MapLButtonUp([In] short Flags, [In] int Longitude, [In] int Latitude);
        [DispId(3)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void MapMouseMove([In] short Flags, [In] int Longitude, [In] int Latitude);
        [DispId(4)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void MapLButtonDblClk([In] short Flags, [In] int Longitude, [In] int Latitude);
        /// <summary>
        /// MapTypeChange and MapZoomRateChange pass only the new value as a short. Any previous
        /// value has to be kept by the handler.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(5)]
        void MapTypeChange([In] short nMapType);
        [DispId(6)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void MapZoomRateChange([In] short nZoomRate);
        /// <summary>
        /// Hit and click events on custom objects carry only the object's integer id. Resolving it
        /// to an object is left to the handler.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(7)]
        void CustomObjMouseHit([In] int nCustomID);
        [DispId(8)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void CustomObjMouseClick([In] int nCustomID);
        /// <summary>
        /// MapMove, unlike the button events, has no Flags argument, so its handler gets
        /// coordinates only.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(9)]
        void MapMove([In] int Longitude, [In] int Latitude);
        /// <summary>
        /// CustomObjOutClick and MapUpdate take no arguments, so a handler that needs map state
        /// must query the control itself.
        /// </summary>
        [DispId(10)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void CustomObjOutClick();
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(11)]
        void MapUpdate();
        /// <summary>
        /// The negative DispIds on this member and the key, mouse and click members below are the
        /// standard OLE stock-event ids. They let containers treat these as ordinary control
        /// events.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(-609)]
        void ReadyStateChange();
        /// <summary>
        /// KeyAscii is passed by reference, so a value the handler assigns is written back to the
        /// control when the call returns.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(-603)]
        void KeyPress(ref short KeyAscii);
        /// <summary>
        /// KeyDown and KeyUp share one shape: a by-reference KeyCode the handler may overwrite, and
        /// a Shift value passed in only.
        /// </summary>
        [DispId(-602)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void KeyDown(ref short KeyCode, [In] short Shift);
        [DispId(-604)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void KeyUp(ref short KeyCode, [In] short Shift);
        /// <summary>
        /// The stock mouse events report x and y in pixels, as the stdole OLE_XPOS_PIXELS and
        /// OLE_YPOS_PIXELS aliases mark them. This differs from the longitude and latitude given by
        /// the Map-prefixed events.
        /// </summary>
        [DispId(-605)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void MouseDown([In] short Button, [In] short Shift, [In, ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [In, ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
        /// <summary>
        /// Only the order of the attributes on y differs from MouseDown and MouseUp. The
        /// marshalling is the same.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(-606)]
        void MouseMove([In] short Button, [In] short Shift, [In, ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS"), In] int y);
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(-607)]
        void MouseUp([In] short Button, [In] short Shift, [In, ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [In, ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(-600)]
        void Click();
        /// <summary>
        /// DispIds 12 and 13 are declared after the stock events. That is harmless because dispatch
        /// matches by id, not by slot.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(12)]
        void ContextMenuClick([In] int lngMenuId, [In] int lngLongitude, [In] int lngLatitude);
        /// <summary>
        /// This member extends MapMouseMove with a CustomID argument. A sink receives both events
        /// if the control fires both.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(13)]
        void MapMouseMoveEx([In] short Flags, [In] int Longitude, [In] int Latitude, [In] int CustomID);
    }

    /// <summary>
    /// The only member's value is at the very bottom of the int range, one above int.MinValue.
    /// </summary>
    public enum mxCustomId
    {
        mxCustomSubTemplate = -2147483647,
    }

    /// <summary>
    /// The delegates are hidden from COM, so they are only visible to managed code. Their parameter
    /// lists, including [In] and ref modifiers, mirror the interface members one for one.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DMapXEvents_ClickEventHandler();

    [ComVisible(false)]
    public delegate void _DMapXEvents_ContextMenuClickEventHandler([In] int lngMenuId, [In] int lngLongitude, [In] int lngLatitude);

    [ComVisible(false)]
    public delegate void _DMapXEvents_CustomObjMouseClickEventHandler([In] int nCustomID);

    [ComVisible(false)]
    public delegate void _DMapXEvents_CustomObjMouseHitEventHandler([In] int nCustomID);

    [ComVisible(false)]
    public delegate void _DMapXEvents_CustomObjOutClickEventHandler();

    /// <summary>
    /// The ref KeyCode must stay ref here. If it were passed by value, a handler's change could not
    /// flow back through the interface call.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DMapXEvents_KeyDownEventHandler(ref short KeyCode, [In] short Shift);

    /// <summary>
    /// As on the interface member, KeyAscii is by reference so a handler can replace the character.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DMapXEvents_KeyPressEventHandler(ref short KeyAscii);

    [ComVisible(false)]
    public delegate void _DMapXEvents_KeyUpEventHandler(ref short KeyCode, [In] short Shift);

    [ComVisible(false)]
    public delegate void _DMapXEvents_MapLButtonDblClkEventHandler([In] short Flags, [In] int Longitude, [In] int Latitude);

    [ComVisible(false)]
    public delegate void _DMapXEvents_MapLButtonDownEventHandler([In] short Flags, [In] int Longitude, [In] int Latitude);

    [ComVisible(false)]
    public delegate void _DMapXEvents_MapLButtonUpEventHandler([In] short Flags, [In] int Longitude, [In] int Latitude);

    [ComVisible(false)]
    public delegate void _DMapXEvents_MapMouseMoveEventHandler([In] short Flags, [In] int Longitude, [In] int Latitude);

    /// <summary>
    /// This delegate has the extra CustomID parameter that MapMouseMoveEx carries, so it cannot be
    /// used for plain MapMouseMove handlers.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DMapXEvents_MapMouseMoveExEventHandler([In] short Flags, [In] int Longitude, [In] int Latitude, [In] int CustomID);

    /// <summary>
    /// The two-argument shape of this delegate matches MapMove, which sends coordinates without
    /// Flags.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DMapXEvents_MapMoveEventHandler([In] int Longitude, [In] int Latitude);

    [ComVisible(false)]
    public delegate void _DMapXEvents_MapTypeChangeEventHandler([In] short nMapType);

    [ComVisible(false)]
    public delegate void _DMapXEvents_MapUpdateEventHandler();

    [ComVisible(false)]
    public delegate void _DMapXEvents_MapZoomRateChangeEventHandler([In] short nZoomRate);

    /// <summary>
    /// Here the attribute order on x is reversed compared with the interface member, but the
    /// marshalling is unchanged.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DMapXEvents_MouseDownEventHandler([In] short Button, [In] short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS"), In] int x, [In, ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);

    [ComVisible(false)]
    public delegate void _DMapXEvents_MouseMoveEventHandler([In] short Button, [In] short Shift, [In, ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [In, ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);

    [ComVisible(false)]
    public delegate void _DMapXEvents_MouseUpEventHandler([In] short Button, [In] short Shift, [In, ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [In, ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);

    /// <summary>
    /// This delegate matches the parameterless ReadyStateChange event. The new state is not passed,
    /// so handlers must read it from the control.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DMapXEvents_ReadyStateChangeEventHandler();
}

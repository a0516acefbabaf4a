namespace ZentaTix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The managed face of the _DMapXEvents source interface: one event per member. Subscribing
    /// through this interface on a COM object makes the runtime create the provider named in
    /// ComEventInterface, which advises a sink helper on the control's connection point.
    /// </summary>
    [ComEventInterface(typeof(_DMapXEvents), typeof(_DMapXEvents_EventProvider)), TypeLibType(TypeLibTypeFlags.FHidden), ComVisible(false)]
    public interface _DMapXEvents_Event
    {
        event _DMapXEvents_MapLButtonDownEventHandler MapLButtonDown;
        event _DMapXEvents_MapLButtonUpEventHandler MapLButtonUp;
        event _DMapXEvents_MapMouseMoveEventHandler MapMouseMove;
        event _DMapXEvents_MapLButtonDblClkEventHandler MapLButtonDblClk;
        event _DMapXEvents_MapTypeChangeEventHandler MapTypeChange;
        event _DMapXEvents_MapZoomRateChangeEventHandler MapZoomRateChange;
        event _DMapXEvents_CustomObjMouseHitEventHandler CustomObjMouseHit;
        event _DMapXEvents_CustomObjMouseClickEventHandler CustomObjMouseClick;
        event _DMapXEvents_MapMoveEventHandler MapMove;
        event _DMapXEvents_CustomObjOutClickEventHandler CustomObjOutClick;
        event _DMapXEvents_MapUpdateEventHandler MapUpdate;
        event _DMapXEvents_ReadyStateChangeEventHandler ReadyStateChange;
        event _DMapXEvents_KeyPressEventHandler KeyPress;
        event _DMapXEvents_KeyDownEventHandler KeyDown;
        event _DMapXEvents_KeyUpEventHandler KeyUp;
        event _DMapXEvents_MouseDownEventHandler MouseDown;
        event _DMapXEvents_MouseMoveEventHandler MouseMove;
        event _DMapXEvents_MouseUpEventHandler MouseUp;
        event _DMapXEvents_ClickEventHandler Click;
        event _DMapXEvents_ContextMenuClickEventHandler ContextMenuClick;
        event _DMapXEvents_MapMouseMoveExEventHandler MapMouseMoveEx;
    }
}

namespace ZentaTix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The coclass interface: the name a caller uses for the control, with _DMapX's Guid. Its
    /// members are _DMapX's and its events are _DMapXEvents_Event's.
    /// </summary>
    [ComImport(), Guid("A2E2CF7E-61A6-11D3-AAE2-00A0C9B465C8"), CoClass(typeof(MapXClass))]
    public interface MapX : _DMapX, _DMapXEvents_Event
    {
    }
}

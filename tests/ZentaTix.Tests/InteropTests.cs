/*
 * Checks by reflection that the COM interop declarations agree: matching GUIDs, matching dispatch
 * ids, and one event per sink method with the same parameter types. It then builds the event
 * provider named by ComEventInterfaceAttribute on _DMapXEvents_Event, passing it a
 * MapConnectionPoints object. The tests expect each handler added through the provider to add one
 * cookie to Cookies, and Raise to reach the advised handlers. They also expect removing a handler,
 * disposing the provider or finalizing it to drop cookies again.
 */
using System;
using System.Linq;
using System.Reflection;
using System.Runtime.InteropServices;
using Xunit;
using ZentaTix;
using ZentaTix.StandIns;

public class InteropBindingTests
{
    /// <summary>
    /// A member without DispIdAttribute makes the cast result null and the read fails, failing the
    /// test.
    /// </summary>
    static int DispId(MemberInfo member) => ((DispIdAttribute)Attribute.GetCustomAttribute(member, typeof(DispIdAttribute))).Value;

    [Fact]
    public void TheCoclassAndItsEventsMatchTheDispatchInterfaces()
    {
        // The coclass interface must share its GUID with the dispatch interface.
        Assert.Equal(typeof(_DMapX).GUID, typeof(MapX).GUID);
        Assert.Equal(typeof(MapXClass), ((CoClassAttribute)Attribute.GetCustomAttribute(typeof(MapX), typeof(CoClassAttribute))).CoClass);

        // Accessor methods are skipped because their properties are matched directly; Single fails
        // if the class has no member of that name or more than one.
        foreach (var member in typeof(_DMapX).GetMembers().Where(m => !(m is MethodInfo method && method.IsSpecialName)))
        {
            var same = typeof(MapXClass).GetMember(member.Name).Single();
            Assert.True(DispId(member) == DispId(same), member.Name);
        }

        var sink = typeof(_DMapXEvents).GetMethods();
        Assert.Equal(sink.Length, typeof(_DMapXEvents_Event).GetEvents().Length);
        foreach (var method in sink)
        {
            var handler = typeof(_DMapXEvents_Event).GetEvent(method.Name).EventHandlerType.GetMethod("Invoke");
            // The handler delegate's Invoke must take the same parameter types, by-ref ones
            // included.
            Assert.Equal(method.GetParameters().Select(p => p.ParameterType), handler.GetParameters().Select(p => p.ParameterType));
            Assert.NotNull(typeof(MapXClass).GetEvent(method.Name));
        }
    }
}

public class EventProviderTests
{
    readonly MapConnectionPoints control = new MapConnectionPoints();
    readonly _DMapXEvents_Event events;

    static readonly ComEventInterfaceAttribute eventInterface =
        (ComEventInterfaceAttribute)Attribute.GetCustomAttribute(typeof(_DMapXEvents_Event), typeof(ComEventInterfaceAttribute));

    // As the runtime does for a subscription on the control: the provider named on the interface.
    _DMapXEvents_Event NewProvider() => (_DMapXEvents_Event)Activator.CreateInstance(eventInterface.EventProvider, control);

    public EventProviderTests()
    {
        // Ensures the provider is tied to _DMapXEvents before any test subscribes.
        Assert.Equal(typeof(_DMapXEvents), eventInterface.SourceInterface);
        events = NewProvider();
    }

    [Fact]
    public void HandlersReceiveTheControlsArgumentsAndRefValuesFlowBack()
    {
        int[] moved = null;
        events.MapMove += (lon, lat) => moved = new[] { lon, lat };
        events.KeyPress += (ref short key) => key = 0;
        events.KeyDown += (ref short key, short shift) => key += shift;

        short pressed = 65, down = 40;
        control.Raise(sink => sink.MapMove(139767000, 35681000));
        control.Raise(sink => sink.KeyPress(ref pressed));
        control.Raise(sink => sink.KeyDown(ref down, 2));

        Assert.Equal(new[] { 139767000, 35681000 }, moved);
        Assert.Equal((short)0, pressed);
        // The KeyDown handler adds shift to the key, so 40 plus 2 gives 42.
        Assert.Equal((short)42, down);
    }

    [Fact]
    public void EachAddIsItsOwnSubscriptionAndRemoveUnadvisesExactlyOne()
    {
        int clicks = 0, updates = 0;
        _DMapXEvents_ClickEventHandler click = () => clicks++;
        // Removing before any add must be a no-op and leave no cookie.
        events.Click -= click;
        events.Click += click;
        events.Click += click;
        events.MapUpdate += () => updates++;
        var advised = control.Cookies.ToArray();
        // Two cookies for the same click delegate and one for MapUpdate, which is why one click is
        // counted twice.
        Assert.Equal(3, advised.Length);

        control.Raise(sink => sink.Click());
        Assert.Equal(2, clicks);

        events.Click -= click;
        // One removal drops only the first subscription; cookies are sorted because their order in
        // Cookies is not assumed.
        Assert.Equal(new[] { advised[1], advised[2] }, control.Cookies.OrderBy(c => c));
        // A new lambda is not equal to click, so nothing is removed and two cookies remain.
        events.Click -= () => clicks++;
        Assert.Equal(2, control.Cookies.Count);

        control.Raise(sink => { sink.Click(); sink.MapUpdate(); });
        Assert.Equal(3, clicks);
        Assert.Equal(1, updates);
    }

    [Fact]
    public void DisposeUnadvisesEveryHandlerAndLeavesTheProviderAsNew()
    {
        int hits = 0;
        events.MapLButtonDown += (flags, lon, lat) => hits++;
        events.MouseUp += (button, shift, x, y) => hits++;

        ((IDisposable)events).Dispose();
        Assert.Empty(control.Cookies);
        control.Raise(sink => sink.MapLButtonDown(0, 1, 2));
        Assert.Equal(0, hits);

        // After Dispose the same provider accepts new subscriptions.
        events.MapLButtonDown += (flags, lon, lat) => hits++;
        control.Raise(sink => sink.MapLButtonDown(0, 1, 2));
        Assert.Equal(1, hits);
    }

    /// <summary>
    /// NoInlining keeps the provider in this frame only, so nothing in the test method still holds
    /// it when the collector runs.
    /// </summary>
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    void SubscribeThroughAProviderNoOneKeeps()
    {
        NewProvider().Click += () => { };
    }

    [Fact]
    public void TheGarbageCollectorUnadvisesAProviderThatWasNeverDisposed()
    {
        SubscribeThroughAProviderNoOneKeeps();
        Assert.Single(control.Cookies);
        // The provider can only be found through its finalizer, so the test collects and then
        // waits for finalizers before expecting its cookie to be gone.
        GC.Collect();
        GC.WaitForPendingFinalizers();
        Assert.Empty(control.Cookies);
    }
}

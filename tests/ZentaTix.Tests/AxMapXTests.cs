/*
 * Tests the AxMapX ActiveX host in three ways. It hosts the control on a form with nothing real
 * behind it. It plants a proxy into the private ocx field so calls reach a fake control. It also
 * sweeps every public member by reflection to check that each one throws
 * InvalidActiveXStateException naming itself and its invoke kind. A second class calls
 * AxMapXEventMulticaster through the control's event interface and checks that each control event
 * becomes the matching .NET event, with the wrapper as sender, and that values handlers write to
 * ref arguments reach the caller.
 */
using System;
using System.Windows.Forms;
using AxZentaTix;
using Xunit;

public class AxMapXTests
{
    /// <summary>
    /// Subclass that exposes the protected AxHost hooks so the test can call them in order: attach
    /// interfaces, create the event sink, then detach it.
    /// </summary>
    class HostedAxMapX : AxMapX
    {
        public void Attach() => AttachInterfaces();
        public void Hook() => CreateSink();
        public void Unhook() => DetachSink();
    }

    /// <summary>
    /// Runs call, expects InvalidActiveXStateException, and compares its text with a new exception
    /// built for member and kind, so both the member name and the kind must match.
    /// </summary>
    static void AssertNotAttached(Action call, string member, AxHost.ActiveXInvokeKind kind)
    {
        var e = Assert.Throws<AxHost.InvalidActiveXStateException>(call);
        Assert.Equal(new AxHost.InvalidActiveXStateException(member, kind).ToString(), e.ToString());
    }

    [Fact]
    public void OnAFormWithoutTheControlEveryStepFailsQuietlyAndTheGuardStays()
    {
        using (var form = new Form())
        {
            var map = new HostedAxMapX();
            form.Controls.Add(map);
            // Checks the class id the host uses to create the control.
            Assert.Equal("{a2e2cf80-61a6-11d3-aae2-00a0c9b465c8}",
                ((AxHost.ClsidAttribute)Attribute.GetCustomAttribute(typeof(AxMapX), typeof(AxHost.ClsidAttribute))).Value);
            // With no working control behind that id, attach, hook and unhook must each return
            // without throwing, and afterwards CtlUpdate still reports that nothing is attached.
            map.Attach();
            map.Hook();
            map.Unhook();
            AssertNotAttached(() => map.CtlUpdate(), "CtlUpdate", AxHost.ActiveXInvokeKind.MethodInvoke);
        }
    }

    // Answers the control's GetCustomSubData by writing the entry's data into strData.
    class SubDataControl : System.Runtime.Remoting.Proxies.RealProxy
    {
        /// <summary>
        /// Proxies _DMapX so the transparent proxy can be cast to that interface.
        /// </summary>
        public SubDataControl() : base(typeof(ZentaTix._DMapX)) { }

        public override System.Runtime.Remoting.Messaging.IMessage Invoke(System.Runtime.Remoting.Messaging.IMessage message)
        {
            var call = (System.Runtime.Remoting.Messaging.IMethodCallMessage)message;
            var args = call.Args;
            // args[0] and args[1] are the two indexes and args[5] is the strData ref slot; indexes
            // 7 and 2 give "data 7/2".
            args[5] = "data " + args[0] + "/" + args[1];
            // Returns true and hands back the whole args array as out arguments, which is what
            // copies the ref values back to the caller.
            return new System.Runtime.Remoting.Messaging.ReturnMessage(true, args, args.Length, call.LogicalCallContext, call);
        }
    }

    [Fact]
    public void GetCustomSubDataHandsBackTheDataTheControlReads()
    {
        var map = new AxMapX();
        // Sets the private field directly so calls go to the proxy without the usual attach step.
        typeof(AxMapX).GetField("ocx", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance)
            .SetValue(map, new SubDataControl().GetTransparentProxy());
        short type = 0, subType = 0;
        string title = null, data = null;
        // type, subType and title keep their values because the proxy writes only slot 5.
        Assert.True(map.GetCustomSubData(7, 2, ref type, ref subType, ref title, ref data));
        Assert.Equal("data 7/2", data);
    }

    [Fact]
    public void EnabledFallsBackToTheBaseControl()
    {
        // No control is attached, yet Enabled can be set and read both ways, which is why the
        // member sweep below skips it.
        var map = new AxMapX();
        map.Enabled = false;
        Assert.False(map.Enabled);
        map.Enabled = true;
        Assert.True(map.Enabled);
    }

    /// <summary>
    /// Reflection wraps the thrown exception in TargetInvocationException, so the inner exception
    /// is rethrown through AssertNotAttached to check its name and kind.
    /// </summary>
    static void AssertNamesItself(System.Reflection.MethodInfo member, object[] args, string name, AxHost.ActiveXInvokeKind kind)
    {
        var e = Assert.Throws<System.Reflection.TargetInvocationException>(() => member.Invoke(new AxMapX(), args));
        AssertNotAttached(() => throw e.InnerException, name, kind);
    }

    /// <summary>
    /// Gives a zeroed value for value types and null otherwise, unwrapping by-ref types first; ref
    /// short gives (short)0 and ref string gives null.
    /// </summary>
    static object DefaultOf(Type type)
    {
        if (type.IsByRef)
            type = type.GetElementType();
        return type.IsValueType ? Activator.CreateInstance(type) : null;
    }

    [Fact]
    public void EveryMemberNamesItselfAndItsInvokeKindWhenNoControlIsAttached()
    {
        foreach (var property in typeof(AxMapX).GetProperties())
        {
            // Only members AxMapX declares itself, since inherited Control and AxHost members do
            // not raise this exception.
            if (property.DeclaringType != typeof(AxMapX) || property.Name == "Enabled")
                continue;
            AssertNamesItself(property.GetGetMethod(), new object[0], property.Name, AxHost.ActiveXInvokeKind.PropertyGet);
            if (property.CanWrite)
                AssertNamesItself(property.GetSetMethod(), new[] { DefaultOf(property.PropertyType) }, property.Name, AxHost.ActiveXInvokeKind.PropertySet);
        }
        foreach (var method in typeof(AxMapX).GetMethods())
        {
            // IsSpecialName drops property accessors and event add and remove methods; the
            // accessors are already covered by the property loop.
            if (method.DeclaringType != typeof(AxMapX) || method.IsSpecialName)
                continue;
            var args = Array.ConvertAll(method.GetParameters(), p => DefaultOf(p.ParameterType));
            AssertNamesItself(method, args, method.Name, AxHost.ActiveXInvokeKind.MethodInvoke);
        }
    }
}

/// <summary>
/// xUnit builds a new instance for each test, so every test starts with a fresh map and
/// multicaster.
/// </summary>
public class AxMapXEventMulticasterTests
{
    readonly AxMapX map = new AxMapX();
    /// <summary>
    /// Typed as the control's event interface so tests call it the way the control would.
    /// </summary>
    readonly ZentaTix._DMapXEvents control;

    public AxMapXEventMulticasterTests()
    {
        control = new AxMapXEventMulticaster(map);
    }

    [Fact]
    public void AMapEventReachesTheMatchingEventWithTheControlAsSender()
    {
        object sender = null;
        _DMapXEvents_MapLButtonDownEvent args = null;
        map.MapLButtonDown += (s, e) => { sender = s; args = e; };
        // Fails if the multicaster routes the call to the wrong event.
        map.MapLButtonUp += (s, e) => Assert.Fail("wrong event");

        control.MapLButtonDown(1, 139767000, 35681000);

        Assert.Same(map, sender);
        Assert.Equal((short)1, args.flags);
        Assert.Equal(139767000, args.longitude);
        Assert.Equal(35681000, args.latitude);
    }

    [Fact]
    public void MouseEventsArriveWithButtonShiftAndPosition()
    {
        _DMapXEvents_MouseUpEvent up = null;
        _DMapXEvents_MouseMoveEvent move = null;
        _DMapXEvents_MouseDownEvent down = null;
        map.MouseUpEvent += (s, e) => up = e;
        map.MouseMoveEvent += (s, e) => move = e;
        map.MouseDownEvent += (s, e) => down = e;

        control.MouseDown(1, 2, 30, 40);
        control.MouseMove(0, 4, 31, 41);
        control.MouseUp(2, 1, 32, 42);

        Assert.Equal(new object[] { (short)1, (short)2, 30, 40 }, new object[] { down.button, down.shift, down.x, down.y });
        Assert.Equal(new object[] { (short)0, (short)4, 31, 41 }, new object[] { move.button, move.shift, move.x, move.y });
        Assert.Equal(new object[] { (short)2, (short)1, 32, 42 }, new object[] { up.button, up.shift, up.x, up.y });
    }

    [Fact]
    public void KeyHandlersHandTheirValueBackToTheControl()
    {
        // Each handler rewrites its argument: 'a' becomes 'A', 65 plus shift 1 becomes 66, and the
        // key-up code becomes 0.
        map.KeyPressEvent += (s, e) => e.keyAscii = (short)char.ToUpper((char)e.keyAscii);
        map.KeyDownEvent += (s, e) => e.keyCode = (short)(e.keyCode + e.shift);
        map.KeyUpEvent += (s, e) => e.keyCode = 0;

        short ascii = (short)'a', down = 65, up = 65;
        control.KeyPress(ref ascii);
        control.KeyDown(ref down, 1);
        control.KeyUp(ref up, 0);

        Assert.Equal((short)'A', ascii);
        Assert.Equal((short)66, down);
        Assert.Equal((short)0, up);
    }

    [Fact]
    public void EventsWithoutPayloadGetArgumentsAndUnheardEventsDoNothing()
    {
        EventArgs args = null;
        map.MapUpdate += (s, e) => args = e;
        control.MapUpdate();
        Assert.NotNull(args);

        // Click, KeyPress and MapMouseMoveEx have no handlers here; calling them must not throw,
        // and key keeps 13.
        short key = 13;
        control.Click();
        control.KeyPress(ref key);
        control.MapMouseMoveEx(0, 1, 2, 3);
        Assert.Equal((short)13, key);
    }
}

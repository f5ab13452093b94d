/*
 * Tests the event provider that the attribute on __CPrinters_Event names, built around a test
 * double that stands for the source object's connection point. The double records each sink it is
 * given under a cookie, and the IID it was asked for. The tests then add and remove PrinterAdded
 * handlers, raise the event by calling a recorded sink directly, and check which handlers ran and
 * which cookies were unadvised.
 */
using System;
using System.Collections.Generic;
using System.Runtime.InteropServices;
using PrnCommand;
using Xunit;

public class EventProviderTests
{
    // Test double of the source object's connection point: it keeps the sinks it is given.
    class ConnectionPoint : UCOMIConnectionPoint, UCOMIConnectionPointContainer
    {
        /// <summary>
        /// Sinks are kept by cookie, so a test can call a given sink's PrinterAdded to raise the
        /// event the way the source would.
        /// </summary>
        public readonly Dictionary<int, object> Sinks = new Dictionary<int, object>();
        public readonly List<int> Unadvised = new List<int>();
        public Guid Iid;
        /// <summary>
        /// Advise pre-increments this counter, so the first sink gets cookie 101 and the second
        /// 102, the values the first test expects.
        /// </summary>
        int next = 100;

        /// <summary>
        /// Records the requested IID so a test can check which connection point the provider looked
        /// up. The double serves as both container and point.
        /// </summary>
        public void FindConnectionPoint(ref Guid riid, out UCOMIConnectionPoint ppCP) { Iid = riid; ppCP = this; }
        public void Advise(object pUnkSink, out int pdwCookie) { pdwCookie = ++next; Sinks.Add(pdwCookie, pUnkSink); }
        public void Unadvise(int dwCookie) { Unadvised.Add(dwCookie); Sinks.Remove(dwCookie); }
        /// <summary>
        /// The tests never reach these members, so they throw.
        /// </summary>
        public void EnumConnectionPoints(out UCOMIEnumConnectionPoints ppEnum) { throw new NotImplementedException(); }
        public void GetConnectionInterface(out Guid pIID) { throw new NotImplementedException(); }
        public void GetConnectionPointContainer(out UCOMIConnectionPointContainer ppCPC) { throw new NotImplementedException(); }
        public void EnumConnections(out UCOMIEnumConnections ppEnum) { throw new NotImplementedException(); }
    }

    static __CPrinters_Event Provider(ConnectionPoint cp)
    {
        // Finds the provider type through the event interface's attribute, then builds it with the
        // double as its one constructor argument.
        var attr = (ComEventInterfaceAttribute)Attribute.GetCustomAttribute(typeof(__CPrinters_Event), typeof(ComEventInterfaceAttribute));
        return (__CPrinters_Event)Activator.CreateInstance(attr.EventProvider, new object[] { cp });
    }

    [Fact]
    public void HandlersAreAdvisedRaisedAndRemovedByCookie()
    {
        var cp = new ConnectionPoint();
        var events = Provider(cp);
        var seen = new List<string>();
        __CPrinters_PrinterAddedEventHandler first = n => seen.Add("1:" + n);
        __CPrinters_PrinterAddedEventHandler second = n => seen.Add("2:" + n);

        events.PrinterAdded += first;
        events.PrinterAdded += second;

        // Adding a handler made the provider look up the connection point for the sink interface's
        // GUID.
        Assert.Equal(typeof(__CPrinters).GUID, cp.Iid);
        // Each += made its own Advise call, so each handler has its own sink. Raising through sink
        // 101 reaches only the first handler.
        Assert.Equal(new[] { 101, 102 }, cp.Sinks.Keys);
        ((__CPrinters)cp.Sinks[101]).PrinterAdded("Laser");
        Assert.Equal(new[] { "1:Laser" }, seen);

        events.PrinterAdded -= first;

        // Removing the first handler unadvises only its cookie, 101. Sink 102 still reaches the
        // second handler.
        Assert.Equal(new[] { 101 }, cp.Unadvised);
        ((__CPrinters)cp.Sinks[102]).PrinterAdded("Inkjet");
        Assert.Equal(new[] { "1:Laser", "2:Inkjet" }, seen);
    }

    [Fact]
    public void RemovingAHandlerNeverAddedChangesNothing()
    {
        var cp = new ConnectionPoint();
        var events = Provider(cp);
        // Removing a handler before any handler is added must not throw, and must not call
        // Unadvise.
        events.PrinterAdded -= n => { };
        events.PrinterAdded += n => { };

        // This lambda is a different delegate from the one added, so it matches no sink. Nothing
        // is unadvised, and the single sink stays.
        events.PrinterAdded -= n => { };

        Assert.Empty(cp.Unadvised);
        Assert.Single(cp.Sinks);
    }
}

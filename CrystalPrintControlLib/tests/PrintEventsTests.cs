// The control's events through the library's event provider and sink helpers, joined as the runtime
// joins them for a COM object, with the stand-in print control as the connection point container.
using System;
using System.Collections.Generic;
using System.Reflection;
using System.Runtime.InteropServices;
using CrystalPrintControlLib;
using CrystalPrintControlStandIn;
using Xunit;

public class PrintEventsTests
{
    [Fact]
    public void PrintJobReachesBothHandlersWithJobNumberErrorAndByteCounts()
    {
        CrystalPrintControl control = new PrintControl("Oficina");
        var events = new List<string>();
        control.PrintingProgress += bytes => events.Add("progress " + bytes);
        control.Finished += (jobId, error) => events.Add("finished " + jobId + " '" + error + "'");
        // Pages 2 and 3 give progress (2-2+1)*2048 = 2048 and (3-2+1)*2048 = 4096, then Finished
        // with job 1, this control's first job, and an empty error.
        control.SetPageRange(2, 3);
        control.PrintReport();
        Assert.Equal(new[] { "progress 2048", "progress 4096", "finished 1 ''" }, events);
    }

    [Fact]
    public void EachHandlerHasItsOwnConnectionAndRemovingOneLeavesTheOther()
    {
        CrystalPrintControl control = new PrintControl("Oficina");
        int first = 0, second = 0;
        _ICrystalPrintControlEvents_FinishedEventHandler firstHandler = (jobId, error) => first++;
        // Removing a handler before it was ever added must not throw, nor leave the handler
        // counted later.
        control.Finished -= firstHandler;
        control.Finished += firstHandler;
        control.Finished += (jobId, error) => second++;
        control.PrintReport();
        control.Finished -= firstHandler;
        // This second job reaches only the second handler, so first stays at 1 while second
        // reaches 2.
        control.PrintReport();
        Assert.Equal(1, first);
        Assert.Equal(2, second);
    }

    [Fact]
    public void DisposeUnadvisesEverySink()
    {
        var control = new PrintControl("Oficina");
        var providerType = typeof(_ICrystalPrintControlEvents_Event).GetCustomAttribute<ComEventInterfaceAttribute>().EventProvider;
        // A provider is made here as the control's Events property makes one, so the test can
        // dispose it.
        var provider = (_ICrystalPrintControlEvents_Event)Activator.CreateInstance(providerType, control);
        int calls = 0;
        provider.Finished += (jobId, error) => calls++;
        provider.PrintingProgress += bytes => calls++;
        ((IDisposable)provider).Dispose();
        // Dispose unadvised both sinks, so this job reaches no handler.
        control.PrintReport();
        Assert.Equal(0, calls);
        provider.Finished += (jobId, error) => calls++;
        // Subscribing after Dispose connects again, and only Finished is handled now, so the job
        // adds exactly one call.
        control.PrintReport();
        Assert.Equal(1, calls);
    }
}

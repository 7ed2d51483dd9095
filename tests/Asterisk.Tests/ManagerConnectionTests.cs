// The Asterisk.NET client against the PBX stand-in (stubs/Pbx, started by stubs/Pbx/service.sh): the way
// frmMain.GridExportAsterisk.vb InitAsteriskManager and oDialer use it.
using System;
using System.Threading;
using Asterisk.NET.Manager;
using Asterisk.NET.Manager.Action;
using Asterisk.NET.Manager.Event;
using Xunit;

public class ManagerConnectionTests
{
    [Fact]
    public void LoginOriginateAndTheCallsCdrReachesTheHandler()
    {
        var manager = new ManagerConnection("127.0.0.1", 5038, "admin", "<AMI_PASSWORD>") { PingInterval = 0, KeepAlive = true };
        // Environment.TickCount % 100000 makes the account code differ between runs, for example
        // "O|0|0|12345", so the handler can pick out this test's call.
        var account = "O|0|0|" + Environment.TickCount % 100000;
        CdrEvent got = null;
        var arrived = new ManualResetEventSlim();
        manager.Cdr += (sender, e) =>
        {
            // The handler sets got before it signals, so once Wait returns true the test thread
            // can read got.
            if (e.AccountCode == account && e.Destination == "400") { got = e; arrived.Set(); }
        };
        manager.Login();
        try
        {
            Assert.True(manager.IsConnected());
            var action = new OriginateAction
            {
                Channel = "Local/05550001122@from-internal", Exten = "400", Context = "from-internal", Priority = "1",
                CallerId = "77|O0|0|TEST<05550001122>", Timeout = 30000, Async = true, Account = account,
            };
            // The originate is async, so success only means the action was accepted; the answer
            // shows up only as the Cdr event.
            Assert.True(manager.SendAction(action, action.Timeout).IsSuccess());
            // The stand-in answers every other call (others may be dialling too), so one of these reaches queue 400.
            for (int i = 0; i < 5 && !arrived.Wait(25000); i++)
                Assert.True(manager.SendAction(action, action.Timeout).IsSuccess());
            Assert.True(arrived.Wait(25000), "no Cdr event for the answered call");
            Assert.Equal("ANSWERED", got.Disposition);
            Assert.Equal("05550001122", got.Src);
            Assert.True(got.BillableSeconds > 0);
            Assert.StartsWith("SIP/100-", got.DestinationChannel);
        }
        finally
        {
            // Logoff runs in finally, so the session is closed even when an assertion fails.
            manager.Logoff();
        }
        Assert.False(manager.IsConnected());
    }

    [Fact]
    public void AWrongPasswordIsRefusedAndNoActionCanBeSent()
    {
        var manager = new ManagerConnection("127.0.0.1", 5038, "admin", "wrong") { PingInterval = 0, KeepAlive = true };
        Assert.ThrowsAny<Exception>(() => manager.Login());
        Assert.False(manager.IsConnected());
        Assert.ThrowsAny<Exception>(() => manager.SendAction(new OriginateAction { Channel = "Local/1@from-internal", Exten = "400" }, 3000));
    }
}

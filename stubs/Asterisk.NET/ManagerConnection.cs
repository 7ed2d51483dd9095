// Stands in for the Asterisk.NET library's ManagerConnection (no registry serves that library):
// a client of the Asterisk Manager Interface (AMI) text protocol over TCP, with only the members
// the VB code uses: Login, Logoff, IsConnected, SendAction, PingInterval, KeepAlive and the Cdr event.
using System;
using System.Collections.Generic;
using System.IO;
using System.Net.Sockets;
using System.Security.Authentication;
using System.Text;
using System.Threading;
using Asterisk.NET.Manager.Action;
using Asterisk.NET.Manager.Event;
using Asterisk.NET.Manager.Response;

namespace Asterisk.NET.Manager
{
    public class ManagerConnection
    {
        readonly string host, username, password;
        readonly int port;
        readonly object sync = new object();
        readonly Dictionary<string, ManagerResponse> answers = new Dictionary<string, ManagerResponse>();
        TcpClient client;
        StreamWriter writer;
        Timer pinger;
        int actionCount;
        bool loggedIn, loggingOff;

        public ManagerConnection(string hostname, int port, string username, string password)
        {
            host = hostname; this.port = port; this.username = username; this.password = password;
        }

        /// <summary>Milliseconds between Ping actions while logged in; 0 sends none.</summary>
        public int PingInterval { get; set; } = 20000;

        /// <summary>Log in again when the server drops the connection (not after Logoff).</summary>
        public bool KeepAlive { get; set; } = true;

        public event EventHandler<CdrEvent> Cdr;

        public bool IsConnected()
        {
            lock (sync) return client != null && client.Connected && loggedIn;
        }

        /// <summary>Connects, reads the server greeting and logs in; throws when the server refuses.</summary>
        public void Login()
        {
            Disconnect();
            var c = new TcpClient();
            c.Connect(host, port);
            var stream = c.GetStream();
            var reader = new StreamReader(stream, new UTF8Encoding(false));
            stream.ReadTimeout = 10000;
            var greeting = reader.ReadLine();
            if (greeting == null || !greeting.StartsWith("Asterisk Call Manager"))
            {
                c.Close();
                throw new IOException("Not an Asterisk manager: " + greeting);
            }
            stream.ReadTimeout = Timeout.Infinite;
            lock (sync)
            {
                client = c;
                writer = new StreamWriter(stream, new UTF8Encoding(false)) { NewLine = "\r\n", AutoFlush = true };
                loggingOff = false;
            }
            new Thread(() => ReadLoop(c, reader)) { IsBackground = true, Name = "AMI reader" }.Start();

            var login = new LoginAction { Username = username, Secret = password };
            var rsp = Send(login, 10000);
            if (!rsp.IsSuccess())
            {
                Disconnect();
                throw new AuthenticationException("AMI login failed: " + rsp.Message);
            }
            lock (sync) loggedIn = true;
            if (PingInterval > 0)
                pinger = new Timer(_ => { try { Send(new PingAction(), PingInterval); } catch { } }, null, PingInterval, PingInterval);
        }

        public void Logoff()
        {
            lock (sync) loggingOff = true;
            try { if (IsConnected()) Send(new LogoffAction(), 3000); } catch { }
            Disconnect();
        }

        /// <summary>Sends the action and waits up to timeout ms for its response.</summary>
        public ManagerResponse SendAction(ManagerAction action, int timeout)
        {
            if (!IsConnected()) throw new InvalidOperationException("Not connected to the Asterisk manager");
            return Send(action, timeout);
        }

        ManagerResponse Send(ManagerAction action, int timeout)
        {
            string id;
            lock (sync)
            {
                if (writer == null) throw new InvalidOperationException("Not connected to the Asterisk manager");
                id = (++actionCount).ToString();
                answers[id] = null;
                writer.Write(action.Packet(id));
            }
            var until = DateTime.UtcNow.AddMilliseconds(timeout);
            lock (sync)
            {
                while (answers[id] == null)
                {
                    var left = until - DateTime.UtcNow;
                    if (left <= TimeSpan.Zero || client == null)
                    {
                        answers.Remove(id);
                        throw new TimeoutException("No response to " + action.Action + " within " + timeout + " ms");
                    }
                    Monitor.Wait(sync, left);
                }
                var rsp = answers[id];
                answers.Remove(id);
                return rsp;
            }
        }

        void ReadLoop(TcpClient c, StreamReader reader)
        {
            try
            {
                var packet = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
                string line;
                while ((line = reader.ReadLine()) != null)
                {
                    if (line.Length > 0)
                    {
                        int colon = line.IndexOf(':');
                        if (colon > 0) packet[line.Substring(0, colon).Trim()] = line.Substring(colon + 1).Trim();
                        continue;
                    }
                    if (packet.Count == 0) continue;
                    Dispatch(packet);
                    packet = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
                }
            }
            catch (IOException) { }
            catch (ObjectDisposedException) { }
            bool reconnect;
            lock (sync)
            {
                if (client != c) return;          // replaced by a newer Login
                reconnect = loggedIn && KeepAlive && !loggingOff;
                CloseSocket();
            }
            if (reconnect) new Thread(Reconnect) { IsBackground = true }.Start();
        }

        /// <summary>
        /// Only Response packets and Cdr events are used here; every other event packet is dropped,
        /// whereas the Asterisk.NET ManagerConnection raises its own events for many other event
        /// types.
        /// </summary>
        void Dispatch(Dictionary<string, string> packet)
        {
            if (packet.TryGetValue("Response", out var response))
            {
                packet.TryGetValue("ActionID", out var id);
                packet.TryGetValue("Message", out var message);
                lock (sync)
                {
                    if (id != null && answers.ContainsKey(id))
                    {
                        answers[id] = new ManagerResponse(response, message);
                        Monitor.PulseAll(sync);
                    }
                }
            }
            else if (packet.TryGetValue("Event", out var name) && name.Equals("Cdr", StringComparison.OrdinalIgnoreCase))
            {
                Cdr?.Invoke(this, new CdrEvent(packet));
            }
        }

        void Reconnect()
        {
            while (true)
            {
                Thread.Sleep(5000);
                lock (sync) if (loggingOff) return;
                try { Login(); return; } catch { }
            }
        }

        void Disconnect()
        {
            lock (sync) CloseSocket();
        }

        void CloseSocket()
        {
            pinger?.Dispose();
            pinger = null;
            try { client?.Close(); } catch { }
            client = null;
            writer = null;
            loggedIn = false;
            Monitor.PulseAll(sync);
        }
    }
}

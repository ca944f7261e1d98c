// Stand-in for AsterNET's ManagerConnection (the AsterNET library is not served): only the members
// RALVELIN.VOIP calls. It speaks Asterisk's manager protocol (AMI) over TCP for real: after the
// "Asterisk Call Manager/x.y" banner every packet is "Key: Value" lines ended by a blank line; actions
// carry an ActionID that their response repeats; packets with an "Event" key are events.
using System;
using System.Collections.Generic;
using System.IO;
using System.Net.Sockets;
using System.Text;
using System.Threading;
using AsterNET.Manager.Action;
using AsterNET.Manager.Event;
using AsterNET.Manager.Response;

namespace AsterNET.Manager
{
    public delegate void NewStateEventHandler(object sender, NewStateEvent e);
    public delegate void HangupEventHandler(object sender, HangupEvent e);
    public delegate void NewCallerIdEventHandler(object sender, NewCallerIdEvent e);

    public class ManagerException : Exception
    {
        public ManagerException(string message) : base(message) { }
    }

    public class AuthenticationFailedException : ManagerException
    {
        public AuthenticationFailedException(string message) : base(message) { }
    }

    public class ManagerConnection
    {
        private readonly string hostname, username, password;
        private readonly int port;
        private TcpClient tcp;
        private StreamWriter writer;
        private readonly object sync = new object();
        private readonly Dictionary<string, ManagerResponse> responses = new Dictionary<string, ManagerResponse>();
        private int lastActionId;

        public event NewStateEventHandler NewState;
        public event HangupEventHandler Hangup;
        public event NewCallerIdEventHandler NewCallerId;

        /// <summary>Milliseconds a response is waited for when the caller gives no limit.</summary>
        public int DefaultResponseTimeout { get; set; } = 2000;

        public ManagerConnection(string hostname, int port, string username, string password)
        {
            this.hostname = hostname;
            this.port = port;
            this.username = username;
            this.password = password;
        }

        public bool IsConnected()
        {
            return tcp != null && tcp.Connected;
        }

        /// <summary>Connects, reads the banner and logs in; throws AuthenticationFailedException when refused.</summary>
        public void Login()
        {
            tcp = new TcpClient();
            tcp.Connect(hostname, port);
            var stream = tcp.GetStream();
            var reader = new StreamReader(stream, new UTF8Encoding(false));
            writer = new StreamWriter(stream, new UTF8Encoding(false)) { NewLine = "\r\n", AutoFlush = true };
            string banner = reader.ReadLine();
            if (banner == null || !banner.StartsWith("Asterisk Call Manager", StringComparison.OrdinalIgnoreCase))
            {
                Close();
                throw new ManagerException("Unknown server protocol: " + banner);
            }
            var thread = new Thread(() => ReadLoop(reader)) { IsBackground = true, Name = "AMI reader" };
            thread.Start();
            var login = new LoginAction { Username = username, Secret = password };
            ManagerResponse response = SendAction(login, DefaultResponseTimeout);
            if (!response.IsSuccess())
            {
                Close();
                throw new AuthenticationFailedException(response.Message ?? "Authentication failed");
            }
        }

        public void Logoff()
        {
            if (!IsConnected()) return;
            try { SendAction(new LogoffAction(), DefaultResponseTimeout); }
            catch (Exception) { }
            Close();
        }

        public ManagerResponse SendAction(ManagerAction action)
        {
            return SendAction(action, DefaultResponseTimeout);
        }

        /// <summary>Sends the action and waits up to timeOut ms for the response with its ActionID.</summary>
        public ManagerResponse SendAction(ManagerAction action, int timeOut)
        {
            if (!IsConnected()) throw new ManagerException("Not connected to " + hostname + ":" + port);
            string id = Interlocked.Increment(ref lastActionId).ToString();
            var text = new StringBuilder();
            text.Append("Action: ").Append(action.Action).Append("\r\n");
            text.Append("ActionID: ").Append(id).Append("\r\n");
            foreach (var field in action.Fields())
                text.Append(field.Key).Append(": ").Append(field.Value).Append("\r\n");
            text.Append("\r\n");
            lock (sync)
            {
                writer.Write(text.ToString());
                DateTime until = DateTime.Now.AddMilliseconds(timeOut);
                ManagerResponse response;
                while (!responses.TryGetValue(id, out response))
                {
                    int left = (int)(until - DateTime.Now).TotalMilliseconds;
                    if (left <= 0 || !IsConnected())
                        throw new TimeoutException("No response to " + action.Action + " within " + timeOut + " ms");
                    Monitor.Wait(sync, Math.Min(left, 200));
                }
                responses.Remove(id);
                return response;
            }
        }

        private void Close()
        {
            try { tcp?.Close(); } catch (Exception) { }
            tcp = null;
        }

        private void ReadLoop(StreamReader reader)
        {
            var packet = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
            try
            {
                string line;
                while ((line = reader.ReadLine()) != null)
                {
                    if (line.Length > 0)
                    {
                        int colon = line.IndexOf(':');
                        if (colon > 0) packet[line.Substring(0, colon).Trim()] = line.Substring(colon + 1).Trim();
                        continue;
                    }
                    if (packet.Count > 0) Dispatch(packet);
                    packet = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
                }
            }
            catch (Exception) { }
            lock (sync) { Monitor.PulseAll(sync); }
        }

        private void Dispatch(Dictionary<string, string> packet)
        {
            if (packet.ContainsKey("Response"))
            {
                var response = new ManagerResponse(packet);
                lock (sync)
                {
                    responses[response.ActionId ?? ""] = response;
                    Monitor.PulseAll(sync);
                }
                return;
            }
            string name;
            if (!packet.TryGetValue("Event", out name)) return;
            try
            {
                switch (name.ToLowerInvariant())
                {
                    case "newstate":
                        NewState?.Invoke(this, new NewStateEvent(this, packet));
                        break;
                    case "hangup":
                        Hangup?.Invoke(this, new HangupEvent(this, packet));
                        break;
                    case "newcallerid":
                        NewCallerId?.Invoke(this, new NewCallerIdEvent(this, packet));
                        break;
                }
            }
            catch (Exception ex)
            {
                // A failing handler must not end the connection's reading (as in AsterNET).
                System.Diagnostics.Trace.WriteLine("AMI event handler failed: " + ex);
            }
        }
    }
}

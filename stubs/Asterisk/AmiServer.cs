// Stand-in for Asterisk's manager interface (AMI), which is not packaged here: a plain TCP text server on
// 127.0.0.1 (or the address given). It greets with the AMI banner, accepts a Login (checking the user and
// secret when they are given), answers Logoff, Ping, Originate and Monitor, and sends the events it is
// given to every logged-in client: from a file (--events FILE, to each client after its login) and from
// standard input. An event is a block of "Key: Value" lines ended by a blank line, e.g.
//   Event: Newstate
//   ChannelState: 5
//   CallerIDNum: 201
//   ConnectedLineNum: 22334455
//   Uniqueid: 1700000000.1
// Usage: mono Asterisk.exe [--address 127.0.0.1] [--port 5038] [--user U --secret S] [--events FILE] [--gap MS]
using System;
using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;

namespace Asterisk
{
    public class AmiServer
    {
        private readonly string user, secret;
        private TcpListener listener;
        private readonly List<Client> clients = new List<Client>();

        /// <summary>Event blocks sent to each client right after its login, GapMs apart.</summary>
        public List<string> LoginEvents { get; } = new List<string>();
        public int GapMs { get; set; } = 1000;
        /// <summary>Each action received, as its "Key: Value" text.</summary>
        public List<string> Actions { get; } = new List<string>();
        public int Port { get; private set; }

        public AmiServer(string user, string secret)
        {
            this.user = user;
            this.secret = secret;
        }

        /// <summary>Listens on address:port (0 takes a free port) and returns the port.</summary>
        public int Start(IPAddress address, int port)
        {
            listener = new TcpListener(address, port);
            listener.Start();
            Port = ((IPEndPoint)listener.LocalEndpoint).Port;
            new Thread(AcceptLoop) { IsBackground = true }.Start();
            return Port;
        }

        public void Stop()
        {
            listener.Stop();
            lock (clients)
                foreach (var c in clients) c.Tcp.Close();
        }

        /// <summary>Sends the event blocks of the text to every logged-in client.</summary>
        public void SendEvent(string text)
        {
            foreach (var block in ReadBlocks(new StringReader(text)))
                lock (clients)
                    foreach (var c in clients)
                        if (c.LoggedIn) c.Write(block);
        }

        private void AcceptLoop()
        {
            try
            {
                while (true)
                {
                    var tcp = listener.AcceptTcpClient();
                    var c = new Client(tcp);
                    lock (clients) clients.Add(c);
                    new Thread(() => Serve(c)) { IsBackground = true }.Start();
                }
            }
            catch (Exception) { }
        }

        private void Serve(Client c)
        {
            try
            {
                c.Writer.Write("Asterisk Call Manager/1.1\r\n");
                var reader = new StreamReader(c.Tcp.GetStream(), new UTF8Encoding(false));
                var packet = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
                var text = new StringBuilder();
                string line;
                while ((line = reader.ReadLine()) != null)
                {
                    if (line.Length > 0)
                    {
                        int colon = line.IndexOf(':');
                        if (colon > 0) packet[line.Substring(0, colon).Trim()] = line.Substring(colon + 1).Trim();
                        text.AppendLine(line);
                        continue;
                    }
                    if (packet.Count == 0) continue;
                    lock (Actions) Actions.Add(text.ToString());
                    Console.WriteLine("<< " + text.ToString().Replace("\n", "\n   ").TrimEnd());
                    if (!Answer(c, packet)) break;
                    packet = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
                    text.Clear();
                }
            }
            catch (Exception) { }
            lock (clients) clients.Remove(c);
            c.Tcp.Close();
        }

        /// <summary>Answers one action; False ends the session.</summary>
        private bool Answer(Client c, Dictionary<string, string> packet)
        {
            string action, id;
            packet.TryGetValue("Action", out action);
            packet.TryGetValue("ActionID", out id);
            action = (action ?? "").ToLowerInvariant();
            if (action == "login")
            {
                string u, s;
                packet.TryGetValue("Username", out u);
                packet.TryGetValue("Secret", out s);
                bool ok = (user == null || user == u) && (secret == null || secret == s);
                if (!ok)
                {
                    c.Write(Response("Error", id, "Authentication failed"));
                    return true;
                }
                c.Write(Response("Success", id, "Authentication accepted"));
                c.LoggedIn = true;
                if (LoginEvents.Count > 0)
                    new Thread(() =>
                    {
                        foreach (var e in LoginEvents) { Thread.Sleep(GapMs); c.Write(e); }
                    }) { IsBackground = true }.Start();
                return true;
            }
            if (!c.LoggedIn)
            {
                c.Write(Response("Error", id, "Permission denied"));
                return true;
            }
            switch (action)
            {
                case "logoff":
                    c.Write(Response("Goodbye", id, "Thanks for all the fish."));
                    return false;
                case "ping":
                    c.Write("Response: Success\r\nActionID: " + id + "\r\nPing: Pong\r\n\r\n");
                    return true;
                case "originate":
                    c.Write(Response("Success", id, "Originate successfully queued"));
                    return true;
                case "monitor":
                    c.Write(Response("Success", id, "Started monitoring channel"));
                    return true;
                default:
                    c.Write(Response("Error", id, "Invalid/unknown command"));
                    return true;
            }
        }

        private static string Response(string response, string id, string message)
        {
            return "Response: " + response + "\r\n" + (id == null ? "" : "ActionID: " + id + "\r\n") + "Message: " + message + "\r\n\r\n";
        }

        /// <summary>Reads "Key: Value" blocks ended by a blank line (or by the end of the text).</summary>
        public static List<string> ReadBlocks(TextReader input)
        {
            var blocks = new List<string>();
            var block = new StringBuilder();
            string line;
            while ((line = input.ReadLine()) != null)
            {
                if (line.Trim().Length == 0)
                {
                    if (block.Length > 0) blocks.Add(block.ToString() + "\r\n");
                    block.Clear();
                }
                else block.Append(line.Trim()).Append("\r\n");
            }
            if (block.Length > 0) blocks.Add(block.ToString() + "\r\n");
            return blocks;
        }

        private class Client
        {
            public readonly TcpClient Tcp;
            public readonly StreamWriter Writer;
            public volatile bool LoggedIn;

            public Client(TcpClient tcp)
            {
                Tcp = tcp;
                Writer = new StreamWriter(tcp.GetStream(), new UTF8Encoding(false)) { AutoFlush = true };
            }

            public void Write(string text)
            {
                lock (Writer)
                {
                    try { Writer.Write(text); } catch (Exception) { }
                }
            }
        }

        public static int Main(string[] args)
        {
            string address = "127.0.0.1", user = null, secret = null, events = null;
            int port = 5038, gap = 1000;
            for (int i = 0; i + 1 < args.Length; i += 2)
            {
                switch (args[i])
                {
                    case "--address": address = args[i + 1]; break;
                    case "--port": port = int.Parse(args[i + 1]); break;
                    case "--user": user = args[i + 1]; break;
                    case "--secret": secret = args[i + 1]; break;
                    case "--events": events = args[i + 1]; break;
                    case "--gap": gap = int.Parse(args[i + 1]); break;
                    default: Console.Error.WriteLine("unknown option " + args[i]); return 2;
                }
            }
            var server = new AmiServer(user, secret) { GapMs = gap };
            if (events != null)
                using (var f = File.OpenText(events)) server.LoginEvents.AddRange(ReadBlocks(f));
            server.Start(IPAddress.Parse(address), port);
            Console.WriteLine("Asterisk manager stand-in listening on " + address + ":" + server.Port);
            // Each block typed on standard input goes to the logged-in clients.
            var block = new StringBuilder();
            string line;
            while ((line = Console.In.ReadLine()) != null)
            {
                if (line.Trim().Length > 0) { block.Append(line.Trim()).Append("\r\n"); continue; }
                if (block.Length > 0) server.SendEvent(block.ToString() + "\r\n");
                block.Clear();
            }
            if (block.Length > 0) server.SendEvent(block.ToString() + "\r\n");
            // With no more input (e.g. started in the background) the server keeps running.
            Thread.Sleep(Timeout.Infinite);
            return 0;
        }
    }
}

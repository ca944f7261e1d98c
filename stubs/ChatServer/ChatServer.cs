// Stand-in for the chat server that RALVELIN.Chat's Chat_Client connects to (the server is not in the
// repo). It speaks Chat_Client's wire format: TCP, UTF-8, each message "ا" + event digit + software digit,
// then fields each after "،", every field ciphered with Poblic.Mdl_EncryptStr(value, "^").
// Events: 1 login, 2 logout, 3 send (fields: sender code, sender name, receivers "c1-c2" or "" for all,
// text), 5 pong, 6 list of users. It relays 1 and 2 to every client of the same software, 3 to the listed
// receivers (all others when none are listed), and answers 6 with "ا6s،E(code1-code2-...)" of the users
// logged in with that software. Messages to one client are written one per write, spaced apart, as the
// client reads each socket read as one message.
// Usage: mono ChatServer.exe [--address 127.0.0.1] [--port 2345]
using System;
using System.Collections.Concurrent;
using System.Collections.Generic;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading;

namespace ChatServer
{
    public class ChatServer
    {
        private const string Start = "ا", Sep = "،", Key = "^";
        private readonly RALVELIN.Public.Poblic cipher = new RALVELIN.Public.Poblic(System.Drawing.Color.Cyan, System.Drawing.Color.Cyan);
        private readonly List<Client> clients = new List<Client>();
        private TcpListener listener;

        /// <summary>Milliseconds between two messages written to the same client.</summary>
        public int GapMs { get; set; } = 60;
        public int Port { get; private set; }

        /// <summary>Listens on address:port (0 takes a free port) and returns the port.</summary>
        public int StartServer(IPAddress address, int port)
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
                foreach (var c in clients) c.Socket.Close();
        }

        private void AcceptLoop()
        {
            try
            {
                while (true)
                {
                    var c = new Client(listener.AcceptSocket(), GapMs);
                    lock (clients) clients.Add(c);
                    new Thread(() => Serve(c)) { IsBackground = true }.Start();
                }
            }
            catch (Exception) { }
        }

        private void Serve(Client c)
        {
            var buffer = new byte[8192];
            try
            {
                int n;
                while ((n = c.Socket.Receive(buffer)) > 0)
                {
                    // Messages that arrive in one read are told apart by their leading "ا" and event digit.
                    foreach (var message in Regex.Split(Encoding.UTF8.GetString(buffer, 0, n), "(?=" + Start + "[0-9])"))
                        if (message.StartsWith(Start)) Handle(c, message);
                }
            }
            catch (Exception) { }
            lock (clients) clients.Remove(c);
            c.Close();
        }

        private void Handle(Client from, string message)
        {
            string[] fields = message.Split(new[] { Sep }, StringSplitOptions.None);
            if (fields[0].Length < 3) return;
            char ev = fields[0][1], soft = fields[0][2];
            string code = fields.Length > 1 ? cipher.Mdl_DecryptStr(fields[1], Key) : "";
            Console.WriteLine("<< event " + ev + " software " + soft + " from user " + code);
            switch (ev)
            {
                case '1':
                    from.Code = code;
                    from.Software = soft;
                    from.LoggedIn = true;
                    ToSoftware(soft, message, null);
                    break;
                case '2':
                    from.LoggedIn = false;
                    ToSoftware(soft, message, null);
                    break;
                case '3':
                    string receivers = fields.Length > 3 ? cipher.Mdl_DecryptStr(fields[3], Key) : "";
                    var to = receivers.Split('-').Where(r => r.Trim() != "").ToList();
                    ToSoftware(soft, message, c => c != from && (to.Count == 0 || to.Contains(c.Code)));
                    break;
                case '6':
                    List<string> codes;
                    lock (clients) codes = clients.Where(c => c.LoggedIn && c.Software == soft).Select(c => c.Code).ToList();
                    from.Send(Start + "6" + soft + Sep + cipher.Mdl_EncryptStr(string.Join("-", codes), Key));
                    break;
            }
        }

        private void ToSoftware(char soft, string message, Func<Client, bool> which)
        {
            lock (clients)
                foreach (var c in clients)
                    if (c.LoggedIn && c.Software == soft && (which == null || which(c)))
                        c.Send(message);
        }

        private class Client
        {
            public readonly Socket Socket;
            public string Code = "";
            public char Software;
            public volatile bool LoggedIn;
            private readonly BlockingCollection<string> outbox = new BlockingCollection<string>();

            public Client(Socket socket, int gapMs)
            {
                Socket = socket;
                new Thread(() =>
                {
                    try
                    {
                        foreach (var m in outbox.GetConsumingEnumerable())
                        {
                            Socket.Send(Encoding.UTF8.GetBytes(m));
                            Thread.Sleep(gapMs);
                        }
                    }
                    catch (Exception) { }
                }) { IsBackground = true }.Start();
            }

            public void Send(string message)
            {
                try { outbox.Add(message); }
                catch (InvalidOperationException) { } // closed meanwhile
            }

            public void Close()
            {
                outbox.CompleteAdding();
                Socket.Close();
            }
        }

        public static int Main(string[] args)
        {
            string address = "127.0.0.1";
            int port = 2345;
            for (int i = 0; i + 1 < args.Length; i += 2)
            {
                if (args[i] == "--address") address = args[i + 1];
                else if (args[i] == "--port") port = int.Parse(args[i + 1]);
                else { Console.Error.WriteLine("unknown option " + args[i]); return 2; }
            }
            var server = new ChatServer();
            server.StartServer(IPAddress.Parse(address), port);
            Console.WriteLine("Chat server stand-in listening on " + address + ":" + server.Port);
            Thread.Sleep(Timeout.Infinite);
            return 0;
        }
    }
}

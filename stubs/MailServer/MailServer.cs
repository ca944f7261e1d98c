// Stand-in for the outside mail servers the e-mail part (RALVELIN.Email) talks to, which are not to be
// had here: a plain SMTP server and a POP3 server on 127.0.0.1 (or the address given). The SMTP side takes
// EHLO/HELO, AUTH PLAIN/LOGIN, MAIL FROM, RCPT TO, DATA, RSET, NOOP and QUIT and files each message, as
// sent, in the mailbox of every recipient. The POP3 side logs a mailbox in with USER/PASS (the login is the
// mailbox's address or its part before "@") and answers CAPA, STAT, LIST, UIDL, RETR, TOP, DELE, RSET,
// NOOP and QUIT; deleted messages leave the mailbox at QUIT. With a user and password given, only that
// login is accepted by either side; without, any login is.
// The product finds it through its e-mail settings (Email_User: Email_Server/Email_Port for SMTP,
// Email_Server_pop3/Email_Port_pop3 for POP3) set to 127.0.0.1 and the ports printed at start.
// Usage: mono MailServer.exe [--address 127.0.0.1] [--smtp 2525] [--pop3 2110] [--user U --pass P]
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;

namespace MailServer
{
    public class MailServer
    {
        private readonly string user, pass;
        private TcpListener smtp, pop3;
        private readonly Dictionary<string, List<string>> boxes = new Dictionary<string, List<string>>(StringComparer.OrdinalIgnoreCase);

        public int SmtpPort { get; private set; }
        public int Pop3Port { get; private set; }

        public MailServer(string user = null, string pass = null)
        {
            this.user = user;
            this.pass = pass;
        }

        /// <summary>Listens on address (port 0 takes a free port); SmtpPort and Pop3Port tell the ports taken.</summary>
        public void Start(IPAddress address, int smtpPort, int pop3Port)
        {
            smtp = new TcpListener(address, smtpPort);
            smtp.Start();
            SmtpPort = ((IPEndPoint)smtp.LocalEndpoint).Port;
            pop3 = new TcpListener(address, pop3Port);
            pop3.Start();
            Pop3Port = ((IPEndPoint)pop3.LocalEndpoint).Port;
            new Thread(() => AcceptLoop(smtp, Smtp)) { IsBackground = true }.Start();
            new Thread(() => AcceptLoop(pop3, Pop3)) { IsBackground = true }.Start();
        }

        public void Stop()
        {
            smtp.Stop();
            pop3.Stop();
        }

        /// <summary>The messages (as sent, CRLF lines) now in the mailbox of the address.</summary>
        public List<string> Mailbox(string address)
        {
            lock (boxes)
                return boxes.TryGetValue(address, out var box) ? new List<string>(box) : new List<string>();
        }

        private void AcceptLoop(TcpListener listener, Action<TcpClient> serve)
        {
            while (true)
            {
                TcpClient client;
                try { client = listener.AcceptTcpClient(); } catch (Exception) { return; }
                new Thread(() =>
                {
                    try { using (client) serve(client); } catch (Exception) { }
                }) { IsBackground = true }.Start();
            }
        }

        private bool LoginOk(string u, string p) => user == null || (u == user && p == pass);

        private static string Decode64(string s)
        {
            try { return Encoding.UTF8.GetString(Convert.FromBase64String(s.Trim())); } catch (FormatException) { return ""; }
        }

        private static Stream Open(TcpClient client, out StreamReader reader, out StreamWriter writer)
        {
            var stream = client.GetStream();
            // Latin-1 passes every byte of an 8-bit message through unchanged.
            reader = new StreamReader(stream, Encoding.GetEncoding(28591));
            writer = new StreamWriter(stream, Encoding.GetEncoding(28591)) { NewLine = "\r\n", AutoFlush = true };
            return stream;
        }

        private void Smtp(TcpClient client)
        {
            Open(client, out var r, out var w);
            w.WriteLine("220 localhost ESMTP mail stand-in");
            string from = null;
            var to = new List<string>();
            bool authed = user == null;
            string line;
            while ((line = r.ReadLine()) != null)
            {
                string verb = line.Split(' ')[0].ToUpperInvariant();
                string arg = line.Length > verb.Length ? line.Substring(verb.Length).Trim() : "";
                switch (verb)
                {
                    case "EHLO":
                        w.WriteLine("250-localhost");
                        w.WriteLine("250-8BITMIME");
                        w.WriteLine("250 AUTH PLAIN LOGIN");
                        break;
                    case "HELO": w.WriteLine("250 localhost"); break;
                    case "AUTH":
                        {
                            string[] a = arg.Split(' ');
                            string u, p;
                            if (a[0].ToUpperInvariant() == "PLAIN")
                            {
                                if (a.Length < 2) { w.WriteLine("334 "); a = new[] { "PLAIN", r.ReadLine() }; }
                                string[] parts = Decode64(a[1]).Split('\0');
                                u = parts.Length > 1 ? parts[1] : ""; p = parts.Length > 2 ? parts[2] : "";
                            }
                            else if (a[0].ToUpperInvariant() == "LOGIN")
                            {
                                if (a.Length > 1) u = Decode64(a[1]);
                                else { w.WriteLine("334 VXNlcm5hbWU6"); u = Decode64(r.ReadLine()); }
                                w.WriteLine("334 UGFzc3dvcmQ6");
                                p = Decode64(r.ReadLine());
                            }
                            else { w.WriteLine("504 unrecognized authentication type"); break; }
                            authed = LoginOk(u, p);
                            w.WriteLine(authed ? "235 authentication successful" : "535 authentication failed");
                            break;
                        }
                    case "MAIL":
                        if (!authed) { w.WriteLine("530 authentication required"); break; }
                        from = Address(arg); to.Clear(); w.WriteLine("250 OK"); break;
                    case "RCPT":
                        if (from == null) { w.WriteLine("503 MAIL first"); break; }
                        to.Add(Address(arg)); w.WriteLine("250 OK"); break;
                    case "DATA":
                        if (to.Count == 0) { w.WriteLine("503 RCPT first"); break; }
                        w.WriteLine("354 end data with <CR><LF>.<CR><LF>");
                        var data = new StringBuilder();
                        while ((line = r.ReadLine()) != null && line != ".")
                            data.Append(line.StartsWith(".") ? line.Substring(1) : line).Append("\r\n");
                        lock (boxes)
                            foreach (var rcpt in to)
                            {
                                if (!boxes.TryGetValue(rcpt, out var box)) boxes[rcpt] = box = new List<string>();
                                box.Add(data.ToString());
                            }
                        from = null; to.Clear();
                        w.WriteLine("250 OK queued");
                        break;
                    case "RSET": from = null; to.Clear(); w.WriteLine("250 OK"); break;
                    case "NOOP": w.WriteLine("250 OK"); break;
                    case "QUIT": w.WriteLine("221 bye"); return;
                    default: w.WriteLine("502 command not implemented"); break;
                }
            }
        }

        /// <summary>The address in "FROM:&lt;a@b&gt; SIZE=.." or "TO:&lt;a@b&gt;".</summary>
        private static string Address(string arg)
        {
            int i = arg.IndexOf(':');
            string s = (i >= 0 ? arg.Substring(i + 1) : arg).Trim();
            int lt = s.IndexOf('<'), gt = s.IndexOf('>');
            if (lt >= 0 && gt > lt) return s.Substring(lt + 1, gt - lt - 1);
            return s.Split(' ')[0];
        }

        /// <summary>The mailbox a POP3 login opens: the address itself, or the one whose part before "@" it is.</summary>
        private string BoxOf(string login)
        {
            lock (boxes)
            {
                if (boxes.ContainsKey(login) || login.Contains("@")) return login;
                return boxes.Keys.FirstOrDefault(k => k.Split('@')[0].Equals(login, StringComparison.OrdinalIgnoreCase)) ?? login;
            }
        }

        private void Pop3(TcpClient client)
        {
            Open(client, out var r, out var w);
            w.WriteLine("+OK POP3 mail stand-in ready");
            string login = null;
            List<string> msgs = null;   // the mailbox as it was at login
            var deleted = new HashSet<int>();
            string line;
            while ((line = r.ReadLine()) != null)
            {
                string[] a = line.Split(new[] { ' ' }, StringSplitOptions.RemoveEmptyEntries);
                string verb = a.Length > 0 ? a[0].ToUpperInvariant() : "";
                int n = a.Length > 1 && int.TryParse(a[1], out var k) ? k : 0;
                bool valid = msgs != null && n >= 1 && n <= msgs.Count && !deleted.Contains(n);
                switch (verb)
                {
                    case "CAPA": w.WriteLine("+OK"); w.WriteLine("USER"); w.WriteLine("UIDL"); w.WriteLine("TOP"); w.WriteLine("."); break;
                    case "USER": login = a.Length > 1 ? line.Substring(5).Trim() : ""; w.WriteLine("+OK"); break;
                    case "PASS":
                        if (login == null) { w.WriteLine("-ERR USER first"); break; }
                        if (!LoginOk(login, line.Length > 5 ? line.Substring(5) : "")) { w.WriteLine("-ERR invalid login"); login = null; break; }
                        login = BoxOf(login);
                        lock (boxes) msgs = boxes.TryGetValue(login, out var box) ? new List<string>(box) : new List<string>();
                        w.WriteLine("+OK " + msgs.Count + " messages");
                        break;
                    case "QUIT":
                        if (msgs != null)
                            lock (boxes)
                                if (boxes.TryGetValue(login, out var box))
                                    foreach (int d in deleted) box.Remove(msgs[d - 1]);
                        w.WriteLine("+OK bye");
                        return;
                    default:
                        if (msgs == null) { w.WriteLine("-ERR log in first"); break; }
                        switch (verb)
                        {
                            case "STAT":
                                var live = Live(msgs, deleted);
                                w.WriteLine("+OK " + live.Count() + " " + live.Sum(i => Size(msgs[i - 1])));
                                break;
                            case "LIST":
                            case "UIDL":
                                Func<int, string> item = i => i + " " + (verb == "LIST" ? Size(msgs[i - 1]).ToString() : Uid(msgs[i - 1]));
                                if (a.Length > 1) { w.WriteLine(valid ? "+OK " + item(n) : "-ERR no such message"); break; }
                                w.WriteLine("+OK");
                                foreach (int i in Live(msgs, deleted)) w.WriteLine(item(i));
                                w.WriteLine(".");
                                break;
                            case "RETR":
                            case "TOP":
                                if (!valid) { w.WriteLine("-ERR no such message"); break; }
                                w.WriteLine("+OK " + Size(msgs[n - 1]) + " octets");
                                var lines = msgs[n - 1].Split(new[] { "\r\n" }, StringSplitOptions.None).ToList();
                                if (lines.Count > 0 && lines[lines.Count - 1] == "") lines.RemoveAt(lines.Count - 1);
                                if (verb == "TOP")
                                {
                                    int head = lines.IndexOf("");
                                    int keep = a.Length > 2 && int.TryParse(a[2], out var t) ? t : 0;
                                    if (head >= 0) lines = lines.Take(Math.Min(lines.Count, head + 1 + keep)).ToList();
                                }
                                foreach (var l in lines) w.WriteLine(l.StartsWith(".") ? "." + l : l);
                                w.WriteLine(".");
                                break;
                            case "DELE":
                                if (!valid) { w.WriteLine("-ERR no such message"); break; }
                                deleted.Add(n); w.WriteLine("+OK deleted"); break;
                            case "RSET": deleted.Clear(); w.WriteLine("+OK"); break;
                            case "NOOP": w.WriteLine("+OK"); break;
                            default: w.WriteLine("-ERR unknown command"); break;
                        }
                        break;
                }
            }
        }

        private static IEnumerable<int> Live(List<string> msgs, HashSet<int> deleted) =>
            Enumerable.Range(1, msgs.Count).Where(i => !deleted.Contains(i));

        private static int Size(string msg) => msg.Length;

        private static string Uid(string msg)
        {
            using (var md5 = System.Security.Cryptography.MD5.Create())
                return BitConverter.ToString(md5.ComputeHash(Encoding.GetEncoding(28591).GetBytes(msg))).Replace("-", "");
        }

        public static int Main(string[] args)
        {
            string address = "127.0.0.1", user = null, pass = null;
            int smtpPort = 2525, pop3Port = 2110;
            for (int i = 0; i + 1 < args.Length; i += 2)
            {
                switch (args[i])
                {
                    case "--address": address = args[i + 1]; break;
                    case "--smtp": smtpPort = int.Parse(args[i + 1]); break;
                    case "--pop3": pop3Port = int.Parse(args[i + 1]); break;
                    case "--user": user = args[i + 1]; break;
                    case "--pass": pass = args[i + 1]; break;
                    default: Console.Error.WriteLine("unknown option " + args[i]); return 2;
                }
            }
            var server = new MailServer(user, pass);
            server.Start(IPAddress.Parse(address), smtpPort, pop3Port);
            Console.WriteLine("Mail stand-in: SMTP on " + address + ":" + server.SmtpPort + ", POP3 on " + address + ":" + server.Pop3Port);
            Thread.Sleep(Timeout.Infinite);
            return 0;
        }
    }
}

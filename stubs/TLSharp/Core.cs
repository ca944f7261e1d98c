// Stand-in for TLSharp.Core (TLSharp is not served, and Telegram's servers can't be reached from here):
// only the members RALVELIN.Telegram calls. Nothing is faked as coming from Telegram: the session file
// "<session user id>.dat" keeps the signed-in user and what this client gave the service (imported
// contacts, sent messages), and every answer is read back from it. The sign-in code the service would
// send to the phone is written to "<phone>.code" in the working folder.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net.Sockets;
using System.Text;
using System.Threading.Tasks;
using TeleSharp.TL;
using TeleSharp.TL.Contacts;
using TeleSharp.TL.Messages;

namespace TLSharp.Core
{
    public delegate TcpClient TcpClientConnectionHandler(string address, int port);

    public interface ISessionStore
    {
        void Save(Session session);
        Session Load(string sessionUserId);
    }

    /// <summary>Keeps each session in "&lt;session user id&gt;.dat" in the working folder.</summary>
    public class FileSessionStore : ISessionStore
    {
        public void Save(Session session)
        {
            File.WriteAllBytes(session.SessionUserId + ".dat", session.ToBytes());
        }

        public Session Load(string sessionUserId)
        {
            string file = sessionUserId + ".dat";
            return File.Exists(file) ? Session.FromBytes(File.ReadAllBytes(file), this, sessionUserId) : null;
        }
    }

    public class Session
    {
        public string SessionUserId { get; private set; }
        public ISessionStore Store { get; private set; }
        /// <summary>The signed-in user; Nothing until MakeAuthAsync succeeds.</summary>
        public TLUser TLUser { get; set; }
        public List<TLUser> Contacts { get; } = new List<TLUser>();
        public List<TLMessage> Messages { get; } = new List<TLMessage>();
        internal string PendingHash, PendingCode;
        internal int LastId;

        public Session(ISessionStore store, string sessionUserId)
        {
            Store = store;
            SessionUserId = sessionUserId;
        }

        public void Save()
        {
            Store.Save(this);
        }

        internal int NextId()
        {
            return ++LastId;
        }

        public byte[] ToBytes()
        {
            using (var m = new MemoryStream())
            using (var w = new BinaryWriter(m, Encoding.UTF8))
            {
                w.Write("TLSS1");
                w.Write(SessionUserId ?? "");
                w.Write(LastId);
                w.Write(PendingHash ?? "");
                w.Write(PendingCode ?? "");
                w.Write(TLUser != null);
                if (TLUser != null) WriteUser(w, TLUser);
                w.Write(Contacts.Count);
                foreach (var u in Contacts) WriteUser(w, u);
                w.Write(Messages.Count);
                foreach (var msg in Messages)
                {
                    w.Write(msg.id);
                    w.Write(msg.@out);
                    w.Write(msg.from_id ?? 0);
                    w.Write(((TLPeerUser)msg.to_id).user_id);
                    w.Write(msg.date);
                    w.Write(msg.message ?? "");
                }
                w.Flush();
                return m.ToArray();
            }
        }

        /// <summary>Reads a session written by ToBytes; bytes of another form (e.g. all zero) give an empty session.</summary>
        public static Session FromBytes(byte[] bytes, ISessionStore store, string sessionUserId)
        {
            var s = new Session(store, sessionUserId);
            try
            {
                using (var r = new BinaryReader(new MemoryStream(bytes), Encoding.UTF8))
                {
                    if (r.ReadString() != "TLSS1") return s;
                    r.ReadString();
                    s.LastId = r.ReadInt32();
                    s.PendingHash = NullIfEmpty(r.ReadString());
                    s.PendingCode = NullIfEmpty(r.ReadString());
                    if (r.ReadBoolean()) s.TLUser = ReadUser(r);
                    for (int i = r.ReadInt32(); i > 0; i--) s.Contacts.Add(ReadUser(r));
                    for (int i = r.ReadInt32(); i > 0; i--)
                    {
                        var msg = new TLMessage { id = r.ReadInt32(), @out = r.ReadBoolean(), from_id = r.ReadInt32() };
                        msg.to_id = new TLPeerUser { user_id = r.ReadInt32() };
                        msg.date = r.ReadInt32();
                        msg.message = r.ReadString();
                        s.Messages.Add(msg);
                    }
                }
            }
            catch (EndOfStreamException) { }
            return s;
        }

        private static string NullIfEmpty(string s)
        {
            return s == "" ? null : s;
        }

        private static void WriteUser(BinaryWriter w, TLUser u)
        {
            w.Write(u.id);
            w.Write(u.phone ?? "");
            w.Write(u.username ?? "");
            w.Write(u.first_name ?? "");
            w.Write(u.last_name ?? "");
        }

        private static TLUser ReadUser(BinaryReader r)
        {
            return new TLUser { id = r.ReadInt32(), phone = r.ReadString(), username = NullIfEmpty(r.ReadString()), first_name = r.ReadString(), last_name = r.ReadString() };
        }
    }

    public class TelegramClient
    {
        private readonly ISessionStore store;
        private readonly string sessionUserId;
        private Session session;

        public TelegramClient(int apiId, string apiHash, ISessionStore store = null, string sessionUserId = "session", TcpClientConnectionHandler handler = null)
        {
            this.store = store ?? new FileSessionStore();
            this.sessionUserId = sessionUserId;
        }

        /// <summary>Opens the session kept in the store (a new one when there is none).</summary>
        public Task<bool> ConnectAsync(bool reconnect = false)
        {
            session = store.Load(sessionUserId) ?? new Session(store, sessionUserId);
            return Task.FromResult(true);
        }

        public bool IsUserAuthorized()
        {
            return Open().TLUser != null;
        }

        public Task<string> SendCodeRequestAsync(string phoneNumber)
        {
            var s = Open();
            var random = new Random();
            s.PendingHash = Guid.NewGuid().ToString("N").Substring(0, 18);
            s.PendingCode = random.Next(10000, 99999).ToString();
            File.WriteAllText(phoneNumber + ".code", s.PendingCode);
            s.Save();
            return Task.FromResult(s.PendingHash);
        }

        public Task<TLUser> MakeAuthAsync(string phoneNumber, string phoneCodeHash, string code)
        {
            var s = Open();
            if (s.PendingHash == null || phoneCodeHash != s.PendingHash || code != s.PendingCode)
                throw new InvalidOperationException("PHONE_CODE_INVALID");
            s.TLUser = new TLUser { id = s.NextId(), phone = phoneNumber };
            s.PendingHash = null;
            s.PendingCode = null;
            s.Save();
            return Task.FromResult(s.TLUser);
        }

        /// <summary>Only the numbers this session knows (its own and its contacts) count as registered.</summary>
        public Task<bool> IsPhoneRegisteredAsync(string phoneNumber)
        {
            var s = Open();
            bool known = (s.TLUser != null && s.TLUser.phone == phoneNumber) || s.Contacts.Any(c => c.phone == phoneNumber);
            return Task.FromResult(known);
        }

        public Task<TLContacts> GetContactsAsync()
        {
            var result = new TLContacts();
            result.users.lists.AddRange(Authorized().Contacts);
            return Task.FromResult(result);
        }

        public Task<T> SendRequestAsync<T>(TLMethod methodToExecute)
        {
            var s = Authorized();
            var import = methodToExecute as TLRequestImportContacts;
            if (import == null) throw new NotSupportedException(methodToExecute.GetType().Name + " is not kept by this stand-in");
            var result = new TLImportedContacts();
            foreach (var c in import.contacts.lists)
            {
                var user = s.Contacts.FirstOrDefault(u => u.phone == c.phone);
                if (user == null)
                {
                    user = new TLUser { id = s.NextId(), phone = c.phone, first_name = c.first_name, last_name = c.last_name };
                    s.Contacts.Add(user);
                }
                result.users.lists.Add(user);
            }
            s.Save();
            return Task.FromResult((T)(object)result);
        }

        public Task<TLAbsUpdates> SendMessageAsync(TLAbsInputPeer peer, string message)
        {
            var s = Authorized();
            int to = ((TLInputPeerUser)peer).user_id;
            if (!s.Contacts.Any(c => c.id == to)) throw new InvalidOperationException("PEER_ID_INVALID");
            var sent = new TLMessage { id = s.NextId(), @out = true, from_id = s.TLUser.id, to_id = new TLPeerUser { user_id = to }, date = Now(), message = message };
            s.Messages.Add(sent);
            s.Save();
            return Task.FromResult<TLAbsUpdates>(new TLUpdateShortSentMessage { @out = true, id = sent.id, date = sent.date });
        }

        public Task<TLAbsDialogs> GetUserDialogsAsync()
        {
            var s = Authorized();
            var result = new TLDialogs();
            result.messages.lists.AddRange(s.Messages);
            result.users.lists.AddRange(s.Contacts);
            return Task.FromResult<TLAbsDialogs>(result);
        }

        /// <summary>The peer's messages, newest first: below max_id (0 = no bound), skipping offset, at most limit.</summary>
        public Task<TLAbsMessages> GetHistoryAsync(TLAbsInputPeer peer, int offset, int max_id, int limit)
        {
            var s = Authorized();
            int user = ((TLInputPeerUser)peer).user_id;
            var result = new TLMessages();
            result.messages.lists.AddRange(s.Messages
                .Where(m => ((TLPeerUser)m.to_id).user_id == user || m.from_id == user)
                .Where(m => max_id <= 0 || m.id < max_id)
                .OrderByDescending(m => m.id).Skip(offset).Take(limit));
            return Task.FromResult<TLAbsMessages>(result);
        }

        private Session Open()
        {
            if (session == null) throw new InvalidOperationException("Not connected: call ConnectAsync first");
            return session;
        }

        private Session Authorized()
        {
            var s = Open();
            if (s.TLUser == null) throw new InvalidOperationException("AUTH_KEY_UNREGISTERED");
            return s;
        }

        private static int Now()
        {
            return (int)(DateTime.UtcNow - new DateTime(1970, 1, 1)).TotalSeconds;
        }
    }
}

// Stand-in for TLSharp's TeleSharp.TL types (TLSharp is not served): only the types and fields that
// RALVELIN.Telegram uses, as plain data holders.
using System.Collections.Generic;

namespace TeleSharp.TL
{
    public abstract class TLObject { }
    public abstract class TLMethod : TLObject { }

    public class TLVector<T> : TLObject
    {
        public List<T> lists { get; set; } = new List<T>();
    }

    public abstract class TLAbsUser : TLObject { }
    public class TLUser : TLAbsUser
    {
        public int id { get; set; }
        public string phone { get; set; }
        public string username { get; set; }
        public string first_name { get; set; }
        public string last_name { get; set; }
        public long access_hash { get; set; }
    }

    public abstract class TLAbsInputPeer : TLObject { }
    public class TLInputPeerUser : TLAbsInputPeer
    {
        public int user_id { get; set; }
        public long access_hash { get; set; }
    }

    public abstract class TLAbsPeer : TLObject { }
    public class TLPeerUser : TLAbsPeer
    {
        public int user_id { get; set; }
    }

    public class TLInputPhoneContact : TLObject
    {
        public long client_id { get; set; }
        public string phone { get; set; }
        public string first_name { get; set; }
        public string last_name { get; set; }
    }

    public abstract class TLAbsMessage : TLObject { }
    public class TLMessage : TLAbsMessage
    {
        public int id { get; set; }
        public bool @out { get; set; }
        public int? from_id { get; set; }
        public TLAbsPeer to_id { get; set; }
        public int date { get; set; }
        public string message { get; set; }
    }

    public abstract class TLAbsUpdates : TLObject { }
    public class TLUpdateShortSentMessage : TLAbsUpdates
    {
        public bool @out { get; set; }
        public int id { get; set; }
        public int date { get; set; }
    }
}

namespace TeleSharp.TL.Contacts
{
    public class TLContacts : TLObject
    {
        public TLVector<TLAbsUser> users { get; set; } = new TLVector<TLAbsUser>();
    }

    public class TLRequestImportContacts : TLMethod
    {
        public TLVector<TLInputPhoneContact> contacts { get; set; }
    }

    public class TLImportedContacts : TLObject
    {
        public TLVector<TLAbsUser> users { get; set; } = new TLVector<TLAbsUser>();
    }
}

namespace TeleSharp.TL.Messages
{
    public abstract class TLAbsDialogs : TLObject { }
    public class TLDialogs : TLAbsDialogs
    {
        public TLVector<TLAbsMessage> messages { get; set; } = new TLVector<TLAbsMessage>();
        public TLVector<TLAbsUser> users { get; set; } = new TLVector<TLAbsUser>();
    }

    public abstract class TLAbsMessages : TLObject { }
    public class TLMessages : TLAbsMessages
    {
        public TLVector<TLAbsMessage> messages { get; set; } = new TLVector<TLAbsMessage>();
    }
}

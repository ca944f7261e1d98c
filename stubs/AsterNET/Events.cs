// Stand-in for AsterNET's manager events (the AsterNET library is not served): only the events and
// fields RALVELIN.VOIP reads. Each event keeps every "Key: Value" of its packet in Attributes.
using System.Collections.Generic;

namespace AsterNET.Manager.Event
{
    public class ManagerEvent
    {
        public ManagerEvent(object source, Dictionary<string, string> packet)
        {
            Source = source;
            Attributes = packet;
        }

        public object Source { get; private set; }
        public Dictionary<string, string> Attributes { get; private set; }

        protected string Get(string key)
        {
            string v;
            return Attributes.TryGetValue(key, out v) ? v : null;
        }

        public string Channel { get { return Get("Channel"); } }
        public string UniqueId { get { return Get("Uniqueid"); } }
        public string CallerIdNum { get { return Get("CallerIDNum"); } }
        public string CallerIdName { get { return Get("CallerIDName"); } }
    }

    public class NewStateEvent : ManagerEvent
    {
        public NewStateEvent(object source, Dictionary<string, string> packet) : base(source, packet) { }
        /// <summary>Asterisk's channel state number: 0 Down, 2 OffHook, 4 Ring, 5 Ringing, 6 Up.</summary>
        public string ChannelState { get { return Get("ChannelState"); } }
        public string Connectedlinenum { get { return Get("ConnectedLineNum"); } }
    }

    public class HangupEvent : ManagerEvent
    {
        public HangupEvent(object source, Dictionary<string, string> packet) : base(source, packet) { }
        public string Connectedlinenum { get { return Get("ConnectedLineNum"); } }
    }

    public class NewCallerIdEvent : ManagerEvent
    {
        public NewCallerIdEvent(object source, Dictionary<string, string> packet) : base(source, packet) { }
    }
}

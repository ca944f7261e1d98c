// Stand-in for AsterNET's manager actions and response (the AsterNET library is not served): only the
// actions RALVELIN.VOIP sends (Login and Logoff inside ManagerConnection, Originate, Monitor).
using System;
using System.Collections.Generic;

namespace AsterNET.Manager.Action
{
    public abstract class ManagerAction
    {
        public abstract string Action { get; }

        /// <summary>The "Key: Value" fields of the packet: every property that is set, but Action.</summary>
        internal IEnumerable<KeyValuePair<string, string>> Fields()
        {
            foreach (var p in GetType().GetProperties())
            {
                if (p.Name == "Action") continue;
                object v = p.GetValue(this, null);
                if (v == null) continue;
                string s = v is bool ? ((bool)v ? "true" : "false") : Convert.ToString(v, System.Globalization.CultureInfo.InvariantCulture);
                yield return new KeyValuePair<string, string>(p.Name, s);
            }
        }
    }

    public class LoginAction : ManagerAction
    {
        public override string Action { get { return "Login"; } }
        public string Username { get; set; }
        public string Secret { get; set; }
    }

    public class LogoffAction : ManagerAction
    {
        public override string Action { get { return "Logoff"; } }
    }

    public class OriginateAction : ManagerAction
    {
        public override string Action { get { return "Originate"; } }
        public string Channel { get; set; }
        public string Context { get; set; }
        public string Exten { get; set; }
        public string Priority { get; set; }
        public string CallerId { get; set; }
        public bool Async { get; set; }
        /// <summary>Milliseconds the channel may ring before the originate fails.</summary>
        public long Timeout { get; set; }
    }

    public class MonitorAction : ManagerAction
    {
        public override string Action { get { return "Monitor"; } }
        public string Channel { get; set; }
    }
}

namespace AsterNET.Manager.Response
{
    public class ManagerResponse
    {
        public ManagerResponse(Dictionary<string, string> packet)
        {
            Attributes = packet;
            string v;
            Response = packet.TryGetValue("Response", out v) ? v : null;
            Message = packet.TryGetValue("Message", out v) ? v : null;
            ActionId = packet.TryGetValue("ActionID", out v) ? v : null;
        }

        public string Response { get; private set; }
        public string Message { get; private set; }
        public string ActionId { get; private set; }
        public Dictionary<string, string> Attributes { get; private set; }

        public bool IsSuccess()
        {
            return string.Equals(Response, "Success", StringComparison.OrdinalIgnoreCase);
        }
    }
}

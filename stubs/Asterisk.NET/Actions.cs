// Stands in for the Asterisk.NET library's manager actions (no registry serves that library): each
// action is written as an AMI packet, "Action: Name" followed by one "Header: value" line per field.
using System.Text;

namespace Asterisk.NET.Manager.Action
{
    public abstract class ManagerAction
    {
        public abstract string Action { get; }

        protected virtual void AddFields(StringBuilder sb) { }

        protected static void Field(StringBuilder sb, string name, object value)
        {
            if (value != null) sb.Append(name).Append(": ").Append(value).Append("\r\n");
        }

        internal string Packet(string actionId)
        {
            var sb = new StringBuilder();
            Field(sb, "Action", Action);
            Field(sb, "ActionID", actionId);
            AddFields(sb);
            return sb.Append("\r\n").ToString();
        }

        public override string ToString()
        {
            var sb = new StringBuilder();
            Field(sb, "Action", Action);
            AddFields(sb);
            return sb.ToString();
        }
    }

    public class OriginateAction : ManagerAction
    {
        public override string Action => "Originate";
        public string Channel { get; set; }
        public string Exten { get; set; }
        public string Context { get; set; }
        public string Priority { get; set; }
        public string CallerId { get; set; }
        /// <summary>Ring time in milliseconds.</summary>
        public int Timeout { get; set; }
        public bool Async { get; set; }
        public string Account { get; set; }

        protected override void AddFields(StringBuilder sb)
        {
            Field(sb, "Channel", Channel);
            Field(sb, "Exten", Exten);
            Field(sb, "Context", Context);
            Field(sb, "Priority", Priority);
            Field(sb, "CallerID", CallerId);
            if (Timeout > 0) Field(sb, "Timeout", Timeout);
            Field(sb, "Async", Async ? "true" : "false");
            Field(sb, "Account", Account);
        }
    }

    class LoginAction : ManagerAction
    {
        public override string Action => "Login";
        public string Username, Secret;
        protected override void AddFields(StringBuilder sb)
        {
            Field(sb, "Username", Username);
            Field(sb, "Secret", Secret);
        }
    }

    class LogoffAction : ManagerAction
    {
        public override string Action => "Logoff";
    }

    class PingAction : ManagerAction
    {
        public override string Action => "Ping";
    }
}

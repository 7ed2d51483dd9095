// Stands in for the Asterisk.NET library's CdrEvent (no registry serves that library): the
// "Event: Cdr" packet the AMI server sends when a call detail record is posted.
using System.Collections.Generic;

namespace Asterisk.NET.Manager.Event
{
    public class CdrEvent
    {
        internal CdrEvent(IDictionary<string, string> fields)
        {
            string v;
            AccountCode = fields.TryGetValue("AccountCode", out v) ? v : null;
            Src = fields.TryGetValue("Source", out v) ? v : null;
            Destination = fields.TryGetValue("Destination", out v) ? v : null;
            DestinationChannel = fields.TryGetValue("DestinationChannel", out v) ? v : null;
            LastApplication = fields.TryGetValue("LastApplication", out v) ? v : null;
            Disposition = fields.TryGetValue("Disposition", out v) ? v : null;
            BillableSeconds = fields.TryGetValue("BillableSeconds", out v) && long.TryParse(v, out var s) ? s : 0;
        }

        public string AccountCode { get; }
        public string Src { get; }
        public string Destination { get; }
        public string DestinationChannel { get; }
        public string LastApplication { get; }
        public string Disposition { get; }
        public long BillableSeconds { get; }
    }
}

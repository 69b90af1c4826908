// Stand-in for LM.Auth (third-party, not served by any registry): LM.Auth.Models.LegiFieldSecurityResult,
// what the current user may read and write of each legislative file, by ResolutionID. Written from
// the callers in 020 (filled from JSON or entry by entry, read with TryGet).
using System.Collections.Generic;

namespace LM.Auth.Models
{
    public class LegiFieldSecurityResult
    {
        public Dictionary<long, bool> UserCanReadBody { get; set; } = new Dictionary<long, bool>();
        public Dictionary<long, bool> UserCanReadComments { get; set; } = new Dictionary<long, bool>();
        public Dictionary<long, bool> UserCanReadDiscussion { get; set; } = new Dictionary<long, bool>();
        public Dictionary<long, bool> UserCanWriteBody { get; set; } = new Dictionary<long, bool>();
        public Dictionary<long, bool> UserCanWriteComments { get; set; } = new Dictionary<long, bool>();
        public Dictionary<long, bool> UserCanWriteDiscussion { get; set; } = new Dictionary<long, bool>();
    }
}

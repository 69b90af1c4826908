// Stand-in for CoreApi.Shared (third-party streaming platform models, not served by any registry):
// CoreApi.Shared.Models.Streaming.Channel.ApiChannel, a live channel of the streaming platform.
// Written from the caller in 022 (ChannelGroup lists channels under a department name and reads
// none of their members).
namespace CoreApi.Shared.Models.Streaming.Channel
{
    public class ApiChannel
    {
    }
}

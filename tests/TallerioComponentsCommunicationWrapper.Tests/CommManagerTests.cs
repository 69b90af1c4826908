using System.Threading;
using NUnit.Framework;

namespace Tallerio.Components.CommunicationWrapper.Tests
{
    // The meeting server's client from its endpoint configuration (App.config), with no server to reach.
    [TestFixture]
    public class CommManagerTests
    {
        [Test]
        public void Dispose_EndsTheClientAfterItsHeartbeatTriedTheServer()
        {
            var manager = new CommManager("127.0.0.1");
            Thread.Sleep(300);

            Assert.DoesNotThrow(manager.Dispose);
            Assert.IsNull(manager.GetMeetingManagerEndpoint());
        }
    }
}

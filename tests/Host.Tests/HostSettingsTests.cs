using System.Net;
using System.Net.Sockets;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using NUnit.Framework;

namespace Host.Tests
{
    /// <summary>
    /// The remoting port and channel the host publishes on come from the system database (xApplication.HostPort,
    /// HostChannel). Each test sets them, starts the host, calls it, and puts the row back.
    /// </summary>
    [TestFixture]
    public class HostSettingsTests
    {
        HostProcess host;
        Application settings;
        int? savedPort, savedChannel;

        [SetUp]
        public void SaveSettings()
        {
            settings = HostProcess.ReadSettings();
            savedPort = settings.HostPort;
            savedChannel = settings.HostChannel;
        }

        [TearDown]
        public void StopHostAndRestoreSettings()
        {
            try
            {
                host?.Dispose();
                host = null;
            }
            finally
            {
                settings = HostProcess.ReadSettings();
                settings.HostPort = savedPort;
                settings.HostChannel = savedChannel;
                HostProcess.WriteSettings(settings);
            }
        }

        static int FreePort()
        {
            var listener = new TcpListener(IPAddress.Loopback, 0);
            listener.Start();
            int port = ((IPEndPoint)listener.LocalEndpoint).Port;
            listener.Stop();
            return port;
        }

        [Test]
        public void HostPublishesOnThePortOfXApplication()
        {
            int port = FreePort();
            settings.HostPort = port;
            HostProcess.WriteSettings(settings);

            host = HostProcess.Start(port);

            using (new RemotingClient(http: false, compressed: false))
                Assert.That(HostRemotingTests.LoginAnswer("tcp://localhost:" + port + "/ApplicationService").Message, Is.EqualTo(HostRemotingTests.LicenceMessage));
        }

        [Test]
        public void HttpChannelPublishesTheServicesUnderRem()
        {
            settings.HostChannel = (int)HostChannel.Http;
            HostProcess.WriteSettings(settings);

            host = HostProcess.Start(HostProcess.ConfiguredPort());

            using (new RemotingClient(http: true, compressed: true))
                Assert.That(HostRemotingTests.LoginAnswer("http://localhost:" + host.Port + "/ApplicationService.rem").Message, Is.EqualTo(HostRemotingTests.LicenceMessage));
        }
    }
}

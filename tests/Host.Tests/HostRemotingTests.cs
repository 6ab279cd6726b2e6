using System;
using System.Net;
using System.Net.Sockets;
using System.Runtime.Remoting;
using System.Threading;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.BE;
using NUnit.Framework;

namespace Host.Tests
{
    /// <summary>
    /// The host started by mono-service on the configured port; a remoting client calls the engine's
    /// ApplicationService there. Behind the licence check, Login's answer is the licence message.
    /// </summary>
    [TestFixture]
    public class HostRemotingTests
    {
        internal const string LicenceMessage = "No se ha encontrado una licencia de Expertis.";

        HostProcess host;

        [OneTimeSetUp]
        public void StartHost()
        {
            host = HostProcess.Start(HostProcess.ConfiguredPort());
        }

        [OneTimeTearDown]
        public void StopHost()
        {
            host?.Dispose();
        }

        /// <summary>Calls ApplicationService.Login at the URL through the registered client channel and returns the error it answers with.</summary>
        internal static Exception LoginAnswer(string url)
        {
            var service = (ApplicationService)Activator.GetObject(typeof(ApplicationService), url);
            Assert.That(RemotingServices.IsTransparentProxy(service), Is.True);
            // Called on a thread of its own whose logical call context is empty: NUnit keeps its test context
            // there (a MarshalByRefObject), which would otherwise travel with the call and be refused by the host.
            Exception answer = null;
            bool returned = false;
            var call = new Thread(() =>
            {
                try
                {
                    service.Login(new AuthenticationInfo(), Environment.MachineName, Guid.Empty, "Expertis");
                    returned = true;
                }
                catch (Exception e)
                {
                    answer = e;
                }
            });
            using (ExecutionContext.SuppressFlow())
                call.Start();
            Assert.That(call.Join(TimeSpan.FromSeconds(60)), Is.True, "Login did not answer within 60 s");
            Assert.That(returned, Is.False, "Login returned a session behind the licence check");
            return answer;
        }

        [Test]
        public void LoginAnswersThroughThePlainChannel()
        {
            using (new RemotingClient(http: false, compressed: false))
                Assert.That(LoginAnswer("tcp://localhost:" + host.Port + "/ApplicationService").Message, Is.EqualTo(LicenceMessage));
        }

        [Test]
        public void LoginAnswersThroughTheCompressedChannel()
        {
            using (new RemotingClient(http: false, compressed: true))
                Assert.That(LoginAnswer("tcp://localhost:" + host.Port + "/ApplicationService").Message, Is.EqualTo(LicenceMessage));
        }

        [Test]
        public void UnknownUriAnswersWithARemotingErrorAndTheHostServesOn()
        {
            using (new RemotingClient(http: false, compressed: true))
            {
                Exception answer = LoginAnswer("tcp://localhost:" + host.Port + "/NoSuchService");
                Assert.That(answer, Is.InstanceOf<RemotingException>());
                Assert.That(answer.Message, Does.Contain("NoSuchService"));
                Assert.That(LoginAnswer("tcp://localhost:" + host.Port + "/ApplicationService").Message, Is.EqualTo(LicenceMessage));
            }
        }

        /// <summary>
        /// The Shell's automatic mode finds the host by a UDP datagram to the remoting port: 17 bytes, the first 0
        /// (a request), the rest its address. The host answers with 1 and its own address.
        /// </summary>
        [Test]
        public void DiscoveryRequestIsAnsweredOnTheRemotingPort()
        {
            using (var socket = new Socket(AddressFamily.InterNetwork, SocketType.Dgram, ProtocolType.Udp))
            {
                socket.ReceiveTimeout = 3000;
                var request = new byte[17];
                IPAddress.Loopback.GetAddressBytes().CopyTo(request, 1);

                var answer = new byte[17];
                EndPoint from = new IPEndPoint(IPAddress.Any, 0);
                int length = 0;
                // UDP may lose a datagram, and the listener may open a moment after the TCP port: ask up to three times.
                for (int attempt = 1; length == 0; attempt++)
                {
                    socket.SendTo(request, new IPEndPoint(IPAddress.Loopback, host.Port));
                    try { length = socket.ReceiveFrom(answer, ref from); }
                    catch (SocketException) when (attempt < 3) { }
                }

                Assert.That(length, Is.EqualTo(17));
                Assert.That(answer[0], Is.EqualTo(1));
                Assert.That(((IPEndPoint)from).Port, Is.EqualTo(host.Port));
            }
        }
    }
}

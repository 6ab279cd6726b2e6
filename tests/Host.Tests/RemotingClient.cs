using System;
using System.Collections;
using System.Runtime.Remoting.Channels;
using System.Runtime.Remoting.Channels.Http;
using System.Runtime.Remoting.Channels.Tcp;

namespace Host.Tests
{
    /// <summary>
    /// A client channel registered for one call and unregistered after it, shaped as the Shell's
    /// (ExpertisApp.AddClientChannelSink, 095): binary formatter, then the compression sink when asked for.
    /// </summary>
    sealed class RemotingClient : IDisposable
    {
        readonly IChannel channel;

        public RemotingClient(bool http, bool compressed)
        {
            var props = new Hashtable { ["name"] = "Host.Tests.client" };
            // Compressed: the Shell's own client sink provider (095 GZipFormatterSink.vb, a Friend class).
            IClientChannelSinkProvider sinks = compressed
                ? (IClientChannelSinkProvider)Activator.CreateInstance(Type.GetType(
                    "Cyrinex.Expertis.Engine.UI.GZipBinClientChannelSinkProvider, Expertis.Engine.UI.WinControls", true), true, false)
                : new BinaryClientFormatterSinkProvider();
            channel = http ? (IChannel)new HttpClientChannel(props, sinks) : new TcpClientChannel(props, sinks);
            ChannelServices.RegisterChannel(channel, false);
        }

        public void Dispose()
        {
            ChannelServices.UnregisterChannel(channel);
        }
    }
}

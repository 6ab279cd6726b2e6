using System;
using System.Collections;
using System.IO;
using System.Runtime.Remoting.Channels;
using System.Runtime.Remoting.Channels.Http;
using System.Runtime.Remoting.Channels.Tcp;
using System.Runtime.Remoting.Messaging;
using Cyrinex.Expertis.Engine.Remoting;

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
            IClientChannelSinkProvider sinks = compressed
                ? (IClientChannelSinkProvider)new CompressedClientSinkProvider()
                : new BinaryClientFormatterSinkProvider();
            channel = http ? (IChannel)new HttpClientChannel(props, sinks) : new TcpClientChannel(props, sinks);
            ChannelServices.RegisterChannel(channel, false);
        }

        public void Dispose()
        {
            ChannelServices.UnregisterChannel(channel);
        }
    }

    /// <summary>
    /// The client half of the compressed path: sets the header GZipServerChannelSink (088) reads and deflates the
    /// request / inflates the answer with the program's StreamManger (090). The Shell's own client sink,
    /// GZipClientChannelSink in 095 (VB), takes this place once 095 compiles.
    /// </summary>
    sealed class CompressedClientSinkProvider : IClientChannelSinkProvider
    {
        public IClientChannelSinkProvider Next { get; set; }

        public IClientChannelSink CreateSink(IChannelSender channel, string url, object remoteChannelData)
        {
            return new BinaryClientFormatterSink(new CompressedClientSink(Next.CreateSink(channel, url, remoteChannelData)));
        }
    }

    sealed class CompressedClientSink : IClientChannelSink
    {
        readonly IClientChannelSink next;

        public CompressedClientSink(IClientChannelSink next)
        {
            this.next = next;
        }

        public IClientChannelSink NextChannelSink => next;

        public IDictionary Properties => null;

        public void ProcessMessage(IMessage msg, ITransportHeaders requestHeaders, Stream requestStream, out ITransportHeaders responseHeaders, out Stream responseStream)
        {
            requestHeaders["Compressed"] = true;
            using (var streams = new StreamManger(true, false))
            {
                requestStream = streams.GetOutgoingStream(requestStream);
                next.ProcessMessage(msg, requestHeaders, requestStream, out responseHeaders, out responseStream);
                responseStream = streams.GetIncomingStream(responseStream);
            }
        }

        // The formatter sink calls ProcessMessage only; the tests make synchronous calls.
        public void AsyncProcessRequest(IClientChannelSinkStack sinkStack, IMessage msg, ITransportHeaders headers, Stream stream)
        {
            throw new NotSupportedException();
        }

        public void AsyncProcessResponse(IClientResponseChannelSinkStack sinkStack, object state, ITransportHeaders headers, Stream stream)
        {
            throw new NotSupportedException();
        }

        public Stream GetRequestStream(IMessage msg, ITransportHeaders headers)
        {
            return null;
        }
    }
}

/*
 * Adds a .NET Remoting server sink that unwraps compressed and/or encrypted request streams ahead
 * of the binary formatter and wraps the response stream the same way. The provider chains
 * GZipServerChannelSink, then a BinaryServerFormatterSink, then the sink from the next provider,
 * picking the HTTP or other formatter protocol by channel type. For each request, the sink reads
 * the "Compressed", "EncryptKey" and "EncryptIV" transport headers and decrypts the Base64 key and
 * IV through ApplicationService.CryptoService. StreamManger then transforms the incoming and
 * outgoing streams around the call to the next sink. HostAppDomain.AddCall and SubtractCall
 * bracket every call.
 */
using System;
using System.Collections.Generic;
using System.Runtime.Remoting.Messaging;
using System.Security.Cryptography;
using System.Runtime.Remoting.Channels;


namespace Cyrinex.Expertis.Engine.BE
{
    public class GZipBinServerChannelSinkProvider : IServerChannelSinkProvider
    {
        #region IServerChannelSinkProvider Miembros

        /// <summary>
        /// Must be set before the channel calls CreateSink, because CreateSink dereferences it.
        /// </summary>
        public IServerChannelSinkProvider Next
        {
            get;
            set;
        }

        IServerChannelSink IServerChannelSinkProvider.CreateSink(IChannelReceiver channel)
        {
            if (channel is global::System.Runtime.Remoting.Channels.Http.HttpServerChannel)
            {
                return new GZipServerChannelSink(new BinaryServerFormatterSink(BinaryServerFormatterSink.Protocol.Http, this.Next.CreateSink(channel), channel));
            }
            else
            {
                return new GZipServerChannelSink(new BinaryServerFormatterSink(BinaryServerFormatterSink.Protocol.Other, this.Next.CreateSink(channel), channel));
            }
        }

        /// <summary>
        /// Adds no data to the channel data store.
        /// </summary>
        void IServerChannelSinkProvider.GetChannelData(IChannelDataStore channelData)
        {
        }

        #endregion
    }

    public class GZipServerChannelSink : IServerChannelSink, IChannelSinkBase
    {
        #region Member Variables

        private IServerChannelSink mNextSink;

        #endregion

        #region Constructors
        public GZipServerChannelSink(IServerChannelSink nextSink)
        {
            mNextSink = nextSink;
        }
        #endregion

        #region IChannelSinkBase Members

        /// <summary>
        /// This sink exposes no properties.
        /// </summary>
        global::System.Collections.IDictionary IChannelSinkBase.Properties
        {
            get { return null; }
        }
        #endregion
        #region IServerChannelSink Members

        /// <summary>
        /// Left empty. This sink never pushes itself onto the sink stack, so only ProcessMessage
        /// transforms streams.
        /// </summary>
        void IServerChannelSink.AsyncProcessResponse(IServerResponseChannelSinkStack sinkStack, object state, IMessage msg, ITransportHeaders headers, System.IO.Stream stream)
        {
        }

        System.IO.Stream IServerChannelSink.GetResponseStream(IServerResponseChannelSinkStack sinkStack, object state, IMessage msg, ITransportHeaders headers)
        {
            return null;
        }

        public IServerChannelSink NextChannelSink
        {
            get { return mNextSink; }
        }

        ServerProcessing IServerChannelSink.ProcessMessage(IServerChannelSinkStack sinkStack, IMessage requestMsg, ITransportHeaders requestHeaders, System.IO.Stream requestStream, out IMessage responseMsg, out ITransportHeaders responseHeaders, out System.IO.Stream responseStream)
        {
            // Este método se utiliza en cuanto llega una petición
            Cyrinex.Expertis.Engine.BE.HostAppDomain.AddCall();
            // The try block guarantees that SubtractCall balances AddCall even when header
            // decoding or the downstream call throws.
            try
            {
            // Compression is on only when the header is present and converts to true.
            bool doCompress = (requestHeaders["Compressed"] != null && Convert.ToBoolean(requestHeaders["Compressed"]));
            bool doEncrypt = false;
            string _key = requestHeaders["EncryptKey"] as string;
            SymmetricAlgorithm sa = null;
            // Encryption is switched on by the EncryptKey header alone. EncryptIV is read without
            // a check and is expected alongside it, since Convert.FromBase64String throws on null.
            if (_key != null)
            {
                doEncrypt = true;
                string _IV = requestHeaders["EncryptIV"] as string;
                
                sa = new RijndaelManaged();

                sa.Key = Cyrinex.Expertis.Engine.BE.ApplicationService.CryptoService.Decrypt(Convert.FromBase64String(_key));
                sa.IV = Cyrinex.Expertis.Engine.BE.ApplicationService.CryptoService.Decrypt(Convert.FromBase64String(_IV));
            }

            using (Cyrinex.Expertis.Engine.Remoting.StreamManger sm = new Cyrinex.Expertis.Engine.Remoting.StreamManger(doCompress, doEncrypt))
            {
                sm.Encryptor = sa;
                // The request is decoded before the next sink runs, because the formatter
                // downstream needs the plain serialized message.
                requestStream = sm.GetIncomingStream(requestStream);
                // Este método pasa a llamar al resto de cosas por ende, no se puede
                // descomprimir antes
                
                global::System.Runtime.Remoting.Channels.ServerProcessing sp = this.NextChannelSink.ProcessMessage(sinkStack, requestMsg, requestHeaders, requestStream, out responseMsg,
                                        out responseHeaders, out responseStream);

                // The response stream produced downstream is compressed and/or encrypted on the
                // way back out.
                responseStream = sm.GetOutgoingStream(responseStream);

                return sp;
            }
            }
            finally
            {
                Cyrinex.Expertis.Engine.BE.HostAppDomain.SubtractCall();
            }
        }

        #endregion
    }
}

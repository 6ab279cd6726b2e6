/*
 * Runs a TCP server that accepts sockets asynchronously and answers one serialized request per
 * connection. Each connection starts with a header: a compression flag byte, an encryption flag
 * byte and, when encrypted, a length-prefixed key blob and IV blob that
 * ApplicationService.CryptoService decrypts into a Rijndael key. The rest of the input is
 * decrypted, then inflated, and deserialized with BinaryFormatter into a RequestBase. The request
 * is sent to DataEngine according to its concrete type. The result, or any exception the engine
 * throws, is written back through a BinarySerializer over an output stream built in the
 * mirror-image order. The listener lives in one static field that Start, Stop and Restart share.
 */
using System;
using System.Net;
using System.Net.Sockets;
using Cyrinex.Expertis.Engine.Serialization;
using Cyrinex.Expertis.Engine.FastData;
using System.IO;
using System.Runtime.Serialization.Formatters.Binary;

namespace Cyrinex.Expertis.Engine.BE.FastData
{
    class FastDataService
    {
        /// <summary>
        /// Start overwrites this field, so Restart calls Stop first to release the old listener
        /// before a new one binds the port.
        /// </summary>
        private static TcpListener _listener;

        public static void Start(int port)
        {
            _listener = new TcpListener(IPAddress.Any, port);
            // Allows other sockets to bind the same address and port as this listener.
            _listener.ExclusiveAddressUse = false;
            _listener.Start();
            // Starts the accept loop. Each callback posts the next accept itself.
            _listener.BeginAcceptSocket(new AsyncCallback(AcceptSocketCallBack), _listener);
            Global.WriteToEventLog(System.Diagnostics.EventLogEntryType.Information, "FastDataService in port {0}", port);
        }

        public static void Restart(int port)
        {
            FastDataService.Stop();
            FastDataService.Start(port);
        }


        public static void Stop()
        {
            if (_listener != null)
                _listener.Stop();
            // Setting the field to null also makes a later Stop a no-op.
            _listener = null;
        }

        private static void AcceptSocketCallBack(IAsyncResult ar)
        {
            TcpListener listener = (TcpListener)ar.AsyncState;

            // Once the listener has been stopped, returns without posting another accept, which
            // ends the loop.
            if (!listener.Server.IsBound)
                return;

            // Posts the next accept before handling this socket, so new connections are accepted
            // while this one is still being processed.
            listener.BeginAcceptSocket(new AsyncCallback(AcceptSocketCallBack), listener);

                // IOExceptions, such as a peer closing the connection mid-stream, are dropped
                // without logging.
                try
                {
                    using (Socket s = listener.EndAcceptSocket(ar))
                    {
                        FastDataService.ProcessRequest(s);
                    }
                }
                catch (IOException)
                {
                }
                catch (Exception ex)
                {
                    // Exceptions of this inner thread are not transmited to the parent thred
                    Global.WriteToEventLog(ex, null);
                }

        }

        /// <summary>
        /// The per-connection header read by GetChannelConfiguration. The key and IV stay encrypted
        /// here until ProcessRequest decrypts them.
        /// </summary>
        struct ChannelConfig
        {
            public bool UseCompression;
            public bool UseEncryption;
            public byte[] EncryptedKey;
            public byte[] EncryptedIV;
        }

        private static Stream GetIncomingStream(Stream inputStream, ChannelConfig channelConfig,
            System.Security.Cryptography.RijndaelManaged RMCrypto)
        {
            // Decryption wraps the raw stream and inflation wraps that, so a client must compress
            // first and then encrypt.
            if (channelConfig.UseEncryption)
            {
                inputStream = new FixedLengthStream(inputStream, true);
                inputStream = new System.Security.Cryptography.CryptoStream(inputStream, RMCrypto.CreateDecryptor(), System.Security.Cryptography.CryptoStreamMode.Read);
            }
            if (channelConfig.UseCompression)
            {
                inputStream = new System.IO.Compression.DeflateStream(inputStream, System.IO.Compression.CompressionMode.Decompress);
            }
            return inputStream;
        }

        private static Stream GetOutgoingStream(Stream outputStream, ChannelConfig channelConfig,
            System.Security.Cryptography.RijndaelManaged RMCrypto)
        {
            // Encryption is innermost and compression outermost, so replies are compressed and
            // then encrypted, matching the incoming order.
            if (channelConfig.UseEncryption)
            {
                outputStream = new System.Security.Cryptography.CryptoStream(outputStream, RMCrypto.CreateEncryptor(), System.Security.Cryptography.CryptoStreamMode.Write);
            }
            if (channelConfig.UseCompression)
            {
                System.IO.Compression.DeflateStream dStream = new System.IO.Compression.DeflateStream(outputStream, System.IO.Compression.CompressionMode.Compress);
                // Buffers 8192 bytes at a time ahead of the deflate stream, so small serializer
                // writes reach the compressor in batches.
                outputStream = new System.IO.BufferedStream(dStream, 8192);
            }
            return outputStream;
        }

        private static void ProcessRequest(Socket socket)
        {
            // Does not own the socket, so disposing the request chain at the using below leaves
            // the socket open for the reply. The output NetworkStream created later does own it.
            Stream inputStream = new NetworkStream(socket, false);
            ChannelConfig channelConfig = GetChannelConfiguration(inputStream);

            System.Security.Cryptography.RijndaelManaged RMCrypto = null;
            if (channelConfig.UseEncryption)
            {
                RMCrypto = new System.Security.Cryptography.RijndaelManaged();
                // The key and IV arrive encrypted and are decrypted here before the decryptor or
                // encryptor is created.
                RMCrypto.Key = ApplicationService.CryptoService.Decrypt(channelConfig.EncryptedKey);
                RMCrypto.IV = ApplicationService.CryptoService.Decrypt(channelConfig.EncryptedIV);
            }
            RequestBase request;

            try
            {
                // Only the request is read inside this using. Disposing the chain releases the
                // wrappers and the non-owning stream, not the socket.
                using (inputStream = GetIncomingStream(inputStream, channelConfig, RMCrypto))
                {
                    request = GetRequest(inputStream);
                }
            }
            catch
            {
                // An empty using block disposes RMCrypto. It does nothing when RMCrypto is null,
                // as it is on unencrypted channels.
                using (RMCrypto) { }
                throw;
            }


            // When the request is null, nothing is sent back, and the caller's using closes the
            // socket.
            if (request == null)
            {
                using (RMCrypto) { }
                return;
            }


            Stream outputStream = new NetworkStream(socket, true);
            // The buffer is sized to the socket's send buffer.
            outputStream = new BufferedStream(outputStream, socket.SendBufferSize);

            outputStream = GetOutgoingStream(outputStream, channelConfig, RMCrypto);

            using (BinarySerializer serializer = new BinarySerializer(outputStream, true))
            {
                try
                {
                    try
                    {
                        // Puts the request's SessionId into the remoting call context under
                        // "SessionInformation" before any DataEngine call runs on this thread.
                        System.Runtime.Remoting.Messaging.CallContext.SetData("SessionInformation", new SessionInformation(request.SessionId, 0));

                        DataEngine biz = new DataEngine();

                        // Dispatches on the concrete request type. A request of any other type
                        // triggers no engine call and gets no reply data from this method.
                        if (request is FastDataRequest)
                        {
                            FastDataRequest fastDataRequest = request as FastDataRequest;
                            biz.RetrieveFormData(fastDataRequest.Action, fastDataRequest.RetrieveData, fastDataRequest.GoToData, fastDataRequest.ValueToFind, serializer);
                        }
                        else if (request is FastDataUpdateRequest)
                        {
                            FastDataUpdateRequest fastDataUpdateRequest = request as FastDataUpdateRequest;
                            biz.Update(fastDataUpdateRequest.UpdateData, fastDataUpdateRequest.RetrieveData, serializer);
                        }
                        else if (request is FastDataSearchRequest)
                        {
                            FastDataSearchRequest fastDataSearchRequest = request as FastDataSearchRequest;
                            biz.GetAdvancedSearchResults(fastDataSearchRequest.AdvancedSearchInfo, fastDataSearchRequest.Filter,
                                fastDataSearchRequest.AllColumns, fastDataSearchRequest.ViewName, serializer);
                        }
                    }
                    catch (Exception ex)
                    {
                        // Engine failures are serialized to the client as the reply instead of
                        // propagating to the accept callback.
                        serializer.Serialize(ex);
                    }
                }
                finally
                {
                    // RMCrypto is disposed even when serializing the reply throws.
                    using (RMCrypto) { }
                }
            }
        }

        private static RequestBase GetRequest(Stream inputStream)
        {
            BinaryFormatter bf = new BinaryFormatter();
            // A payload whose root object is not a RequestBase fails the cast. The exception then
            // passes through the catch in ProcessRequest.
            return (RequestBase)bf.Deserialize(inputStream);
        }

        /// <summary>
        /// Reads a 4-byte length in the machine's byte order, then that many bytes. For example, a
        /// prefix of 10 00 00 00 on a little-endian host gives a length of 16, so 16 bytes are
        /// read. A length of 0 returns an empty array, and a negative length makes the array
        /// allocation throw.
        /// </summary>
        private static byte[] ReadLengthAndBytes(Stream netStream)
        {
            int len = 0;
            // GetBytes(0) only serves to create a correctly sized 4-byte buffer.
            byte[] data = BitConverter.GetBytes(len);
            ReadAll(netStream, data, data.Length);
            len = BitConverter.ToInt32(data, 0);
            byte[] info = new byte[len];
            ReadAll(netStream, info, len);
            return info;
        }

        /// <summary>
        /// Loops because Read may return fewer bytes than requested. A read of 0 means the peer
        /// closed early and raises EndOfStreamException.
        /// </summary>
        private static void ReadAll(Stream stream, byte[] buffer, int count)
        {
            int offset = 0;
            while (offset < count)
            {
                int read = stream.Read(buffer, offset, count - offset);
                if (read <= 0)
                    throw new EndOfStreamException();
                offset += read;
            }
        }

        private static ChannelConfig GetChannelConfiguration(Stream netStream)
        {
            // Any nonzero byte counts as true. That includes the -1 that ReadByte returns at the
            // end of the stream.
            bool compression = Convert.ToBoolean(netStream.ReadByte());
            bool encryption = Convert.ToBoolean(netStream.ReadByte());

            ChannelConfig channelconfig = new ChannelConfig()
            {
                UseCompression = compression,
                UseEncryption = encryption
            };

            // The key blob must come before the IV blob, and both are sent only when encryption is
            // on.
            if (encryption)
            {
                channelconfig.EncryptedKey = ReadLengthAndBytes(netStream);
                channelconfig.EncryptedIV = ReadLengthAndBytes(netStream);
            }

            return channelconfig;
        }

    }
}

using System;
using System.IO;
using System.IO.Compression;
using System.Linq;
using System.Security.Cryptography;

namespace Cyrinex.Expertis.Engine.Remoting {
    public class StreamManger : IDisposable {
        private readonly bool _useCompression;

        private readonly bool _useEncryption;

        public StreamManger(bool useCompression, bool useEncryption) {
            _useCompression = useCompression;
            _useEncryption = useEncryption;
        }

        public Stream GetIncomingStream(Stream requestStream) {
            // With both options off, the caller's stream comes back unchanged rather than as a
            // copy.
            if (!_useEncryption && !_useCompression) {
                return requestStream;
            }

            if (_useEncryption) {
                // Use a buffered stream over the 
                // CryptoStream to get better performance
                requestStream = new BufferedStream(requestStream);
                // Encryptor must be set before this call when encryption is on.
                requestStream = new CryptoStream(requestStream, Encryptor.CreateDecryptor(), CryptoStreamMode.Read);
            }

            if (_useCompression) {
                requestStream = new DeflateStream(requestStream, CompressionMode.Decompress);
            }

            var ms = new MemoryStream();
            // Disposing the wrappers also closes the caller's stream.
            using (requestStream) {
                CopyStream(requestStream, ms);
            }
            // Rewind so the caller reads from the start.
            ms.Position = 0;

            return ms;
        }

        public Stream GetOutgoingStream(Stream responseStream) {
            if (!_useEncryption && !_useCompression) {
                return responseStream;
            }

            var ms = new MemoryStream();

            Stream msTmp = ms;

            if (_useEncryption) {
                // Encryption wraps first and compression outermost, so data is compressed and then
                // encrypted. GetIncomingStream must undo this in reverse: decrypt, then
                // decompress.
                msTmp = new CryptoStream(msTmp, Encryptor.CreateEncryptor(), CryptoStreamMode.Write);
            }

            if (_useCompression) {
                msTmp = new DeflateStream(msTmp, CompressionMode.Compress);
            }

            Stream resultStream;
            using (ms) {
                // Disposing the chain writes the final deflate block and cipher padding into ms.
                // Reading ms before this gives truncated data.
                using (msTmp) {
                    CopyStream(responseStream, msTmp);
                }

                byte[] bytes = ms.ToArray();
                resultStream = new MemoryStream(bytes, 0, bytes.Length, false, true);
            }

            return resultStream;
        }

        private void CopyStream(Stream sourceStream, Stream targetStream) {
            var buffer = new byte[8192];
            int bytesCopied = 0;

            while ((bytesCopied = sourceStream.Read(buffer, 0, buffer.Length)) != 0) {
                targetStream.Write(buffer, 0, bytesCopied);
            }
        }

        public SymmetricAlgorithm Encryptor { get; set; }

        #region Dispose

        public void Dispose() {
            Dispose(true);
            GC.SuppressFinalize(this);
        }

        ~StreamManger() {
            Dispose(false);
        }

        protected virtual void Dispose(bool disposing) {
            if (disposing) {
                if (Encryptor != null) {
                    Encryptor.Clear();
                    Encryptor = null;
                }
            }
        }

        #endregion
    }
}

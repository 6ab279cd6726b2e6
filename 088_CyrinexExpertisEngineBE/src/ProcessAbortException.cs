/*
 * Declares an internal, serializable exception type that carries only a message string.
 */
using System;
using System.Runtime.Serialization;

namespace Cyrinex.Expertis.Engine.BE {
    [Serializable()]
    internal class ProcessAbortException : Exception {
        public ProcessAbortException(string message) : base(message) { }
        /// <summary>
        /// Rebuilds the exception from its serialized data when it is deserialized.
        /// </summary>
        protected ProcessAbortException(SerializationInfo info, StreamingContext context) : base(info, context) { }
    }
}

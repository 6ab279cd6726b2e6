using System;

namespace Cyrinex.Expertis.Engine
{
    /// <summary>
    /// Excepción base.
    /// </summary>
    [Serializable()]
    public class eXpertisException : ApplicationException
    {
        /// <summary>
        /// Constructor el cual se le pasa el mensaje de error.
        /// </summary>
        /// <param name="message">Mensaje de error.</param>
        public eXpertisException(string message) : base(message)
        {
        }

        /// <summary>
        /// Constructor el cual se le pasa el mensaje de error y la excepción que la produjo.
        /// </summary>
        /// <param name="message">Mensaje de error.</param>
        /// <param name="innerException">Excepción que produjo el error.</param>
        public eXpertisException(string message, Exception innerException) : base(message, innerException)
        {
        }

        /// <summary>
        /// Constructor sin parámetros (parametros por defecto)
        /// </summary>
        public eXpertisException()
        {
        }

        /// <summary>
        /// Constructor
        /// </summary>
        public eXpertisException(System.Runtime.Serialization.SerializationInfo info, System.Runtime.Serialization.StreamingContext context) : base(info, context)
        {
        }
    }
}

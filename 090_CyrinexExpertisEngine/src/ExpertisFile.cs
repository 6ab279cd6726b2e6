using System;

namespace Cyrinex.Expertis.Engine {


    /// <summary>
    /// Representa un fichero
    /// </summary>
    [Serializable()]
    public class ExpertisFile {
        /// <summary>
        /// Nombre del fichero
        /// </summary>
        public string Name;

        /// <summary>
        /// Contenido del fichero
        /// </summary>
        public byte[] Content;

        /// <summary>
        /// Tipo de fichero
        /// </summary>
        public ExpertisFileType FileType;

        public DateTime CreationTimeUtc;

        public DateTime LastWriteTimeUtc;
    }//ExpertisFile

}

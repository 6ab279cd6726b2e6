/*
 * Holds an assembly name, a type name and a URI as three public fields, all set together by the
 * constructor without any checks.
 */
using System;

namespace Cyrinex.Expertis.Engine {
    [Serializable]
    public class RemType {
        #region Campos
        public string AssemblyName;
        public string TypeName;
        public string Uri;
        #endregion
		
        #region Constructores
        public RemType(string assemblyName, string typeName, string uri) {
            this.AssemblyName = assemblyName;
            this.TypeName = typeName;
            this.Uri = uri;
        }
        #endregion	
    }
}

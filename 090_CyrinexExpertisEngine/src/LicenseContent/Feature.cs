using System;

namespace Cyrinex.Expertis.Engine.LicenseContent
{
    /// <summary>
    /// Característica adicional de la licencia: un valor (por ejemplo, un número de empresas)
    /// identificado por FeatureID.
    /// </summary>
    [Serializable]
    public class Feature
    {
        public Guid FeatureID;
        public object Value;
    }
}

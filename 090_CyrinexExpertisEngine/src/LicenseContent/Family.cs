using System;

namespace Cyrinex.Expertis.Engine.LicenseContent
{
    /// <summary>
    /// Familia de un tipo del contenido de la licencia.
    /// </summary>
    [Serializable]
    public class Family
    {
        public string DescFamilia;
        public Subfamily[] Subfamilies;
    }
}

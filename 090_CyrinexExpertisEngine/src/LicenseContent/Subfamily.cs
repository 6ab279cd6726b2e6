using System;

namespace Cyrinex.Expertis.Engine.LicenseContent
{
    /// <summary>
    /// Subfamilia de una familia del contenido de la licencia.
    /// </summary>
    [Serializable]
    public class Subfamily
    {
        public string DescSubfamilia;
        public Article[] Articles;
    }
}

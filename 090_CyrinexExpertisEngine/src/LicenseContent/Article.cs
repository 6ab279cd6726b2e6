using System;

namespace Cyrinex.Expertis.Engine.LicenseContent
{
    /// <summary>
    /// Artículo del contenido de la licencia, con los programas que habilita.
    /// </summary>
    [Serializable]
    public class Article
    {
        public string DescArticulo;
        public string[] Programs;
    }
}

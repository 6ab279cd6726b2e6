using System;

namespace Cyrinex.Expertis.Engine.LicenseContent
{
    /// <summary>
    /// Tipo de módulo del contenido de la licencia, con sus familias (el Acerca de lo muestra como árbol).
    /// </summary>
    [Serializable]
    public class Type
    {
        public string DescTipo;
        public Family[] Families;
    }
}

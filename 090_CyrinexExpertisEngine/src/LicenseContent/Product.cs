using System;

namespace Cyrinex.Expertis.Engine.LicenseContent
{
    /// <summary>
    /// Producto adicional de la licencia con su propio límite de sesiones simultáneas.
    /// </summary>
    [Serializable]
    public class Product
    {
        public Guid ProductID;
        public string ProductName;
        public int ProductUsers;
    }
}

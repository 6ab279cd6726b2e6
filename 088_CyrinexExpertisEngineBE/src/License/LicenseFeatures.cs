using System;

namespace Cyrinex.Expertis.Engine.BE.License
{
    /// <summary>
    /// Claves de los números de licenciamiento
    /// </summary>
    public static class LicenseFeatures
    {
        /// <summary>
        /// Número de entreprises permitidas
        /// </summary>
        public static readonly Guid EntreprisesAllowedNumber = new Guid("0a9dc00c-b5ed-463f-b5c6-5dcbee6bc1d7");
    }
}

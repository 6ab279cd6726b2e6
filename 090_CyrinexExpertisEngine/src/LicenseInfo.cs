using System;
using Cyrinex.Expertis.Engine.LicenseContent;

namespace Cyrinex.Expertis.Engine
{
    /// <summary>
    /// Contenido de una licencia de Expertis. Se lee con XmlSerializer del XML firmado del fichero
    /// de licencia (LicenseManager comprueba la firma con PublicCspBlob antes de leerlo) y viaja al
    /// cliente por remoting.
    /// </summary>
    [Serializable]
    public class LicenseInfo
    {
        /// <summary>
        /// Producto de la Shell: las sesiones de productos que la licencia no nombra cuentan como
        /// sesiones de este producto.
        /// </summary>
        public static readonly Guid ExpertisShellProductId = new Guid("6f1f3c52-9a0e-4d1b-8c47-2b5e93a1d7c4");

        /// <summary>
        /// Clave pública (PUBLICKEYBLOB de CryptoAPI, en base 64) con la que se verifica la firma de
        /// la licencia.
        /// </summary>
        public static readonly string PublicCspBlob =
            "BgIAAACkAABSU0ExAAgAAAEAAQBhYXaQs3Eseig0cNDIJ2ZGfxKnMyzrzG14VjF93RJet37JEbM6p7J6ot8SBGqsymp9G/PffTyxcDB3NLTke3L610whgccasRauejbodATXd3gJ9QoaeJ8+5OEWbSnnGrs1FTvL7gTS66633DZlQ0XG6+SYQ26JwL4ZelHqwa91BLhdc+MNPa65rOgTne4iUudRMSB3GWIiGhTs2h1K/GTU2hxAskDDgsQ4RQzaoY1TKpbhbheCJk4QEl+g3pJ7W75zAbYYZehuJsMgPmE29VxAFOoYmVluVHBzO7isFj85HSj5Cm+1jzF0UvVXaBQ+rnb+WGkeaeS1ZC/A54BcCeXU";

        public string SerialCode;
        public string Provider;
        public string EnterpriseName;
        public string Machine;
        public int NUser;
        public bool ForDevelopment;
        public bool ForSaasServer;
        public DateTime InstallDate;
        public DateTime ExpirationDate;
        public string ForbiddenHash;
        public string[] Forbidden;
        public string[] Contents;
        public string[] Contents2;
        public Counter[] Counters;
        public Product[] AditionalProducts;
        public Feature[] Features;
    }
}

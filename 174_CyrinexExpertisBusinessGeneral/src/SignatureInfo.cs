using System;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// A file to sign (029's electronic invoices): the file read (FicheroFirmarOrigen), the
    /// signed file written (FicheroFirmarDestino), and what the signature states of its signer
    /// (InfoContactoFirma) and of the place it was signed (LocalizacionFirma).
    /// </summary>
    [Serializable]
    public class SignatureInfo
    {
        public string FicheroFirmarOrigen;
        public string FicheroFirmarDestino;
        public string InfoContactoFirma;
        public string LocalizacionFirma;
    }
}

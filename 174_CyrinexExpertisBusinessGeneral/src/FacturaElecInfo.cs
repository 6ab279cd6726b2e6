using System;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// The electronic invoicing settings (029's FrmParamFactElec): the folder of the PDF invoices,
    /// the folder of the Facturae XML files (the path of the Facturae model in the files'
    /// templates), whether the XML is signed as XAdES-XL (else XAdES-EPES), the timestamp server
    /// and whether the last certificate chosen is used again without asking.
    /// </summary>
    [Serializable]
    public class FacturaElecInfo
    {
        public string DirectorioFacturasPDF;
        public string DirectorioFacturasXML;
        public bool FormatXADESXL;
        public string URLServidorTS;
        public bool UsarUltimoCertificado;
    }
}

using System;
using System.Data;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;
using Cyrinex.Expertis.Engine.DAL;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// The electronic invoices' settings, kept as application parameters (tbParametro):
    /// DIRFACELEC the PDF folder, URLTSA the timestamp server, FEXADESXL the XAdES-XL format,
    /// FEULTCERT whether the last certificate is used again and FEIDCERT that certificate's
    /// serial number. The XML folder is the path (RutaFichero) of the Facturae model
    /// (FACTURAE) in the files' templates (tbFicherosModeloDetalle).
    /// </summary>
    public static class FacturaElec
    {
        public const string ParamDirectorioPDF = "DIRFACELEC";
        public const string ParamServidorTS = "URLTSA";
        public const string ParamXadesXL = "FEXADESXL";
        public const string ParamUsarUltimoCert = "FEULTCERT";
        public const string ParamUltimoCert = "FEIDCERT";
        public const string ModeloFacturae = "FACTURAE";

        [Task]
        public static bool GetUseLastCert(object data, ServiceProvider services)
        {
            return new Parametro().Logico(ParamUsarUltimoCert);
        }

        [Task]
        public static string GetLastCerID(object data, ServiceProvider services)
        {
            return new Parametro().Texto(ParamUltimoCert);
        }

        [Task]
        public static void SaveLastCerID(string data, ServiceProvider services)
        {
            new Parametro().ActualizarValor(ParamUltimoCert, data);
        }

        [Task]
        public static bool GetUseXADESXL(object data, ServiceProvider services)
        {
            return new Parametro().Logico(ParamXadesXL);
        }

        /// <summary>The settings as they are stored; the XML folder is empty when no Facturae model has a path.</summary>
        [Task]
        public static FacturaElecInfo LoadFacturaElecInfo(object data, ServiceProvider services)
        {
            Parametro p = new Parametro();
            FacturaElecInfo info = new FacturaElecInfo();
            info.DirectorioFacturasPDF = p.Texto(ParamDirectorioPDF);
            info.URLServidorTS = p.Texto(ParamServidorTS);
            info.FormatXADESXL = p.Logico(ParamXadesXL);
            info.UsarUltimoCertificado = p.Logico(ParamUsarUltimoCert);
            info.DirectorioFacturasXML = string.Empty;
            DataTable dt = ModeloFacturaeRutas();
            foreach (DataRow dr in dt.Rows)
            {
                if (!dr.IsNull("RutaFichero") && Convert.ToString(dr["RutaFichero"]).Length > 0)
                {
                    info.DirectorioFacturasXML = Convert.ToString(dr["RutaFichero"]);
                    break;
                }
            }
            return info;
        }

        /// <summary>Stores the settings: the parameters, and the XML folder into the Facturae model's rows that have a path.</summary>
        [Task]
        public static void SaveFacturaElecInfo(FacturaElecInfo data, ServiceProvider services)
        {
            Parametro p = new Parametro();
            p.ActualizarValor(ParamDirectorioPDF, data.DirectorioFacturasPDF);
            p.ActualizarValor(ParamServidorTS, data.URLServidorTS);
            p.ActualizarValor(ParamXadesXL, data.FormatXADESXL ? "1" : "0");
            p.ActualizarValor(ParamUsarUltimoCert, data.UsarUltimoCertificado ? "1" : "0");
            if (!string.IsNullOrEmpty(data.DirectorioFacturasXML))
            {
                DataTable dt = ModeloFacturaeRutas();
                foreach (DataRow dr in dt.Rows)
                {
                    if (!dr.IsNull("RutaFichero") && Convert.ToString(dr["RutaFichero"]).Length > 0)
                        dr["RutaFichero"] = data.DirectorioFacturasXML;
                }
                AdminData.SetData(dt, false);
            }
        }

        private static DataTable ModeloFacturaeRutas()
        {
            Filter f = new Filter();
            f.Add(new StringFilterItem("IDTipoFichero", ModeloFacturae));
            return AdminData.GetEntityData("FicherosModeloDetalle", f);
        }
    }
}

using System;
using System.Collections.Generic;
using System.Data;
using System.Globalization;
using System.Xml;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// The import of the European Central Bank's (BCE) daily reference rates, the currency screen's
    /// action "Importar Divisas BCE".
    /// </summary>
    public partial class Moneda
    {
        /// <summary>
        /// Reads the ECB's daily rates file (one euro in each currency) from the address of the
        /// parameter URLDIVBCE (seeded with the ECB's; a path or a file: address reads a copy) and
        /// puts its rates into the currencies (ActualizarDivisasBCE).
        /// </summary>
        [Task]
        public static void ImportarFicheroDivisasBCE(object data, ServiceProvider services)
        {
            string xml;
            using (var client = new System.Net.WebClient())
            {
                client.Encoding = System.Text.Encoding.UTF8;
                xml = client.DownloadString(new Parametro().UrlDivisasBCE());
            }
            ProcessServer.ExecuteTask<string>(ActualizarDivisasBCE, xml, services);
        }

        /// <summary>
        /// Puts the rates of an ECB rates file (its Cube of a date: one euro is "rate" units of each
        /// "currency") into the currencies found in it by their ISO code (else their code): the
        /// value of one unit in the internal currencies A and B (CambioA, CambioB) and the file's
        /// date (FechaCambio), and the same rates as the currency's history of that date. The euro
        /// counts with rate 1; A and B must be in the file. The currencies not in it keep theirs.
        /// </summary>
        [Task]
        public static void ActualizarDivisasBCE(string data, ServiceProvider services)
        {
            var doc = new XmlDocument();
            doc.LoadXml(data);
            XmlElement dia = null;
            foreach (XmlNode n in doc.GetElementsByTagName("*"))
            {
                if (n.LocalName == "Cube" && n is XmlElement && ((XmlElement)n).HasAttribute("time")) { dia = (XmlElement)n; break; }
            }
            if (dia == null) ApplicationService.GenerateError("El fichero de divisas del BCE no tiene cambios.");
            DateTime fecha = DateTime.ParseExact(dia.GetAttribute("time"), "yyyy-MM-dd", CultureInfo.InvariantCulture);

            var porEuro = new Dictionary<string, double>(StringComparer.OrdinalIgnoreCase) { { "EUR", 1d } };
            foreach (XmlNode n in dia.ChildNodes)
            {
                var cubo = n as XmlElement;
                if (cubo == null || !cubo.HasAttribute("currency")) continue;
                porEuro[cubo.GetAttribute("currency")] = double.Parse(cubo.GetAttribute("rate"), CultureInfo.InvariantCulture);
            }

            Moneda monedas = new Moneda();
            DataTable dt = monedas.Filter(new Filter());
            double rA = PorEuro(porEuro, dt, new Parametro().MonedaInternaA());
            double rB = PorEuro(porEuro, dt, new Parametro().MonedaInternaB());

            HistoricoMoneda historico = new HistoricoMoneda();
            foreach (DataRow dr in dt.Rows)
            {
                double r;
                if (!porEuro.TryGetValue(CodigoBCE(dr), out r)) continue;
                dr["CambioA"] = rA / r;
                dr["CambioB"] = rB / r;
                dr["FechaCambio"] = fecha;

                DataTable h = historico.SelOnPrimaryKey(dr["IDMoneda"], fecha);
                if (h.Rows.Count == 0)
                {
                    h = historico.AddNew();
                    h.Rows.Add(h.NewRow());
                    h.Rows[0]["IDMoneda"] = dr["IDMoneda"];
                    h.Rows[0]["Fecha"] = fecha;
                }
                h.Rows[0]["CambioA"] = dr["CambioA"];
                h.Rows[0]["CambioB"] = dr["CambioB"];
                h.Rows[0]["Año"] = fecha.Year;
                h.Rows[0]["Mes"] = fecha.Month;
                historico.Update(h);
            }
            monedas.Update(dt);
        }

        /// <summary>How many units of the currency one euro is worth in the file; an error when it is not there.</summary>
        private static double PorEuro(Dictionary<string, double> porEuro, DataTable monedas, string IDMoneda)
        {
            DataRow[] dr = monedas.Select("IDMoneda = '" + IDMoneda.Replace("'", "''") + "'");
            double r;
            if (dr.Length == 0 || !porEuro.TryGetValue(CodigoBCE(dr[0]), out r))
            {
                ApplicationService.GenerateError("La moneda | no está en el fichero de divisas del BCE.", IDMoneda);
                return 0;
            }
            return r;
        }

        private static string CodigoBCE(DataRow moneda)
        {
            string iso = Convert.ToString(moneda["CodigoISO"]).Trim();
            return iso.Length > 0 ? iso : Convert.ToString(moneda["IDMoneda"]).Trim();
        }
    }
}

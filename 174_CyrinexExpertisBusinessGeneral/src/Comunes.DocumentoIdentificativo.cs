using System;
using System.Data;
using System.Text;
using Cyrinex.Expertis.Business.BusinessEnum;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// An identity document to check (Documento) of a country (IDPais) and a type (TipoDocumento,
    /// enumTipoDocIdent). Comunes.ValidarDocumentoIdentificativo answers in EsCorrecto and, when the
    /// document is wrong but its correct form can be worked out, in DocumentoCorrecto.
    /// </summary>
    [Serializable]
    public class DataDocIdentificacion
    {
        public string Documento;
        public string IDPais;
        public enumTipoDocIdent TipoDocumento;
        public bool EsCorrecto;
        public string DocumentoCorrecto;

        public DataDocIdentificacion()
        {
        }

        public DataDocIdentificacion(string Documento, string IDPais, enumTipoDocIdent TipoDocumento)
        {
            this.Documento = Documento;
            this.IDPais = IDPais;
            this.TipoDocumento = TipoDocumento;
        }
    }

    public partial class Comunes
    {
        private const string LetrasDNI = "TRWAGMYFPDXBNJZSQVHLCKE";
        private const string LetrasCIF = "ABCDEFGHJNPQRSUVW";
        private const string ControlCIF = "JABCDEFGHI";

        /// <summary>
        /// Checks an identity document. A NIF of a national country (one not marked Extranjero in
        /// tbMaestroPais) must be a DNI (8 digits and its letter), a NIE (X, Y or Z, 7 digits and
        /// its letter) or a CIF (a letter, 7 digits and its control character); an intra-community
        /// operator's NIF is the country's ISO code followed by the document, checked the same way
        /// for a national country. The document is read without spaces, dots or hyphens and in
        /// capitals; when it is wrong but a correct form follows from it (the written form with the
        /// right letter or control character, the ISO prefix added), that form is given in
        /// DocumentoCorrecto. Other types, and documents of foreign countries, are taken as they are.
        /// </summary>
        [Task]
        public static DataDocIdentificacion ValidarDocumentoIdentificativo(DataDocIdentificacion data, ServiceProvider services)
        {
            data.EsCorrecto = true;
            data.DocumentoCorrecto = null;
            string documento = Convert.ToString(data.Documento);
            if (documento.Trim().Length == 0) return data;

            bool nacional = false;
            string codigoISO = null;
            if (Convert.ToString(data.IDPais).Trim().Length > 0)
            {
                DataTable dtPais = new Pais().SelOnPrimaryKey(data.IDPais);
                if (dtPais.Rows.Count > 0)
                {
                    object ext = dtPais.Rows[0]["Extranjero"];
                    nacional = ext is DBNull || !Convert.ToBoolean(ext);
                    codigoISO = Convert.ToString(dtPais.Rows[0]["CodigoISO"]).Trim().ToUpperInvariant();
                }
            }

            string limpio = Normalizar(documento);
            switch (data.TipoDocumento)
            {
                case enumTipoDocIdent.NIF:
                    if (nacional)
                    {
                        string correcto = CorregirNIF(limpio);
                        if (correcto != documento)
                        {
                            data.EsCorrecto = false;
                            data.DocumentoCorrecto = correcto;
                        }
                    }
                    break;

                case enumTipoDocIdent.NIFOperadorIntra:
                    string prefijo = string.IsNullOrEmpty(codigoISO) ? null : codigoISO;
                    string cuerpo = limpio;
                    if (prefijo != null && cuerpo.StartsWith(prefijo)) cuerpo = cuerpo.Substring(prefijo.Length);
                    if (prefijo == null)
                    {
                        // Without the country's code only the shape is checked: two letters and the rest.
                        if (limpio.Length <= 2 || !char.IsLetter(limpio[0]) || !char.IsLetter(limpio[1]))
                            data.EsCorrecto = false;
                        else if (limpio != documento)
                        {
                            data.EsCorrecto = false;
                            data.DocumentoCorrecto = limpio;
                        }
                        break;
                    }
                    string cuerpoCorrecto = nacional ? CorregirNIF(cuerpo) : (cuerpo.Length > 0 ? cuerpo : null);
                    string intraCorrecto = cuerpoCorrecto == null ? null : prefijo + cuerpoCorrecto;
                    if (intraCorrecto != documento)
                    {
                        data.EsCorrecto = false;
                        data.DocumentoCorrecto = intraCorrecto;
                    }
                    break;
            }
            return data;
        }

        private static string Normalizar(string documento)
        {
            StringBuilder sb = new StringBuilder();
            foreach (char c in documento.ToUpperInvariant())
            {
                if (char.IsLetterOrDigit(c)) sb.Append(c);
            }
            return sb.ToString();
        }

        private static bool SoloDigitos(string s)
        {
            if (s.Length == 0) return false;
            foreach (char c in s) if (!char.IsDigit(c)) return false;
            return true;
        }

        /// <summary>The correct form of a national NIF (DNI, NIE or CIF) written as doc, or null when none follows from it.</summary>
        private static string CorregirNIF(string doc)
        {
            if (doc.Length == 0) return null;
            char primero = doc[0];

            // NIE: X, Y or Z, 7 digits and the letter of the number they make (X=0, Y=1, Z=2).
            if (primero == 'X' || primero == 'Y' || primero == 'Z')
            {
                string digitos = doc.Substring(1);
                if (digitos.Length > 0 && char.IsLetter(digitos[digitos.Length - 1])) digitos = digitos.Substring(0, digitos.Length - 1);
                if (!SoloDigitos(digitos) || digitos.Length > 7) return null;
                digitos = digitos.PadLeft(7, '0');
                long n = long.Parse("XYZ".IndexOf(primero).ToString() + digitos);
                return primero + digitos + LetrasDNI[(int)(n % 23)];
            }

            // CIF: the organisation's letter, 7 digits and a control digit or letter.
            if (LetrasCIF.IndexOf(primero) >= 0)
            {
                if (doc.Length < 8) return null;
                string digitos = doc.Substring(1, 7);
                if (!SoloDigitos(digitos)) return null;
                int pares = 0, impares = 0;
                for (int i = 0; i < 7; i++)
                {
                    int d = digitos[i] - '0';
                    if (i % 2 == 1) pares += d;
                    else { int x = d * 2; impares += x / 10 + x % 10; }
                }
                int control = (10 - (pares + impares) % 10) % 10;
                // Organisations of types N, P, Q, R, S and W (and K) carry a letter; A, B, E and H a digit.
                bool letra = "NPQRSW".IndexOf(primero) >= 0;
                bool digito = "ABEH".IndexOf(primero) >= 0;
                string escrito = doc.Length > 8 ? doc.Substring(8) : string.Empty;
                string porLetra = ControlCIF[control].ToString();
                string porDigito = control.ToString();
                if (letra) return primero + digitos + porLetra;
                if (digito) return primero + digitos + porDigito;
                if (escrito == porLetra) return primero + digitos + porLetra;
                return primero + digitos + porDigito;
            }

            // DNI: up to 8 digits and the letter of their number.
            {
                string digitos = doc;
                if (char.IsLetter(digitos[digitos.Length - 1])) digitos = digitos.Substring(0, digitos.Length - 1);
                if (!SoloDigitos(digitos) || digitos.Length > 8) return null;
                digitos = digitos.PadLeft(8, '0');
                long n = long.Parse(digitos);
                return digitos + LetrasDNI[(int)(n % 23)];
            }
        }
    }
}

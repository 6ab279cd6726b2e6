using System;
using System.Data;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.BE;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// A project's header (tbObraCabecera row) as the project rules read it through
    /// EntityInfoCache&lt;ObraCabeceraInfo&gt;: its client terms (payment, VAT, currency and its
    /// rates), its order number and its management centre. The header is read through the project
    /// part's entity (ObraCabecera), which this part does not reference.
    /// </summary>
    [Serializable]
    public class ObraCabeceraInfo : ClassEntityInfo
    {
        public int IDObra;
        public string NObra;
        public string DescObra;
        public string IDCliente;
        public string IDFormaPago;
        public string IDCondicionPago;
        public string IDDiaPago;
        public string IDTipoIva;
        public string IDMoneda;
        public double CambioA;
        public double CambioB;
        public bool SeguroCambio;
        public string NumeroPedido;
        public string IDCentroGestion;

        public ObraCabeceraInfo()
        {
        }

        public ObraCabeceraInfo(DataRow data) : base(data)
        {
        }

        /// <summary>Reads the project PrimaryKey[0]; an unknown project is an error.</summary>
        public override void Fill(params object[] PrimaryKey)
        {
            DataTable dt = BusinessHelper.CreateBusinessObject("ObraCabecera").SelOnPrimaryKey(PrimaryKey[0]);
            if (dt.Rows.Count > 0)
            {
                this.Fill(dt.Rows[0]);
            }
            else
            {
                ApplicationService.GenerateError("El Proyecto | no existe.", Global.Quoted(Convert.ToString(PrimaryKey[0])));
            }
        }
    }
}

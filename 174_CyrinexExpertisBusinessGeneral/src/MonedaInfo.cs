using System;
using System.Data;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// A currency as the business rules use it: its code, text, abbreviation, the decimals for
    /// amounts and prices and the rates to the internal currencies A and B.
    /// </summary>
    [Serializable]
    public class MonedaInfo : ClassEntityInfo
    {
        public string ID;
        public string Texto;
        public string Abreviatura;
        public string CodigoISO;
        public int NDecimalesImporte;
        public int NDecimalesPrecio;
        public double CambioA;
        public double CambioB;
        public DateTime FechaCambio;

        public MonedaInfo()
        {
        }

        public MonedaInfo(DataRow data) : base(data)
        {
        }

        public MonedaInfo(string IDMoneda)
        {
            Fill(IDMoneda);
        }

        /// <summary>PrimaryKey: IDMoneda and, optionally, the date of the rates.</summary>
        public override void Fill(params object[] PrimaryKey)
        {
            DataTable dt = new Moneda().SelOnPrimaryKey(PrimaryKey[0]);
            if (dt != null && dt.Rows.Count > 0)
            {
                DateTime fecha = PrimaryKey.Length > 1 && PrimaryKey[1] is DateTime ? (DateTime)PrimaryKey[1] : DateTime.MinValue;
                Fill(Moneda.AplicarCambio(dt.Rows[0], fecha));
            }
            else
            {
                Cyrinex.Expertis.Engine.BE.ApplicationService.GenerateError("La moneda | no existe.", Convert.ToString(PrimaryKey[0]));
            }
        }

        /// <summary>Reads a tbMaestroMoneda row (IDMoneda, DescMoneda, NDecimalesImp, NDecimalesPrec...).</summary>
        public override void Fill(DataRow data)
        {
            base.Fill(data);
            DataColumnCollection c = data.Table.Columns;
            if (c.Contains("IDMoneda")) ID = Convert.ToString(data["IDMoneda"]);
            if (c.Contains("DescMoneda")) Texto = Convert.ToString(data["DescMoneda"]);
            if (c.Contains("NDecimalesImp")) NDecimalesImporte = data["NDecimalesImp"] is DBNull ? 0 : Convert.ToInt32(data["NDecimalesImp"]);
            if (c.Contains("NDecimalesPrec")) NDecimalesPrecio = data["NDecimalesPrec"] is DBNull ? 0 : Convert.ToInt32(data["NDecimalesPrec"]);
        }
    }
}

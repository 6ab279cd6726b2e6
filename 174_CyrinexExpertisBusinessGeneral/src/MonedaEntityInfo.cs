/*
 * Loads a currency record by its key into public fields, and can replace its exchange-rate values
 * with those returned by a stored procedure for a second key value. The one-argument constructor
 * and Fill share one path: Moneda selects a table by the first key, the first row may be patched
 * with rates, and the row then goes to the DataRow overload of Fill. When no row is found, an
 * application error is raised instead.
 */
#pragma warning disable 1591
namespace Cyrinex.Expertis.Business.General
{
    
    
    /// <summary>
    /// Clase MonedaEntityInfo
    /// </summary>
    public class MonedaEntityInfo : ClassEntityInfo
    {
        
        public MonedaEntityInfo()
        {
        }
        
        public MonedaEntityInfo(string IDMoneda)
        {
            this.Fill(new object[] {
                        IDMoneda});
        }
        
        public string IDMoneda = default(string);
        
        public string DescMoneda = default(string);
        
        public double CambioA = default(double);
        
        public double CambioB = default(double);
        
        public System.DateTime FechaCambio = default(System.DateTime);
        
        public string Abreviatura = default(string);
        
        public int NDecimalesPrec = default(int);
        
        public int NDecimalesImp = default(int);
        
        public string CodigoISO = default(string);
        
        public override void Fill(params object[] PrimaryKey)
        {
            System.Data.DataTable dt;
            Moneda obj = new Moneda();
            // Only the first key element is used for the selection; any elements after the second
            // are ignored.
            dt = obj.SelOnPrimaryKey(new object[] {
                        PrimaryKey[0]});
            // The rate lookup runs only when a second key element is supplied and the currency row
            // exists, so with a single key the rates already stored in the row are kept.
            if ((PrimaryKey.Length > 1) && (dt != null) && (dt.Rows.Count > 0))
            {
                System.Data.DataTable dtCambio;
                // The currency key passed to the procedure is read from the selected row, not
                // taken from the caller's argument.
                dtCambio = ((System.Data.DataTable)(Cyrinex.Expertis.Engine.DAL.AdminData.Execute("sp_DivisaCambio", false, new object[] {
                                dt.Rows[0]["IDMoneda"],
                                PrimaryKey[1]})));
                if ((dtCambio.Rows.Count > 0))
                {
                    dt.Rows[0]["CambioA"] = dtCambio.Rows[0]["CambioA"];
                    dt.Rows[0]["CambioB"] = dtCambio.Rows[0]["CambioB"];
                    // The procedure's Fecha column maps onto FechaCambio, and if the procedure
                    // returns no rows the row keeps its own CambioA, CambioB and FechaCambio.
                    dt.Rows[0]["FechaCambio"] = dtCambio.Rows[0]["Fecha"];
                }
            }
            if ((((dt != null) 
                        && (dt.Rows.Count > 0))))
            {
                this.Fill(dt.Rows[0]);
            }
            else
            {
                // The key is converted to a string and quoted before it is passed as the message
                // argument.
                Cyrinex.Expertis.Engine.BE.ApplicationService.GenerateError("La moneda | no existe.", new object[] {
                            Cyrinex.Expertis.Engine.Global.Quoted(Microsoft.VisualBasic.CompilerServices.Conversions.ToString(PrimaryKey[0]))});
            }
        }
    }
}

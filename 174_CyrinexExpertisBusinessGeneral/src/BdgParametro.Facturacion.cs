namespace Cyrinex.Expertis.Business.Bodega
{
    /// <summary>The growers' invoicing's parameters (005's BdgFacturacion).</summary>
    public partial class BdgParametro
    {
        /// <summary>How the growers' invoices break down by default, 064's enumBdgTipoCalculoVtos (parameter BDGDESGFRA).</summary>
        public int DesgloseEnFacturacion() { return Entero("BDGDESGFRA"); }
    }
}

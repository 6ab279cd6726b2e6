namespace Cyrinex.Expertis.Business.General
{
    public partial class Parametro
    {
        /// <summary>
        /// Whether a purchase invoice takes the supplier's invoice date as its own (the provisional
        /// purchase invoicing locks the invoice date and follows the supplier's).
        /// </summary>
        public bool ControlarFechaFCProveedor() { return Logico("CTRLFECFCP"); }
    }
}

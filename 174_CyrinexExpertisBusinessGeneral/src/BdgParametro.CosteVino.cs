namespace Cyrinex.Expertis.Business.Bodega
{
    public partial class BdgParametro
    {
        /// <summary>
        /// Whether the winery's cost calculation (064 BdgCosteVino, 005 BdgCICosteVino) writes each run to the
        /// cost history (parameter BDGHCOCOST); it writes only when the detailed history (BDGHCOCOSD) is on too.
        /// </summary>
        public bool BdgGuardarHistoricoCosteVino() { return Logico("BDGHCOCOST"); }
        public bool BdgGuardarHistoricoCosteVinoDetallado() { return Logico("BDGHCOCOSD"); }
    }
}

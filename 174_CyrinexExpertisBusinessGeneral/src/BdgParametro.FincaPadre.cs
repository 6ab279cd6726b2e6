namespace Cyrinex.Expertis.Business.Bodega
{
    public partial class BdgParametro
    {
        /// <summary>
        /// Whether the vineyards' work reports are kept by parent vineyard (parameter GESTFPADRE): when it is
        /// off, 005's frmGenerarParte asks for the sub-vineyard too.
        /// </summary>
        public bool GestionPorFincaPadre() { return Logico("GESTFPADRE"); }
    }
}

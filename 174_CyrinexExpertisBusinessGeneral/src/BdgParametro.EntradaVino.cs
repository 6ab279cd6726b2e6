namespace Cyrinex.Expertis.Business.Bodega
{
    /// <summary>The wine entries' parameters (005's BdgEntradaVino).</summary>
    public partial class BdgParametro
    {
        /// <summary>The analysis a new wine entry takes its variables from (parameter BDGANAEVIN).</summary>
        public string AnalisisEntradaVino() { return Texto("BDGANAEVIN"); }
    }
}

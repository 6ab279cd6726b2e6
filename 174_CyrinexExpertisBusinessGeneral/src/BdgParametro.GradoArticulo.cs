namespace Cyrinex.Expertis.Business.Bodega
{
    public partial class BdgParametro
    {
        /// <summary>
        /// The item characteristic that holds a wine item's alcoholic strength (parameter GRADOART):
        /// 065's BdgArticuloModelo writes the strength under it for each item it is given.
        /// </summary>
        public string GradoArticulo() { return Texto("GRADOART"); }
    }
}

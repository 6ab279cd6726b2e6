namespace Cyrinex.Expertis.Business.Bodega
{
    public partial class BdgParametro
    {
        /// <summary>
        /// The owner (tbBdgFinca.IDPropietario) of the winery's own vineyards (parameter PROPFINCA): 005's
        /// vineyard diagram adds up the own vineyards' surface, all of it and what the diagram shows.
        /// </summary>
        public string PropietarioFincasPropias() { return Texto("PROPFINCA"); }
    }
}

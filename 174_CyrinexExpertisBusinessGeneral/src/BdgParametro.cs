namespace Cyrinex.Expertis.Business.Bodega
{
    /// <summary>
    /// The winery's parameters (tbParametro, as Business.General's Parametro reads them): the counter
    /// that numbers a sales delivery note's DAA annex (parameter CONTANEXO).
    /// </summary>
    public partial class BdgParametro : Cyrinex.Expertis.Business.General.Parametro
    {
        public string ContadorAnexoDAA() { return Texto("CONTANEXO"); }
    }
}

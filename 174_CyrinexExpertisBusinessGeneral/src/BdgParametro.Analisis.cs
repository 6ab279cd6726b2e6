namespace Cyrinex.Expertis.Business.Bodega
{
    public partial class BdgParametro
    {
        /// <summary>
        /// The spreadsheet the deposit analyses are imported from (parameter PHXLSFNOR), as 007's
        /// FrmConfigRutasParams saves it and BdgAnalisisDeposito reads it.
        /// </summary>
        public string PathExcelAnalisisOrigen() { return Texto("PHXLSFNOR"); }

        /// <summary>The spreadsheet the analyses are exported to (parameter PHXLSFNDES), saved beside the origin's.</summary>
        public string PathExcelAnaliticaDestino() { return Texto("PHXLSFNDES"); }

        /// <summary>The first month of the vineyards' analysis season (parameter MESINIANF, 1 to 12), which 007's BdgAnalisis charts from.</summary>
        public int MesInicialAnalisisFinca() { return Entero("MESINIANF"); }

        /// <summary>The last month of the vineyards' analysis season (parameter MESFINANF, 1 to 12).</summary>
        public int MesFinalAnalisisFinca() { return Entero("MESFINANF"); }
    }
}

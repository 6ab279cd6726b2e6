namespace Cyrinex.Expertis.Business.Bodega
{
    public partial class BdgParametro
    {
        /// <summary>
        /// The winery zone written on the wine entries and exits register's lines (parameter ZONAVITLIB):
        /// 009's declaration screen gives it as the default of the register's new lines.
        /// </summary>
        public string BdgZonaVitivinicolaLibros() { return Texto("ZONAVITLIB"); }
    }
}

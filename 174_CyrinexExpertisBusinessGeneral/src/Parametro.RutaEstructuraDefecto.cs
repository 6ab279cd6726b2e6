namespace Cyrinex.Expertis.Business.General
{
    public partial class Parametro
    {
        /// <summary>The route (RUTADEF) and the structure (ESTRUCDEF) that the articles registered from a commercial quote's budgets take.</summary>
        public string RutaDefecto() { return Texto("RUTADEF"); }
        public string EstrucDefecto() { return Texto("ESTRUCDEF"); }
    }
}

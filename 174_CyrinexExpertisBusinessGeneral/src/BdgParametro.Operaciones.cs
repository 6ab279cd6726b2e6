namespace Cyrinex.Expertis.Business.Bodega
{
    public partial class BdgParametro
    {
        /// <summary>The lot a destination wine of an operation takes when none is given (parameter BDGLOTEDEF).</summary>
        public string LotePorDefecto() { return Texto("BDGLOTEDEF"); }

        /// <summary>Whether wine put in a bottle rack must be given its lot explicitly (parameter BDGLOTEBOT).</summary>
        public bool LoteExplicitoEnBotellero() { return Logico("BDGLOTEBOT"); }

        /// <summary>Whether the operation screens warn when the origin and destination quantities differ, offering to spread the difference as waste (parameter BDGAVMERMA).</summary>
        public bool AvisoMermas() { return Logico("BDGAVMERMA"); }
    }
}

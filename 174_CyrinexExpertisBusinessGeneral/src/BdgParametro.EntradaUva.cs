namespace Cyrinex.Expertis.Business.Bodega
{
    /// <summary>The grape intake's parameters (005's BdgEntrada and its growers' panel prvtCV).</summary>
    public partial class BdgParametro
    {
        /// <summary>Decimals of the intake's weights (parameter BDGDECENT).</summary>
        public int BdgDecimalesEntradas() { return Entero("BDGDECENT"); }
        /// <summary>The analysis a new intake takes its variables from (parameter BDGANAENT).</summary>
        public string AnalisisEntrada() { return Texto("BDGANAENT"); }
        /// <summary>The analysis variable of the grape's degree (parameter BDGVARGRAD).</summary>
        public string VariableGrado() { return Texto("BDGVARGRAD"); }
        /// <summary>The container a new intake takes (enum BdgEnvaseEntrada, parameter BDGENVENT).</summary>
        public int EnvasePredetEntrada() { return Entero("BDGENVENT"); }
        /// <summary>Whether the intake warns of growers' quotas exceeded (parameter BDGCUPOENT).</summary>
        public bool ControlCuposEntradasUva() { return Logico("BDGCUPOENT"); }
        /// <summary>Whether a saved intake is checked against its breakdowns (parameter BDGDESGENT).</summary>
        public bool ComprobarDesgloseEntradaUva() { return Logico("BDGDESGENT"); }
        /// <summary>Whether the intake screen watches its connection (parameter BDGCONXENT).</summary>
        public bool DetectarConexionEntUva() { return Logico("BDGCONXENT"); }
        /// <summary>The address the intake screen pings (parameter BDGIPENT).</summary>
        public string DireccionIPConexionEntUva() { return Texto("BDGIPENT"); }
        /// <summary>Seconds between the intake screen's connection checks (parameter BDGSEGENT).</summary>
        public int SegundosComprobacionConexionEntUva() { return Entero("BDGSEGENT"); }
    }
}

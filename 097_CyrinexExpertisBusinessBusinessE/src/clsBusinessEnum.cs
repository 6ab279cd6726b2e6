namespace Cyrinex.Expertis.Business.BusinessEnum
{
    public enum enumTipoAreaGrafico
    {
        /// <summary>
        /// Later members number upward from zero, so inserting one shifts every following value.
        /// </summary>
        Comercial = 0,
        Compras,
        Financiero,
        CompraVenta,
        CRM,
        Stocks,
        Calidad,
        Proyectos,
        RRHH,
        Produccion,
        CorrectivoPreventivo,
        TPV
    }

    /// <summary>
    /// Values are explicit and non-contiguous, so the numbers themselves carry meaning; keep each
    /// value when reordering or adding members.
    /// </summary>
    public enum enumTipoGrafico
    {
        Column = 3,
        Bar = 5,
        Pie = 0,
        Doughnut = 6,
        Area = 2,
        Line = 1,
        Spline = 9,
        StackedArea = 12,
        StackedBar = 11,
        StackedColumn = 10
    }

    public enum enumTipoRegistro
    {
        TipoGrafico = 0,
        TipoGrid = 1
    }

    public enum enumTipoSentencia
    {
        SentenciaMDX = 0,
        SentenciaSQL = 1
    }

}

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
        StackedColumn = 10,
        // The chart screens' (161) names: a pie, bars (columns), a time line, bars with their legend,
        // a series (the chart list's new rows: columns), and no type (a cleared chart).
        Pastel = Pie,
        Barras = Column,
        LineaDeTiempo = Line,
        MultiBarraLegend = Column,
        tgSerie = Column,
        Ninguno = -1
    }

    public enum enumTipoRegistro
    {
        TipoGrafico = 0,
        TipoGrid = 1,
        // The chart screens' (161) names for a chart of the user's own (the only kind the chart list runs).
        NoDefault = TipoGrafico,
        Personalizado = TipoGrafico
    }

    public enum enumTipoSentencia
    {
        SentenciaMDX = 0,
        SentenciaSQL = 1,
        // The chart screens' (161) names: an MDX instruction, an SQL instruction, and the chart list's
        // default for a new row (a statement run on the database: SQL).
        Instruccionmdx = SentenciaMDX,
        Instruccinsql = SentenciaSQL,
        tsStore = SentenciaSQL
    }

}

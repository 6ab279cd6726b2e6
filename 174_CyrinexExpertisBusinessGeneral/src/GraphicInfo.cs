using System;
using System.Data;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// How a chart is shown on a screen: the options its screen offers (FilterOptions: the program
    /// whose charts are listed, whether the options may be changed, 3D, legend, results panel, and
    /// the dashboard's entity field and value the rows are filtered by).
    /// </summary>
    [Serializable]
    public class GraphicFilterOptions
    {
        public string ProgramAlias;
        public bool OptionsEnabled;
        public bool Ver3D;
        public bool VerLeyenda;
        public bool VerResultados;
        public string CamposEntidad;
        public string ValorCamposEntidad;
    }

    /// <summary>
    /// A chart of tbGraficos (entity Graficos) as its screens carry it: its statement and how it is
    /// drawn, the value of its filter field, its options and, once run, its rows (DtResult). An
    /// area of -1 means the chart belongs to no business area.
    /// </summary>
    [Serializable]
    public class GraphicInfo
    {
        public int IDGrafico;
        public string Descripcion;
        public string Sentencia;
        public int TipoSentencia;
        public int TipoGrafico;
        public int TipoAreaGrafico = -1;
        public int TipoRegistro;
        public string Entidad;
        public string EstiloGrafico;
        public int UDMedida;
        public string CampoFiltro1;
        public string EntidadFiltro1;
        public string SentenciaFiltro1;
        public int TipoCampoFiltro1;
        public string ValorCampoFiltro1;
        public DataTable DtResult;
        public GraphicFilterOptions FilterOptions = new GraphicFilterOptions();

        /// <summary>The chart IDGrafico as stored; with cargarResultado its statement is run at once (DtResult).</summary>
        public GraphicInfo(int IDGrafico, bool cargarResultado)
        {
            ActualizarDatosGrafico(this, IDGrafico);
            if (cargarResultado) DtResult = Graficos.EjecutarSentencia(this, null);
        }

        /// <summary>
        /// Reads the chart IDGrafico into info (statement, type, style, unit, entity, area, filter
        /// field); the options, the filter's value and the rows already run stay as they are. A chart
        /// that is not stored leaves info unchanged.
        /// </summary>
        public void ActualizarDatosGrafico(GraphicInfo info, int IDGrafico)
        {
            DataTable dt = new Graficos().SelOnPrimaryKey(IDGrafico);
            if (dt == null || dt.Rows.Count == 0) return;
            DataRow dr = dt.Rows[0];
            info.IDGrafico = IDGrafico;
            info.Descripcion = Texto(dr, "Descripcion");
            info.Sentencia = Texto(dr, "Sentencia");
            info.TipoSentencia = Entero(dr, "TipoSentencia", 0);
            info.TipoGrafico = Entero(dr, "TipoGrafico", 0);
            info.TipoAreaGrafico = Entero(dr, "TipoAreaGrafico", -1);
            info.TipoRegistro = Entero(dr, "TipoRegistro", 0);
            info.Entidad = Texto(dr, "Entidad");
            info.EstiloGrafico = Texto(dr, "EstiloGrafico");
            info.UDMedida = Entero(dr, "UDMedidaNums", 0);
            info.CampoFiltro1 = Texto(dr, "CampoFiltro1");
            info.EntidadFiltro1 = Texto(dr, "EntidadFiltro1");
            info.SentenciaFiltro1 = Texto(dr, "SentenciaFiltro1");
            info.TipoCampoFiltro1 = Entero(dr, "TipoCampoFiltro1", 0);
        }

        private static string Texto(DataRow dr, string campo)
        {
            return dr.Table.Columns.Contains(campo) && !(dr[campo] is DBNull) ? Convert.ToString(dr[campo]) : string.Empty;
        }

        private static int Entero(DataRow dr, string campo, int predeterminado)
        {
            return dr.Table.Columns.Contains(campo) && !(dr[campo] is DBNull) ? Convert.ToInt32(dr[campo]) : predeterminado;
        }
    }
}

using System;
using System.Data;
using System.Data.Common;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;
using Cyrinex.Expertis.Engine.DAL;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// The charts and the grid sources of the dashboards (tbGraficos): each row a statement
    /// (Sentencia, SQL or MDX: TipoSentencia) with the chart it draws (TipoGrafico, EstiloGrafico,
    /// UDMedidaNums), the entity or business area it belongs to (Entidad, TipoAreaGrafico), the
    /// program that lists it (ProgramAlias), its kind (TipoRegistro: 0 a chart, 1 a grid source)
    /// and an optional filter field (CampoFiltro1 of type TipoCampoFiltro1, an entity's value
    /// from EntidadFiltro1) whose condition SentenciaFiltro1 names the user's value as @Filtro1.
    /// </summary>
    public class Graficos : BusinessHelper
    {
        private const string cnEntidad = "tbGraficos";

        /// <summary>The name the filter condition gives the value the user types.</summary>
        public const string ParametroFiltro = "@Filtro1";

        /// <summary>The styles a chart may be drawn in (the chart's themes), in the "Text" column.</summary>
        private static readonly string[] Estilos = { "Default", "ThemePark", "Aqua", "Peach", "Pumpkin", "RedPlanet" };

        public Graficos() : base(cnEntidad)
        {
        }

        protected override void RegisterAddnewTasks(Process addnewProcess)
        {
            base.RegisterAddnewTasks(addnewProcess);
            addnewProcess.AddTask<DataRow>(AsignarIdentificador);
        }

        protected override void RegisterValidateTasks(Process validateProcess)
        {
            base.RegisterValidateTasks(validateProcess);
            validateProcess.AddTask<DataRow>(ValidarDatosObligatorios);
        }

        protected override void RegisterUpdateTasks(Process updateProcess)
        {
            base.RegisterUpdateTasks(updateProcess);
            updateProcess.AddTask<DataRow>(AsignarIdentificador);
        }

        /// <summary>A new chart (from the list's new row or AddNewForm) gets its autonumeric IDGrafico.</summary>
        [Task]
        public static void AsignarIdentificador(DataRow data, ServiceProvider services)
        {
            if (data.RowState == DataRowState.Added || data.RowState == DataRowState.Detached)
            {
                if (data["IDGrafico"] is DBNull || Convert.ToString(data["IDGrafico"]).Length == 0 || Convert.ToInt32(data["IDGrafico"]) == 0)
                    data["IDGrafico"] = AdminData.GetAutoNumeric();
            }
        }

        [Task]
        public static void ValidarDatosObligatorios(DataRow data, ServiceProvider services)
        {
            if (Convert.ToString(data["Descripcion"]).Trim().Length == 0)
                ApplicationService.GenerateError("La Descripción es un dato obligatorio.");
            if (Convert.ToString(data["Sentencia"]).Trim().Length == 0)
                ApplicationService.GenerateError("La Sentencia es un dato obligatorio.");
        }

        /// <summary>The styles a chart may take (column "Text": the style's name).</summary>
        [Task]
        public static DataTable GetGraphicStyles(object data, ServiceProvider services)
        {
            DataTable dt = new DataTable("EstilosGrafico");
            dt.Columns.Add("Text", typeof(string));
            foreach (string estilo in Estilos) dt.Rows.Add(estilo);
            return dt;
        }

        /// <summary>The entities that have charts (column "Entidad"), in name order.</summary>
        [Task]
        public static DataTable GetEntitysGraphics(object data, ServiceProvider services)
        {
            return AdminData.GetData("SELECT DISTINCT Entidad FROM tbGraficos WHERE Entidad IS NOT NULL AND Entidad <> '' ORDER BY Entidad", false, false);
        }

        /// <summary>Every entity of the program (xEntity), the entities a chart may belong to.</summary>
        [Task]
        public static DataTable GetEntitys(object data, ServiceProvider services)
        {
            return DatosSistema.GetEntitys(data, services);
        }

        /// <summary>The charts a program lists (ProgramAlias), in description order.</summary>
        [Task]
        public static DataTable GetSentencias(string programAlias, ServiceProvider services)
        {
            Filter f = new Filter();
            f.Add(new StringFilterItem("ProgramAlias", programAlias));
            f.Add(new NumberFilterItem("TipoRegistro", 0));
            return new Graficos().Filter(f, "Descripcion");
        }

        /// <summary>
        /// Whether the chart's statement runs with what the chart carries: an MDX statement needs
        /// the analysis server of the parameters (ParamServerBDInfo), and no parameter (@name) may be
        /// left in the statement but the filter's value, when the chart has a filter and its value.
        /// </summary>
        [Task]
        public static bool ComprobarEjecucionSentencia(GraphicInfo data, ServiceProvider services)
        {
            if (data == null || (data.Sentencia ?? string.Empty).Trim().Length == 0) return false;
            if (data.TipoSentencia == 0)
            {
                ParamServerBDInfo server = new ParamServerBDInfo();
                if (string.IsNullOrEmpty(server.Servidor) || string.IsNullOrEmpty(server.BaseDatos)) return false;
            }
            return !TieneParametros(data.Sentencia);
        }

        /// <summary>
        /// Runs the chart's statement and gives its rows (the first column the labels, each other a
        /// series). With a filter condition (SentenciaFiltro1) and a value (ValorCampoFiltro1), only
        /// the rows meeting the condition, its @Filtro1 the value; with the dashboard's entity field
        /// and value (FilterOptions), only the rows whose field holds that value.
        /// </summary>
        [Task]
        public static DataTable EjecutarSentencia(GraphicInfo data, ServiceProvider services)
        {
            if (data.TipoSentencia == 0)
            {
                ParamServerBDInfo server = new ParamServerBDInfo();
                ApplicationService.GenerateError("Las sentencias MDX se ejecutan en el servidor de análisis (Servidor: |, Base de Datos: |), que no se alcanza desde aquí.", server.Servidor, server.BaseDatos);
            }

            DbCommand cmd = AdminData.GetCommand();
            cmd.CommandType = CommandType.Text;
            string sql = data.Sentencia.Trim().TrimEnd(';');
            if ((data.SentenciaFiltro1 ?? string.Empty).Trim().Length > 0 && !string.IsNullOrEmpty(data.ValorCampoFiltro1))
            {
                sql = "SELECT * FROM (" + sql + ") Grafico WHERE " + data.SentenciaFiltro1;
                DbParameter p = cmd.CreateParameter();
                p.ParameterName = ParametroFiltro;
                p.Value = data.ValorCampoFiltro1;
                cmd.Parameters.Add(p);
            }
            cmd.CommandText = sql;
            DataTable dt = (DataTable)AdminData.Execute(cmd, ExecuteCommand.DataSet, false);

            GraphicFilterOptions opciones = data.FilterOptions;
            if (dt != null && opciones != null && !string.IsNullOrEmpty(opciones.CamposEntidad)
                && !string.IsNullOrEmpty(opciones.ValorCamposEntidad) && dt.Columns.Contains(opciones.CamposEntidad))
            {
                DataTable filtrado = dt.Clone();
                foreach (DataRow dr in dt.Rows)
                    if (string.Equals(Convert.ToString(dr[opciones.CamposEntidad]), opciones.ValorCamposEntidad, StringComparison.OrdinalIgnoreCase))
                        filtrado.ImportRow(dr);
                dt = filtrado;
            }
            return dt;
        }

        /// <summary>Whether a statement names a parameter (@name, not @@name) outside its quoted texts.</summary>
        public static bool TieneParametros(string sentencia)
        {
            bool enTexto = false;
            for (int i = 0; i < sentencia.Length; i++)
            {
                char c = sentencia[i];
                if (c == '\'') enTexto = !enTexto;
                else if (!enTexto && c == '@')
                {
                    if (i + 1 < sentencia.Length && sentencia[i + 1] == '@') { i++; continue; }
                    if (i + 1 < sentencia.Length && (char.IsLetter(sentencia[i + 1]) || sentencia[i + 1] == '_')) return true;
                }
            }
            return false;
        }
    }
}

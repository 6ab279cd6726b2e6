using System;
using System.Data;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;
using Cyrinex.Expertis.Engine.DAL;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// A dashboard configuration (tbCuadroMando): its name (DescConfig), the business area it is
    /// offered in (TipoAreaGrafico) and the size of its table (Cols, Rows). New ones get an
    /// autonumeric IDConfig.
    /// </summary>
    public class CuadroMando : BusinessHelper
    {
        private const string cnEntidad = "tbCuadroMando";

        public CuadroMando() : base(cnEntidad)
        {
        }

        protected override void RegisterAddnewTasks(Process addnewProcess)
        {
            base.RegisterAddnewTasks(addnewProcess);
            addnewProcess.AddTask<DataRow>(AsignarIdentificador);
        }

        [Task]
        public static void AsignarIdentificador(DataRow data, ServiceProvider services)
        {
            data["IDConfig"] = AdminData.GetAutoNumeric();
        }

        /// <summary>The rows of a grid source's statement (the fields the grid may show are its columns).</summary>
        [Task]
        public static DataTable GetGridData(string sentencia, ServiceProvider services)
        {
            return AdminData.GetData(sentencia.Trim().TrimEnd(';'), false);
        }

        /// <summary>The rows of the grid source IDGrafico (a tbGraficos row of TipoRegistro 1): its statement run.</summary>
        [Task]
        public static DataTable GetGridDataIDGrafico(int IDGrafico, ServiceProvider services)
        {
            GraphicInfo info = new GraphicInfo(IDGrafico, false);
            if (info.IDGrafico != IDGrafico || info.Sentencia.Trim().Length == 0) return null;
            return Graficos.EjecutarSentencia(info, services);
        }
    }

    /// <summary>
    /// The controls of a dashboard (tbCuadroMandoComponentes), one per cell of its table: IDConfig,
    /// the cell (Col, Row) and its span (ColSpan, RowSpan), the kind of control (IDTipoControl: 0 a
    /// grid, 1 a chart, 2 a report service page) and its options (Options, tagged text).
    /// </summary>
    public class CuadroMandoComponentes : BusinessHelper
    {
        private const string cnEntidad = "tbCuadroMandoComponentes";

        public CuadroMandoComponentes() : base(cnEntidad)
        {
        }
    }
}

using System.Data;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>Professional categories of the operators; their hourly prices per hour type are HoraCategoria's rows (tbMaestroCategoria).</summary>
    public partial class Categoria : BusinessHelper
    {
        private const string cnEntidad = "tbMaestroCategoria";

        public Categoria() : base(cnEntidad)
        {
        }

        /// <summary>The category's row; an unknown category is an error.</summary>
        [Task]
        public static DataTable ValidaCategoria(string data, ServiceProvider services)
        {
            DataTable dt = new Categoria().SelOnPrimaryKey(data);
            if (dt == null || dt.Rows.Count == 0)
                ApplicationService.GenerateError("La Categoría | no existe.", data);
            return dt;
        }
    }
}

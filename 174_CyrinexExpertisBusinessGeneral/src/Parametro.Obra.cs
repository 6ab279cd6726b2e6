using System;
using System.Data;
using Cyrinex.Expertis.Engine.BE;

namespace Cyrinex.Expertis.Business.General
{
    public partial class Parametro
    {
        /// <summary>
        /// The expense (the project part's Gasto master row: IDGasto, DescGasto) that a purchase line
        /// without a concept is charged to in a project's actual expenses (parameter GASTOPROY);
        /// null when the parameter is empty.
        /// </summary>
        public DataTable ConceptoGastosProyectos()
        {
            string id = Texto("GASTOPROY");
            if (id.Length == 0) return null;
            return BusinessHelper.CreateBusinessObject("Gasto").SelOnPrimaryKey(id);
        }

        /// <summary>
        /// The other cost (Varios master row: IDVarios, DescVarios) that a purchase line without a
        /// concept is charged to in a project's actual other costs (parameter VARIOPROY); null when
        /// the parameter is empty.
        /// </summary>
        public DataTable ConceptoVariosProyectos()
        {
            string id = Texto("VARIOPROY");
            if (id.Length == 0) return null;
            return BusinessHelper.CreateBusinessObject("Varios").SelOnPrimaryKey(id);
        }
    }
}

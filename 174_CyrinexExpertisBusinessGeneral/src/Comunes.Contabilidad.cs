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
    /// Tasks shared by the posting processes: the posting state of a document, read back from the
    /// journal, and the databases a consolidation reads.
    /// </summary>
    public partial class Comunes
    {
        #region Estado de contabilización

        /// <summary>A document (its ID) and the journal entry type under which it is posted.</summary>
        [Serializable]
        public class DataValidarEstado
        {
            public object IDDocumento;
            public int TipoApunte;
            /// <summary>
            /// Set by the processes that undo a posting; the state is read from the journal as it
            /// stands once the entries are gone, as after a posting.
            /// </summary>
            public bool Descontabilizar;

            public DataValidarEstado()
            {
            }

            public DataValidarEstado(object IDDocumento, int TipoApunte)
            {
                this.IDDocumento = IDDocumento;
                this.TipoApunte = TipoApunte;
            }
        }

        /// <summary>
        /// The posting state of a document after its entries were saved or removed, from the lines
        /// of the journal (tbDiarioContable) that carry its ID and entry type: 0 when there are
        /// none, 1 when there are. With multiple accounting (general and tax exercises kept apart)
        /// it tells where the document stands: 1 posted in a general exercise only, 2 in a tax
        /// exercise only, 3 in both.
        /// </summary>
        [Task]
        public static int ValidarEstado(DataValidarEstado data, ServiceProvider services)
        {
            if (data == null || data.IDDocumento == null || data.IDDocumento is DBNull) return 0;

            Filter f = new Filter();
            f.Add(new NumberFilterItem("IDDocumento", data.IDDocumento));
            f.Add(new NumberFilterItem("IDTipoApunte", data.TipoApunte));
            DataTable dt = AdminData.GetData("tbDiarioContable", f, "IDEjercicio");
            if (dt == null || dt.Rows.Count == 0) return 0;

            if (!services.GetService<ParametroGeneral>().ContabilidadMultiple) return 1;

            bool general = false, tributario = false;
            System.Collections.Generic.HashSet<string> vistos = new System.Collections.Generic.HashSet<string>(StringComparer.OrdinalIgnoreCase);
            foreach (DataRow row in dt.Rows)
            {
                if (!vistos.Add(Convert.ToString(row["IDEjercicio"]))) continue;
                DataTable ej = AdminData.GetData("tbMaestroEjercicio", new StringFilterItem("IDEjercicio", Convert.ToString(row["IDEjercicio"])), "EjercicioTributario");
                bool esTributario = ej != null && ej.Rows.Count > 0 && !(ej.Rows[0]["EjercicioTributario"] is DBNull) && Convert.ToBoolean(ej.Rows[0]["EjercicioTributario"]);
                if (esTributario) tributario = true; else general = true;
            }
            if (general && tributario) return 3;
            return tributario ? 2 : 1;
        }

        #endregion

        #region Bases de datos

        /// <summary>The databases the session's user may open (IDBaseDatos, DescBaseDatos, ...).</summary>
        [Task]
        public static DataTable GetUserDataBases(object data, ServiceProvider services)
        {
            return AdminData.GetUserDataBases();
        }

        /// <summary>
        /// The server that holds a database, from its connection string; "." when it is this
        /// machine's own server, so SQL that names other databases leaves the server out.
        /// </summary>
        public string GetServer(Guid IDBaseDatos)
        {
            ConnectionInfo info = AdminData.GetConnectionInfo(IDBaseDatos);
            DbConnectionStringBuilder b = new DbConnectionStringBuilder();
            b.ConnectionString = info.ConnectionString;
            string server = string.Empty;
            foreach (string key in new string[] { "Data Source", "Server", "Host", "Address", "Addr", "Network Address" })
            {
                object v;
                if (b.TryGetValue(key, out v) && v != null && Convert.ToString(v).Length > 0)
                {
                    server = Convert.ToString(v);
                    break;
                }
            }
            string nombre = server.Split(',', ':')[0].Trim();
            if (nombre.Length == 0 || nombre == "." || nombre == "(local)" || nombre == "127.0.0.1"
                || string.Equals(nombre, "localhost", StringComparison.OrdinalIgnoreCase)
                || string.Equals(nombre, Environment.MachineName, StringComparison.OrdinalIgnoreCase))
                return ".";
            return server;
        }

        #endregion
    }
}

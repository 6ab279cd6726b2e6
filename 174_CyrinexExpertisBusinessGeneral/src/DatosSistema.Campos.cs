using System;
using System.Data;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;
using Cyrinex.Expertis.Engine.DAL;

namespace Cyrinex.Expertis.Business.General
{
    public partial class DatosSistema
    {
        /// <summary>
        /// The fields (column Campo) of an entity's table, in the table's order: the fields a
        /// document link (Campo1..Campo5) or an import may name. An empty name gives an empty list.
        /// </summary>
        [Task]
        public static DataTable GetCampos(string data, ServiceProvider services)
        {
            DataTable dt = new DataTable();
            dt.Columns.Add("Campo", typeof(string));
            if (string.IsNullOrEmpty(data)) return dt;
            EntityInfo entity = AdminData.GetEntityInfo(data);
            if (entity == null || string.IsNullOrEmpty(entity.Table)) return dt;
            TableSchema schema = AdminData.GetApplicationTableSchema(entity.Table);
            foreach (TableColumn column in schema.Columns)
                dt.Rows.Add(column.ColumnName);
            return dt;
        }
    }
}

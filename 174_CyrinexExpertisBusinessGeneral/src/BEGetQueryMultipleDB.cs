using System;
using System.Collections.Generic;
using System.Data;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;
using Cyrinex.Expertis.Engine.DAL;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// The business side of the queries of a view over several of the user's data databases (the
    /// screens' "multi-company" check, reached through CommonClasses' GetQueryMultipleDB): the view
    /// read under its filter in the session's database, or in each database the user may enter that
    /// the databases' filter keeps; every row carries the database it came from (IDBaseDatos) and its
    /// name (Empresa).
    /// </summary>
    public class BEGetQueryMultipleDB
    {
        [Serializable]
        public class DataGetQueryMultipleDB
        {
            public string ViewName;
            public Filter Filter;
            public Filter FilterBaseDatos;
            public bool MultiDB;

            public DataGetQueryMultipleDB(string viewName, Filter filter, Filter filterBaseDatos, bool multiDB)
            {
                ViewName = viewName;
                Filter = filter;
                FilterBaseDatos = filterBaseDatos;
                MultiDB = multiDB;
            }
        }

        [Task]
        public static DataTable GetQueryMultipleDB(DataGetQueryMultipleDB data, ServiceProvider services)
        {
            Guid sesion = AdminData.GetSessionInfo().DataBase.DataBaseID;
            if (!data.MultiDB)
                return ConBaseDatos(AdminData.GetData(data.ViewName, data.Filter), sesion);

            // The user's databases: the session's and those given to the user (xUserDb).
            Filter f = new Filter();
            f.Add(new GuidFilterItem("IdUsuario", AdminData.GetSessionInfo().UserID));
            if (data.FilterBaseDatos != null && data.FilterBaseDatos.Count > 0) f.Add(data.FilterBaseDatos);
            List<Guid> bases = new List<Guid>();
            bool conSesion = data.FilterBaseDatos == null || data.FilterBaseDatos.Count == 0;
            foreach (DataRow dr in AdminData.GetData("xUserDb", f, "IDBaseDatos", null, false, true).Rows)
            {
                Guid id = (Guid)dr["IDBaseDatos"];
                if (id == sesion) conSesion = true; else if (!bases.Contains(id)) bases.Add(id);
            }
            DataTable resultado = null;
            if (conSesion) resultado = ConBaseDatos(AdminData.GetData(data.ViewName, data.Filter), sesion);
            try
            {
                foreach (Guid id in bases)
                {
                    AdminData.SetCurrentConnection(id);
                    DataTable dt = ConBaseDatos(AdminData.GetData(data.ViewName, data.Filter), id);
                    if (resultado == null) resultado = dt; else resultado.Merge(dt);
                }
            }
            finally
            {
                if (bases.Count > 0) AdminData.SetCurrentConnection(sesion);
            }
            return resultado ?? ConBaseDatos(AdminData.GetData(data.ViewName, new NoRowsFilterItem()), sesion);
        }

        /// <summary>The rows tagged with their database and its name (Empresa, from xDataBase).</summary>
        private static DataTable ConBaseDatos(DataTable dt, Guid baseDatos)
        {
            if (!dt.Columns.Contains("IDBaseDatos")) dt.Columns.Add("IDBaseDatos", typeof(Guid));
            if (!dt.Columns.Contains("Empresa")) dt.Columns.Add("Empresa", typeof(string));
            DataTable db = AdminData.GetData("xDataBase", new GuidFilterItem("IDBaseDatos", baseDatos), "DescBaseDatos", null, false, true);
            string empresa = db.Rows.Count > 0 ? Convert.ToString(db.Rows[0]["DescBaseDatos"]) : null;
            foreach (DataRow dr in dt.Rows)
            {
                if (dr["IDBaseDatos"] is DBNull) dr["IDBaseDatos"] = baseDatos;
                if (dr["Empresa"] is DBNull) dr["Empresa"] = empresa;
            }
            return dt;
        }
    }
}

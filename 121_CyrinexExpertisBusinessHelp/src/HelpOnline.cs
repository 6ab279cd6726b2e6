/*
 * Reads and writes question records in a database whose connection string comes from AppSettings
 * under cnSAAS_ConnectionString, rather than through the engine's data layer. GetDatos runs SELECT
 * * on a table with an optional filter. UpdateData writes a DataTable's pending changes back
 * through a command builder on the table named by its TableName. GetAutoNumeric draws a new key
 * from a stored procedure. NuevaPregunta combines these to create one question row tied to the
 * first CRM record and the session enterprise's company, and Update re-reads each stored row,
 * copies shared columns over, then saves or deletes it.
 */
using System;
using System.Data;
using System.Linq;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.DAL;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using System.Data.SqlClient;
using System.Configuration;
using Microsoft.VisualBasic.CompilerServices;
using Cyrinex.Expertis.Engine.DataObjects;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;


namespace Cyrinex.Expertis.Business.Help
{
    [Microsoft.VisualBasic.CompilerServices.OptionTextAttribute()]
    [Transactional()]
    public class HelpOnline : System.ContextBoundObject
    {
            
        /// <summary>
        /// When this setting is missing or empty, GetDatos returns null and UpdateData writes
        /// nothing, so NuevaPregunta ends without saving.
        /// </summary>
        private const string cnSAAS_ConnectionString = "CRMSAAS_ConnectionString";
        public HelpOnline()
        {
        }

        [Task()]
        public static void NuevaPregunta(dataNuevaPregunta data, ServiceProvider services)
        {
            DataTable dt_Incidencia;
            DataTable dt_CRM;
            string IDCRMIncidencia;
            // The business object supplies only the row layout and the table name used for saving;
            // the row itself goes through UpdateData.
            BusinessHelper bBusiness = BusinessHelper.CreateBusinessObject("EmpresaIncidencia");

            // The code assumes AddNewForm returns at least one row, since Rows[0] is filled from
            // here on.
            dt_Incidencia = bBusiness.AddNewForm();
            IDCRMIncidencia = string.Empty;
            // Only the first row of tbCRMIncidencia is used; with no rows, or no connection
            // string, no question is stored.
            dt_CRM = GetDatos("tbCRMIncidencia");
            if (dt_CRM != null && dt_CRM.Rows.Count > 0)
            {
                IDCRMIncidencia = Conversions.ToString(dt_CRM.Rows[0]["IDCRMIncidencia"]);

                // The key comes from spValorAutonumerico on the same database, not from the
                // business object.
                dt_Incidencia.Rows[0]["IDEmpresaIncidencia"] = GetAutoNumeric();
                dt_Incidencia.Rows[0]["IDCRMIncidencia"] = IDCRMIncidencia;
                dt_Incidencia.Rows[0]["DescIncidencia"] = data.Pregunta;
                // GetEmpresa runs as a task; an empty result means no tbMaestroEmpresa row matches
                // the session enterprise.
                string IDEmpresa = ProcessServer.ExecuteTask<object, string>(new Task<object, string>(GetEmpresa),null, services);
                if (Global.Length(IDEmpresa) > 0)
                {
                    dt_Incidencia.Rows[0]["IDEmpresa"] = IDEmpresa;
                }
                else
                {
                    Cyrinex.Expertis.Engine.BE.ApplicationService.GenerateError("No tiene una Empresa asignada.");
                }
                // UpdateData builds its SELECT from TableName, so the table must carry the
                // business object's table name before saving.
                dt_Incidencia.TableName = bBusiness.Table;    
                UpdateData(new object[] { dt_Incidencia });
            }
        }

        [Task()]
        public static string GetEmpresa(object data, ServiceProvider services){
            DataTable dt_Empresa;
            Filter f = new Filter();            
            // The match is on the session's enterprise ID, so the result depends on who is
            // calling.
            f.Add(new GuidFilterItem("EnterpriseSaasId", AdminData.GetSessionInfo().Enterprise.EnterpriseID));
            dt_Empresa=GetDatos("tbMaestroEmpresa", f);
            if (dt_Empresa != null && dt_Empresa.Rows.Count>0){
                // Appending string.Empty turns a DBNull IDEmpresa into an empty string, so it
                // reads the same as a missing row.
                return Conversions.ToString(dt_Empresa.Rows[0]["IDEmpresa"]+string.Empty);
            }
            return string.Empty;
        }

        [Task()]
        public static DataTable ConsultaDatos(Filter filtro, ServiceProvider services)
        {
            // A null or empty filter adds no WHERE clause and returns every row of
            // VCIPreguntasOnline.
            return GetDatos("VCIPreguntasOnline", filtro);
        }

        [Task()]
        public static void Update(DataTable data, ServiceProvider services)
        {
            // Each incoming row is matched to its stored tbEmpresaIncidencia row by
            // IDEmpresaIncidencia and saved on its own; rows with no stored match are skipped.
            if (data != null && data.Rows.Count > 0)
            {
                BusinessHelper bBusiness = BusinessHelper.CreateBusinessObject("EmpresaIncidencia");
                DataTable oData;
                foreach (DataRow dr in data.Rows)
                {
                    Filter filter = new Filter();
                    // A deleted row throws on current-version access, so its key and values are
                    // read from the Original version.
                    if (dr.RowState == DataRowState.Deleted)
                    {
                        filter.Add(new NumberFilterItem("IDEmpresaIncidencia", dr["IDEmpresaIncidencia", DataRowVersion.Original]));
                    }
                    else
                    {
                        filter.Add(new NumberFilterItem("IDEmpresaIncidencia", dr["IDEmpresaIncidencia"]));
                    }

                    oData = GetDatos("tbEmpresaIncidencia", filter);
                    if (oData != null && oData.Rows.Count > 0)
                    {
                        // Only columns present in both tables are copied; stored columns the
                        // caller did not send keep their values.
                        foreach (DataColumn col in oData.Columns)
                        {
                            if (data.Columns.Contains(col.ColumnName))
                            {
                                if (dr.RowState == DataRowState.Deleted)
                                {
                                    oData.Rows[0][col.ColumnName] = dr[col.ColumnName, DataRowVersion.Original];
                                }
                                else
                                {
                                    oData.Rows[0][col.ColumnName] = dr[col.ColumnName];
                                }
                            }
                        }
                        // The fetched table is named tbEmpresaIncidencia; it is renamed because
                        // UpdateData builds its SELECT from this name.
                        oData.TableName = bBusiness.Table;
                        if (dr.RowState == DataRowState.Deleted)
                        {
                            // Delete makes UpdateData issue a DELETE that matches on the values
                            // originally fetched, so the values copied just before play no part.
                            oData.Rows[0].Delete();
                        }
                        UpdateData(new object[] { oData });
                    }
                }
            }
        }

        private static string ConnectionSaaS()
        {
            // The AppSettings indexer returns null for an absent key, which the callers treat as
            // no connection.
            return ConfigurationManager.AppSettings[cnSAAS_ConnectionString];
        }
        /// <summary>
        /// Returns null for an empty table name or a missing connection string; otherwise all
        /// matching rows, with TableName set to the queried name.
        /// </summary>
        private static DataTable GetDatos(string TableName, Filter f = null)
        {
            if (Global.Length(TableName) > 0)
            {
                string Cn = ConnectionSaaS();
                if (Global.Length(Cn) > 0)
                {
                    string vSql;
                    
                    vSql = "SELECT * FROM " + TableName;
                    if (f!=null && f.Count>0)
                        vSql = vSql + " WHERE " + AdminData.ComposeFilter(f);
                    // The adapter opens and closes the connection itself during Fill.
                    SqlDataAdapter da = new SqlDataAdapter(vSql, Cn);
                    DataTable oData = new DataTable();
                    da.Fill(oData);
                    oData.TableName = TableName;
                    return oData;
                }
                else
                {
                    return null;
                }
            }
            else
            {
                return null;
            }
        }

        /// <summary>
        /// Each non-null DataTable is written back with SELECT * FROM its TableName as the base
        /// command, so only its pending row changes are sent; updates and deletes need the table to
        /// have a primary key.
        /// </summary>
        private static void UpdateData(params object[] dtData)
        {
            string Cn = ConnectionSaaS();
            if (Global.Length(Cn) > 0 && dtData!=null)
            {
                foreach (DataTable oData in dtData)
                {
                    if (oData != null)
                    {
                        // Only DBConcurrencyException and SqlException are rewrapped, as
                        // SystemException with a message from GetMessageText and the original as
                        // inner exception; other errors pass through unchanged.
                        try
                        {
                            string vSql;
                            vSql = "SELECT * FROM " + oData.TableName;
                            SqlDataAdapter da = new SqlDataAdapter(vSql, Cn);
                            // The builder attaches itself to the adapter and generates the INSERT,
                            // UPDATE and DELETE commands when Update runs.
                            SqlCommandBuilder sqlBuilder = new SqlCommandBuilder(da);
                            da.Update(oData);
                        }
                        catch (DBConcurrencyException vEx)
                        {
                            throw new SystemException(AdminData.GetMessageText("Error de concurrencia. Los datos han sido modificados por otro usuario"), vEx);
                        }
                        catch (SqlException vEx)
                        {
                            throw new SystemException(AdminData.GetMessageText("Error en Base de Datos.") + "\r\n" + vEx.Message, vEx);
                        }
                    }
                }
            }
        }

        private static int GetAutoNumeric()
        {
            int retValue;
            using (SqlConnection cn = new SqlConnection(ConnectionSaaS()))
            {
                using (SqlCommand cm = new SqlCommand(null, cn))
                {
                    cm.CommandType = CommandType.StoredProcedure;
                    cm.CommandText = "spValorAutonumerico";
                    SqlParameter prValor = new SqlParameter("@Valor", SqlDbType.Int);
                    prValor.Direction = ParameterDirection.Output;
                    cm.Parameters.Add(prValor);
                    cn.Open();
                    cm.ExecuteNonQuery();
                    retValue = Conversions.ToInteger(prValor.Value);
                }
            }
            return retValue;
        }
        /// <summary>
        /// Argument for NuevaPregunta; Pregunta becomes the DescIncidencia of the new row.
        /// </summary>
        [global::System.Serializable()]
        [Microsoft.VisualBasic.CompilerServices.OptionTextAttribute()]
        public class dataNuevaPregunta
        {
            public string Pregunta;
            public dataNuevaPregunta(string Pregunta)
            {
                this.Pregunta = Pregunta;
            }
        }
    }
}

// Stand-in for SQL Server that hands the work to PostgreSQL: the provider the settings name
// (System.config: DBProviderAssembly Expertis.Stubs.SqlServerOnPostgres, DBProviderClass
// Cyrinex.Expertis.Stubs.SqlServerOnPostgres.SqlServerOnPostgresAdminData). It is 092's
// SqlAdminData as it is, with the stand-in's connections and commands in place of SqlClient's,
// so that the engine's own SQL Server path runs here on the local PostgreSQL. The procedures'
// parameters, the bulk copy and the catalog come from PostgreSQL's catalog.
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.Data.SqlClient;
using System.Text;
using Cyrinex.Expertis.Engine.DAL;
using Cyrinex.Expertis.Engine.DAL.DBStructure;
using Cyrinex.Expertis.Engine.SqlDAL;

namespace Cyrinex.Expertis.Stubs.SqlServerOnPostgres
{
    /// <summary>
    /// Only the connection and command factories, the procedure parameters, the row copy and the
    /// two catalog reads are replaced; the rest comes from SqlAdminData. The procedure lookup
    /// searches the public and standin schemas, and only the first row is read, so when both hold a
    /// function of that name the public one wins. Both catalog reads keep only tables in the public
    /// schema whose names start with tb.
    /// </summary>
    public class SqlServerOnPostgresAdminData : SqlAdminData
    {
        protected override DbConnection CreateConnection(string connectionString)
        {
            return new StandInConnection(connectionString);
        }

        protected override DbCommand CreateCommand()
        {
            StandInCommand command = new StandInCommand();
            command.CommandTimeout = 0;
            command.CommandType = CommandType.Text;
            return command;
        }

        /// <summary>
        /// The parameters of the PostgreSQL function of the procedure's name, as SqlCommandBuilder
        /// gives them: @RETURN_VALUE first, then each argument "@name" in its order.
        /// </summary>
        protected override void DeriveParameters(DbCommand command)
        {
            // Unlike SqlCommandBuilder.DeriveParameters, which needs CommandType.StoredProcedure
            // and sets each parameter's SqlDbType, size, precision and scale, this checks no
            // command type and sets only each parameter's name and direction.
            string procedure = TSqlTranslator.ProcedureName(command.CommandText);
            using (DbCommand query = command.Connection.CreateCommand())
            {
                query.Transaction = command.Transaction;
                query.CommandText =
                    "select array_to_string(p.proargnames, ',') as names, array_to_string(p.proargmodes, ',') as modes, p.pronargs as count " +
                    "from pg_proc p join pg_namespace n on n.oid = p.pronamespace " +
                    "where p.proname = @name and n.nspname in ('public', 'standin') order by n.nspname";
                DbParameter name = query.CreateParameter();
                name.ParameterName = "@name";
                name.Value = procedure;
                query.Parameters.Add(name);

                string[] names = null;
                string[] modes = null;
                int count = -1;
                using (DbDataReader reader = query.ExecuteReader())
                {
                    if (reader.Read())
                    {
                        names = reader.IsDBNull(0) ? new string[0] : reader.GetString(0).Split(',');
                        modes = reader.IsDBNull(1) ? null : reader.GetString(1).Split(',');
                        count = Convert.ToInt32(reader.GetValue(2));
                    }
                }
                if (count < 0)
                {
                    throw new InvalidOperationException(string.Format("Could not find stored procedure '{0}'.", command.CommandText.Trim()));
                }

                command.Parameters.Clear();
                DbParameter returnValue = command.CreateParameter();
                returnValue.ParameterName = "@RETURN_VALUE";
                returnValue.Direction = ParameterDirection.ReturnValue;
                returnValue.DbType = DbType.Int32;
                command.Parameters.Add(returnValue);

                int argument = 0;
                int total = modes == null ? count : modes.Length;
                for (int i = 0; i < total; i++)
                {
                    string mode = modes == null ? "i" : modes[i];
                    ParameterDirection direction;
                    switch (mode)
                    {
                        case "i":
                        case "v":
                            direction = ParameterDirection.Input;
                            break;
                        case "b":
                            direction = ParameterDirection.InputOutput;
                            break;
                        case "o":
                            direction = ParameterDirection.Output;
                            break;
                        default:
                            // columns of RETURNS TABLE are the result, not parameters
                            continue;
                    }
                    string parameterName = i < names.Length && names[i].Length > 0 ? names[i] : "p" + argument;
                    DbParameter parameter = command.CreateParameter();
                    parameter.ParameterName = "@" + parameterName;
                    parameter.Direction = direction;
                    command.Parameters.Add(parameter);
                    argument++;
                }
            }
        }

        /// <summary>
        /// The rows of the table into the table of the same name, one insert a row, columns by name.
        /// </summary>
        protected override void BulkCopy(DbConnection connection, DbTransaction transaction, DataTable data)
        {
            if (data.Columns.Count == 0) return;
            StringBuilder sql = new StringBuilder();
            sql.Append("insert into ").Append(SqlUpdateUtilName(data.TableName)).Append(" (");
            for (int i = 0; i < data.Columns.Count; i++)
            {
                if (i > 0) sql.Append(", ");
                sql.Append(SqlUpdateUtilName(data.Columns[i].ColumnName));
            }
            sql.Append(") values (");
            for (int i = 0; i < data.Columns.Count; i++)
            {
                if (i > 0) sql.Append(", ");
                sql.Append("@bulk").Append(i);
            }
            sql.Append(')');

            foreach (DataRow row in data.Rows)
            {
                if (row.RowState == DataRowState.Deleted) continue;
                using (DbCommand command = connection.CreateCommand())
                {
                    command.Transaction = transaction;
                    command.CommandTimeout = 0;
                    command.CommandText = sql.ToString();
                    for (int i = 0; i < data.Columns.Count; i++)
                    {
                        DbParameter parameter = command.CreateParameter();
                        parameter.ParameterName = "@bulk" + i;
                        parameter.Value = row[i];
                        command.Parameters.Add(parameter);
                    }
                    command.ExecuteNonQuery();
                }
            }
        }

        private static string SqlUpdateUtilName(string name)
        {
            return name.StartsWith("[", StringComparison.Ordinal) ? name : "[" + name.Replace(".", "].[") + "]";
        }

        /// <summary>
        /// Fields of the application tables (tb...), from PostgreSQL's catalog.
        /// </summary>
        public override IList<DBField> GetDBFields()
        {
            string sentence = @"select c.relname as table_name, a.attname as column_name, a.attnum as colorder,
  case when exists (select 1 from pg_index i where i.indrelid = c.oid and i.indisprimary and a.attnum = any(i.indkey)) then 1 else 0 end as esclaveprimaria,
  not a.attnotnull as isnullable
from pg_class c
join pg_namespace n on n.oid = c.relnamespace and n.nspname = 'public'
join pg_attribute a on a.attrelid = c.oid and a.attnum > 0 and not a.attisdropped
where c.relkind in ('r', 'p') and c.relname like 'tb%'";

            List<DBField> list = new List<DBField>();
            using (DbCommand comm = AdminData.GetCommandForSerialize(sentence, null, null, "TABLE_NAME, colorder", null))
            using (DbDataReader dr = comm.ExecuteReader())
            {
                while (dr.Read())
                {
                    list.Add(new DBField
                    {
                        TableName = dr.GetString(0),
                        FieldName = dr.GetString(1),
                        Order = Convert.ToInt32(dr.GetValue(2)),
                        IsPk = Convert.ToInt32(dr.GetValue(3)) == 1,
                        IsNullable = Convert.ToBoolean(dr.GetValue(4)),
                    });
                }
            }
            return list;
        }

        /// <summary>
        /// Foreign keys of the application tables (tb...), from PostgreSQL's catalog.
        /// </summary>
        public override IList<DBRelation> GetDBRelations()
        {
            string sentence = @"select k.conname as constraint_name,
  tp.relname as tablaprim, ap.attname as colprim,
  tr.relname as tablarel, ar.attname as colrel,
  x.n as orden
from pg_constraint k
join lateral unnest(k.conkey, k.confkey) with ordinality as x(rel, prim, n) on true
join pg_class tr on tr.oid = k.conrelid
join pg_class tp on tp.oid = k.confrelid
join pg_attribute ar on ar.attrelid = k.conrelid and ar.attnum = x.rel
join pg_attribute ap on ap.attrelid = k.confrelid and ap.attnum = x.prim
where k.contype = 'f' and tr.relname like 'tb%'";

            List<DBRelation> list = new List<DBRelation>();
            using (DbCommand comm = AdminData.GetCommandForSerialize(sentence, null, null, "CONSTRAINT_NAME, orden", null))
            using (DbDataReader dr = comm.ExecuteReader())
            {
                string lastConstraintName = null;
                int relationId = 0;
                while (dr.Read())
                {
                    string constraintName = dr.GetString(0);
                    if (constraintName != lastConstraintName)
                    {
                        relationId++;
                    }
                    lastConstraintName = constraintName;
                    list.Add(new DBRelation
                    {
                        RelationId = relationId,
                        MainTable = dr.GetString(1),
                        MainField = dr.GetString(2),
                        RelatedTable = dr.GetString(3),
                        RelatedField = dr.GetString(4),
                        Order = Convert.ToInt32(dr.GetValue(5))
                    });
                }
            }
            return list;
        }
    }
}

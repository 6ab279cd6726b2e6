// Stand-in for SQL Server that hands the work to PostgreSQL: the reader of results. PostgreSQL
// gives names in lower case; SQL Server gives a column under the name the statement wrote, or as
// the table declares it. The reader gives each column back under the name the statement wrote,
// else the declared one (standin.name_case), and reads values the way the program's readers ask
// for them (a smallint as a byte, for example).
using System;
using System.Collections;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;

namespace Cyrinex.Expertis.Stubs.SqlServerOnPostgres
{
    public class StandInDataReader : DbDataReader
    {
        private readonly DbDataReader m_inner;
        private readonly Dictionary<string, string> m_statementNames;
        private readonly Dictionary<string, string> m_databaseNames;
        private Action m_onClose;
        private string[] m_names;
        private bool m_closed;

        internal StandInDataReader(DbDataReader inner, Dictionary<string, string> statementNames,
                                   Dictionary<string, string> databaseNames, Action onClose)
        {
            m_inner = inner;
            m_statementNames = statementNames;
            m_databaseNames = databaseNames;
            m_onClose = onClose;
        }

        internal void AlsoOnClose(Action action)
        {
            Action previous = m_onClose;
            m_onClose = () =>
            {
                if (previous != null) previous();
                action();
            };
        }

        internal string RestoreName(string name)
        {
            // A column with no name, which PostgreSQL labels ?column?, gets an empty name, as
            // SqlDataReader gives for SELECT 1. A name with any capital letter is kept as
            // PostgreSQL returned it.
            if (string.IsNullOrEmpty(name) || name == "?column?")
            {
                return string.Empty;
            }
            if (name != name.ToLowerInvariant())
            {
                return name;
            }
            string restored;
            if (m_statementNames != null && m_statementNames.TryGetValue(name, out restored)) return restored;
            if (m_databaseNames != null && m_databaseNames.TryGetValue(name, out restored)) return restored;
            return name;
        }

        private string[] Names
        {
            get
            {
                if (m_names == null)
                {
                    m_names = new string[m_inner.FieldCount];
                    for (int i = 0; i < m_names.Length; i++)
                    {
                        m_names[i] = RestoreName(m_inner.GetName(i));
                    }
                }
                return m_names;
            }
        }

        public override string GetName(int ordinal)
        {
            return Names[ordinal];
        }

        public override int GetOrdinal(string name)
        {
            string[] names = Names;
            for (int i = 0; i < names.Length; i++)
            {
                if (names[i] == name) return i;
            }
            for (int i = 0; i < names.Length; i++)
            {
                if (string.Equals(names[i], name, StringComparison.OrdinalIgnoreCase)) return i;
            }
            throw new IndexOutOfRangeException(name);
        }

        public override DataTable GetSchemaTable()
        {
            DataTable schema = m_inner.GetSchemaTable();
            if (schema == null) return null;
            bool hasBaseColumn = schema.Columns.Contains(SchemaTableColumn.BaseColumnName);
            bool hasBaseTable = schema.Columns.Contains(SchemaTableColumn.BaseTableName);
            foreach (DataRow row in schema.Rows)
            {
                int ordinal = Convert.ToInt32(row[SchemaTableColumn.ColumnOrdinal]);
                row[SchemaTableColumn.ColumnName] = ordinal < Names.Length ? Names[ordinal] : RestoreName(Convert.ToString(row[SchemaTableColumn.ColumnName]));
                if (hasBaseColumn && !row.IsNull(SchemaTableColumn.BaseColumnName))
                {
                    row[SchemaTableColumn.BaseColumnName] = RestoreName((string)row[SchemaTableColumn.BaseColumnName]);
                }
                if (hasBaseTable && !row.IsNull(SchemaTableColumn.BaseTableName))
                {
                    row[SchemaTableColumn.BaseTableName] = RestoreName((string)row[SchemaTableColumn.BaseTableName]);
                }
            }
            return schema;
        }

        public override bool NextResult()
        {
            m_names = null;
            return m_inner.NextResult();
        }

        public override bool Read()
        {
            return m_inner.Read();
        }

        public override void Close()
        {
            if (m_closed) return;
            m_closed = true;
            m_inner.Close();
            if (m_onClose != null) m_onClose();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                Close();
                m_inner.Dispose();
            }
            base.Dispose(disposing);
        }

        public override int Depth { get { return m_inner.Depth; } }
        public override bool IsClosed { get { return m_closed || m_inner.IsClosed; } }
        public override int RecordsAffected { get { return m_inner.RecordsAffected; } }
        public override int FieldCount { get { return m_inner.FieldCount; } }
        public override bool HasRows { get { return m_inner.HasRows; } }
        public override object this[int ordinal] { get { return GetValue(ordinal); } }
        public override object this[string name] { get { return GetValue(GetOrdinal(name)); } }

        public override bool GetBoolean(int ordinal)
        {
            // The numeric and boolean getters convert whatever Npgsql returns, so GetByte reads a
            // smallint and GetInt32 a bigint. SqlDataReader throws InvalidCastException when the
            // column is of another type. Here a value out of range throws OverflowException, and a
            // null throws InvalidCastException from Convert rather than SqlNullValueException.
            return Convert.ToBoolean(m_inner.GetValue(ordinal));
        }

        public override byte GetByte(int ordinal)
        {
            return Convert.ToByte(m_inner.GetValue(ordinal));
        }

        public override long GetBytes(int ordinal, long dataOffset, byte[] buffer, int bufferOffset, int length)
        {
            return m_inner.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length);
        }

        public override char GetChar(int ordinal)
        {
            return m_inner.GetChar(ordinal);
        }

        public override long GetChars(int ordinal, long dataOffset, char[] buffer, int bufferOffset, int length)
        {
            return m_inner.GetChars(ordinal, dataOffset, buffer, bufferOffset, length);
        }

        public override string GetDataTypeName(int ordinal)
        {
            return m_inner.GetDataTypeName(ordinal);
        }

        public override DateTime GetDateTime(int ordinal)
        {
            return m_inner.GetDateTime(ordinal);
        }

        public override decimal GetDecimal(int ordinal)
        {
            return Convert.ToDecimal(m_inner.GetValue(ordinal));
        }

        public override double GetDouble(int ordinal)
        {
            return Convert.ToDouble(m_inner.GetValue(ordinal));
        }

        public override IEnumerator GetEnumerator()
        {
            return new DbEnumerator(this);
        }

        public override Type GetFieldType(int ordinal)
        {
            return m_inner.GetFieldType(ordinal);
        }

        public override float GetFloat(int ordinal)
        {
            return Convert.ToSingle(m_inner.GetValue(ordinal));
        }

        public override Guid GetGuid(int ordinal)
        {
            object value = m_inner.GetValue(ordinal);
            // A Guid held as text is parsed, where SqlDataReader.GetGuid takes only a
            // uniqueidentifier column.
            return value is Guid ? (Guid)value : new Guid(Convert.ToString(value));
        }

        public override short GetInt16(int ordinal)
        {
            return Convert.ToInt16(m_inner.GetValue(ordinal));
        }

        public override int GetInt32(int ordinal)
        {
            return Convert.ToInt32(m_inner.GetValue(ordinal));
        }

        public override long GetInt64(int ordinal)
        {
            return Convert.ToInt64(m_inner.GetValue(ordinal));
        }

        public override string GetString(int ordinal)
        {
            return m_inner.GetString(ordinal);
        }

        public override object GetValue(int ordinal)
        {
            return m_inner.GetValue(ordinal);
        }

        public override int GetValues(object[] values)
        {
            return m_inner.GetValues(values);
        }

        public override bool IsDBNull(int ordinal)
        {
            return m_inner.IsDBNull(ordinal);
        }
    }
}

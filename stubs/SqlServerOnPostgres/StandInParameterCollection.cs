// Stand-in for SQL Server that hands the work to PostgreSQL: the parameters of a command. It holds
// any DbParameter, SqlParameter included (the program builds SqlParameter objects), and hands
// their values to Npgsql when the command runs.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Data.Common;

namespace Cyrinex.Expertis.Stubs.SqlServerOnPostgres
{
    public class StandInParameterCollection : DbParameterCollection
    {
        private readonly List<DbParameter> m_items = new List<DbParameter>();
        private readonly object m_syncRoot = new object();

        private static DbParameter Check(object value)
        {
            DbParameter parameter = value as DbParameter;
            if (parameter == null)
            {
                // Any DbParameter is taken, where SqlParameterCollection takes only SqlParameter
                // and throws InvalidCastException for any other type.
                throw new InvalidCastException("The SQL Server stand-in takes DbParameter objects only.");
            }
            return parameter;
        }

        private static string Plain(string name)
        {
            return (name ?? string.Empty).TrimStart('@');
        }

        public override int Count
        {
            get { return m_items.Count; }
        }

        public override object SyncRoot
        {
            get { return m_syncRoot; }
        }

        public override int Add(object value)
        {
            m_items.Add(Check(value));
            return m_items.Count - 1;
        }

        public override void AddRange(Array values)
        {
            foreach (object value in values)
            {
                Add(value);
            }
        }

        public override void Clear()
        {
            m_items.Clear();
        }

        public override bool Contains(object value)
        {
            return m_items.Contains(value as DbParameter);
        }

        public override bool Contains(string value)
        {
            return IndexOf(value) >= 0;
        }

        public override void CopyTo(Array array, int index)
        {
            ((ICollection)m_items).CopyTo(array, index);
        }

        public override IEnumerator GetEnumerator()
        {
            return m_items.GetEnumerator();
        }

        protected override DbParameter GetParameter(int index)
        {
            return m_items[index];
        }

        protected override DbParameter GetParameter(string parameterName)
        {
            int index = IndexOf(parameterName);
            if (index < 0)
            {
                throw new IndexOutOfRangeException("No parameter named " + parameterName + ".");
            }
            return m_items[index];
        }

        public override int IndexOf(object value)
        {
            return m_items.IndexOf(value as DbParameter);
        }

        public override int IndexOf(string parameterName)
        {
            string name = Plain(parameterName);
            return m_items.FindIndex(p => string.Equals(Plain(p.ParameterName), name, StringComparison.OrdinalIgnoreCase));
        }

        public override void Insert(int index, object value)
        {
            m_items.Insert(index, Check(value));
        }

        public override void Remove(object value)
        {
            m_items.Remove(value as DbParameter);
        }

        public override void RemoveAt(int index)
        {
            m_items.RemoveAt(index);
        }

        public override void RemoveAt(string parameterName)
        {
            int index = IndexOf(parameterName);
            if (index >= 0)
            {
                // A name that is not found is passed over, where SqlParameterCollection throws
                // IndexOutOfRangeException.
                m_items.RemoveAt(index);
            }
        }

        protected override void SetParameter(int index, DbParameter value)
        {
            m_items[index] = Check(value);
        }

        protected override void SetParameter(string parameterName, DbParameter value)
        {
            int index = IndexOf(parameterName);
            if (index < 0)
            {
                // A name that is not found adds the parameter, where SqlParameterCollection throws
                // IndexOutOfRangeException.
                m_items.Add(Check(value));
            }
            else
            {
                m_items[index] = Check(value);
            }
        }
    }
}

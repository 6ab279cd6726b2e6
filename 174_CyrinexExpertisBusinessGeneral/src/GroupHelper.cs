using System;
using System.Collections.Generic;
using System.Data;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// Receives the rows that a GroupHelper groups: NewGroupObject for the row that opens a group
    /// (it returns the group's object), AddToGroupObject for every later row of that group.
    /// </summary>
    public interface IGroupUser
    {
        void AddToGroupObject(DataRow oRow, object Group);
        object NewGroupObject(DataRow oRow);
    }

    /// <summary>
    /// Groups rows by the values of some columns: rows with equal values in every grouping column
    /// (read by column name) fall in one group, in the order the groups first appear.
    /// </summary>
    public class GroupHelper
    {
        private readonly DataColumn[] m_columns;
        private readonly IGroupUser m_user;
        private readonly Dictionary<string, object> m_groups = new Dictionary<string, object>();

        public GroupHelper(DataColumn[] columns, IGroupUser groupUser)
        {
            m_columns = columns ?? new DataColumn[0];
            m_user = groupUser;
        }

        public void Group(DataRow oRow)
        {
            string[] values = new string[m_columns.Length];
            for (int i = 0; i < m_columns.Length; i++)
            {
                object v = oRow[m_columns[i].ColumnName];
                values[i] = (v == null || v is DBNull) ? "\0" : Convert.ToString(v, System.Globalization.CultureInfo.InvariantCulture);
            }
            string key = string.Join("\u0001", values);
            object group;
            if (m_groups.TryGetValue(key, out group))
                m_user.AddToGroupObject(oRow, group);
            else
                m_groups[key] = m_user.NewGroupObject(oRow);
        }
    }

    /// <summary>Service of a process that carries the counter (and what subclasses add) its documents take.</summary>
    [Serializable]
    public class ProcessInfo
    {
        public string IDContador;

        public ProcessInfo()
        {
        }

        public ProcessInfo(string IDContador)
        {
            this.IDContador = IDContador;
        }
    }
}

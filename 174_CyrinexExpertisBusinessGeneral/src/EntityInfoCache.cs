using System;
using System.Collections.Generic;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// Service kept in a process's ServiceProvider: hands out one Info object per primary key,
    /// read once through the Info class's own Fill and reused for the rest of the process.
    /// </summary>
    public class EntityInfoCache<T> where T : ClassEntityInfo, new()
    {
        private readonly Dictionary<string, T> m_items = new Dictionary<string, T>(StringComparer.OrdinalIgnoreCase);

        public T GetEntity(params object[] PrimaryKey)
        {
            string key = Key(PrimaryKey);
            T info;
            if (!m_items.TryGetValue(key, out info))
            {
                info = new T();
                info.Fill(PrimaryKey);
                m_items[key] = info;
            }
            return info;
        }

        public void Remove(params object[] PrimaryKey)
        {
            m_items.Remove(Key(PrimaryKey));
        }

        public void Clear()
        {
            m_items.Clear();
        }

        private static string Key(object[] PrimaryKey)
        {
            if (PrimaryKey == null) return string.Empty;
            string[] parts = new string[PrimaryKey.Length];
            for (int i = 0; i < PrimaryKey.Length; i++)
            {
                object v = PrimaryKey[i];
                parts[i] = (v == null || v is DBNull) ? string.Empty
                    : (v is DateTime ? ((DateTime)v).ToString("yyyyMMddHHmmss") : Convert.ToString(v, System.Globalization.CultureInfo.InvariantCulture));
            }
            return string.Join("\u0001", parts);
        }
    }
}

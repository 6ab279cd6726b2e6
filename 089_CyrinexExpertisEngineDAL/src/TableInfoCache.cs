/*
 * Caches the Table and Satelite lists from the system database; each list is fetched through
 * AdminData.GetListOf on first access and kept for the life of the instance, so later database
 * changes are not seen until a new cache is created.
 */
using System.Collections.Generic;
using Cyrinex.Expertis.Engine.SystemDataObjects;

namespace Cyrinex.Expertis.Engine.DAL
{
    internal class TableInfoCache
    {
        private List<Table> m_tables;
        private List<Satelite> m_satellites;

        public List<Table> Tables
        {
            get
            {
                if (m_tables == null)
                {
                    m_tables = AdminData.GetListOf<Table>(true);
                }
                return m_tables;
            }
        }

        public List<Satelite> Satellites
        {
            get
            {
                if (m_satellites == null)
                {
                    m_satellites = AdminData.GetListOf<Satelite>(true);
                }
                return m_satellites;
            }
        }

        public TableInfoCache()
        {
        }
    }
}

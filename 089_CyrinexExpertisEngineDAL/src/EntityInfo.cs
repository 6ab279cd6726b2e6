/*
 * Describes a data entity built from an Entity row: its table, class, assembly, and the SQL used
 * to read and search it. SelectSql is resolved lazily in three steps: the stored statement if
 * there is one, otherwise a query composed from the main table and its satellite tables, otherwise
 * the bare table name. AdvancedSearchSql falls back to SelectSql when it has no statement of its
 * own.
 */
using System;
using System.Collections.Generic;
using Cyrinex.Expertis.Engine.SystemDataObjects;

namespace Cyrinex.Expertis.Engine.DAL
{
    public class EntityInfo
    {
        public string Name;
        public string FullName;
        public string Table;
        private string m_selectSql;
        private string m_advancedSearchSql;
        public Guid EntityID;
        public string Assembly;
        public string NameSpace;
        public string DescriptionField;
        public bool AdvSearchAutoRefresh;
        public bool LogRequired;
        /// <summary>
        /// Read only when SelectSql is first resolved without a stored statement, so it must be set
        /// before that read to have any effect.
        /// </summary>
        public string[] SatelliteTables;

        public string SelectSql
        {
            get
            {
                if (string.IsNullOrEmpty(m_selectSql))
                {
                    // Once a non-empty result is stored, later reads return it without rebuilding,
                    // even if SatelliteTables changes afterwards.
                    m_selectSql = BuildSelectWithSatellites();
                }
                if (string.IsNullOrEmpty(m_selectSql))
                {
                    m_selectSql = Table;
                }
                return m_selectSql;
            }
            set
            {
                m_selectSql = value;
            }
        }

        private string BuildSelectWithSatellites()
        {
            if (SatelliteTables == null || SatelliteTables.Length == 0)
            {
                return null;
            }
            // Each table's schema is looked up through AdminData and passed, together with the
            // main schema, to the data source's ComposeQuerySatellites, which produces the
            // statement.
            TableSchema mainSchema = AdminData.GetApplicationTableSchema(Table);
            List<TableSchema> satelliteSchemas = new List<TableSchema>();
            foreach (string satelliteTable in SatelliteTables)
            {
                satelliteSchemas.Add(AdminData.GetApplicationTableSchema(satelliteTable));
            }
            return AdminData.SourceAdminData.ComposeQuerySatellites(mainSchema, satelliteSchemas);
        }

        public string AdvancedSearchSql
        {
            get
            {
                if (!string.IsNullOrEmpty(m_advancedSearchSql))
                {
                    return m_advancedSearchSql;
                }
                return SelectSql;
            }
            set
            {
                m_advancedSearchSql = value;
            }
        }

        public EntityInfo(Entity entity)
        {
            EntityID = entity.IDEntidad;
            Name = entity.Entidad;
            Table = entity.Tabla;
            AdvancedSearchSql = entity.AdvancedSearchSql;
            SelectSql = entity.SentenciaSelect;
            Assembly = entity.Ensamblado;
            FullName = entity.Clase;
            // The namespace is everything before the last dot, so "A.B.Customer" gives "A.B"; a
            // name with no dot, or with only a leading dot, leaves NameSpace null.
            int lastDot = FullName.LastIndexOf(".");
            if (lastDot > 0)
            {
                NameSpace = FullName.Substring(0, lastDot);
            }
            AdvSearchAutoRefresh = entity.AdvSearchAutoRefresh;
            DescriptionField = entity.CampoDescripcion;
            LogRequired = entity.LogRequired;
        }
    }
}

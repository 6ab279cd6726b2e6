/*
 * Synchronizes the stored system metadata (tables, fields, relations and relation fields) with the
 * physical database schema that AdminData reports. Every existing metadata record is first loaded
 * into a "remaining" list. The schema fields and relations are then walked in turn. Each match is
 * taken out of its remaining list and added to a to-update list, and each schema item with no
 * match gets a new record with a fresh Guid. Records still remaining at the end have no
 * counterpart in the schema and are deleted. Tables and fields must be processed before relations,
 * because relation matching looks tables and fields up in the to-update lists.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Cyrinex.Expertis.Engine.DataObjects;
using Cyrinex.Expertis.Engine.DAL;
using Cyrinex.Expertis.Engine.DAL.DBStructure;
using Cyrinex.Expertis.Engine.SystemDataObjects;

namespace Cyrinex.Expertis.Engine.BE
{
    internal class SystemInfoUpdater
    {
        /// <summary>
        /// Records not yet matched to the schema. Matching removes them from these lists, and
        /// whatever is left at the end is deleted.
        /// </summary>
        IList<SystemDataObjects.Field> _remainedSystemFields;
        IList<SystemDataObjects.Relation> _remaindedSystemRelations;
        IList<SystemDataObjects.Table> _remaindedSystemTables;
        IList<SystemDataObjects.RelationField> _remaindedSystemRelationFields;

        /// <summary>
        /// Records matched or created from the schema, all saved at the end. These lists are
        /// created once per instance and are not cleared by Initialize.
        /// </summary>
        IList<SystemDataObjects.Field> _toUpdateSystemFields = new List<SystemDataObjects.Field>();
        IList<SystemDataObjects.Relation> _toUpdateSystemRelations = new List<SystemDataObjects.Relation>();
        IList<SystemDataObjects.Table> _toUpdateSystemTables = new List<SystemDataObjects.Table>();
        IList<SystemDataObjects.RelationField> _toUpdateSystemRelationFields = new List<SystemDataObjects.RelationField>();

        void Initialize()
        {
            // Loads every existing metadata record of each kind for the connection that Update has
            // just selected.
            _remainedSystemFields = AdminData.GetListOf<SystemDataObjects.Field>(true);
            _remaindedSystemTables = AdminData.GetListOf<SystemDataObjects.Table>(true);
            _remaindedSystemRelations = AdminData.GetListOf<SystemDataObjects.Relation>(true);
            _remaindedSystemRelationFields = AdminData.GetListOf<SystemDataObjects.RelationField>(true);
        }

        public void Update(string databaseName)
        {
            AdminData.SetCurrentConnection(databaseName);
            Initialize();

            UpdateTablesAndFields();
            UpdateRelations();

            foreach (var field in _remainedSystemFields)
            {
                // Alias fields are never deleted here, even when no column matches them, although
                // they are still passed to SetData below.
                if (!field.EsAlias)
                    field.Delete();
            }

            foreach (var table in _remaindedSystemTables)
            {
                table.Delete();
            }

            foreach (var relation in _remaindedSystemRelations)
            {
                relation.Delete();
            }

            foreach (var relationField in _remaindedSystemRelationFields)
            {
                relationField.Delete();
            }

            // Deleted records are saved children first (relation fields, relations, fields,
            // tables). Kept and new records are saved parents first (tables, fields, relations,
            // relation fields). This follows the IDTabla and IDRel references between the record
            // kinds.
            AdminData.SetData(_remaindedSystemRelationFields, true);
            AdminData.SetData(_remaindedSystemRelations, true);
            AdminData.SetData(_remainedSystemFields, true);
            AdminData.SetData(_remaindedSystemTables, true);

            AdminData.SetData(_toUpdateSystemTables, true);
            AdminData.SetData(_toUpdateSystemFields, true);
            AdminData.SetData(_toUpdateSystemRelations, true);
            AdminData.SetData(_toUpdateSystemRelationFields, true);
        }

        /// <summary>
        /// Expects the schema relation rows to have one row per column pair, with rows of the same
        /// RelationId next to each other. For example, RelationIds 5, 5, 7 resolve relation 5 once
        /// and reuse it for its second row.
        /// </summary>
        private void UpdateRelations()
        {
            IList<DBRelation> dbRelations = AdminData.GetDBRelations();

            int lastRelationId = -1;
            SystemDataObjects.Relation systemRelation = null;
            IList<RelationField> systemRelationFields = null;

            foreach (var dbRelation in dbRelations)
            {
                if (lastRelationId != dbRelation.RelationId)
                {
                    lastRelationId = dbRelation.RelationId;
                    systemRelation = GetSystemRelation(dbRelation, dbRelations);
                    // Takes a snapshot of this relation's existing relation fields to match its
                    // column pairs against.
                    systemRelationFields = _remaindedSystemRelationFields.Where(rf => rf.IDRel == systemRelation.IDRel).ToList();
                }

                // First throws if either field is not among the to-update fields, for example when
                // the relation touches a table skipped for starting with "x".
                SystemDataObjects.Field mainField = _toUpdateSystemFields.First(f => f.IDTabla == systemRelation.IDTablaPrim &&
                    f.DescCampo.Equals(dbRelation.MainField, StringComparison.InvariantCultureIgnoreCase));
                SystemDataObjects.Field relatedField = _toUpdateSystemFields.First(f => f.IDTabla == systemRelation.IDTablaRel &&
                    f.DescCampo.Equals(dbRelation.RelatedField, StringComparison.InvariantCultureIgnoreCase));

                RelationField systemRelationField = systemRelationFields.FirstOrDefault(rf => rf.IDColPrim == mainField.IDCampo &&
                    rf.IDColRel == relatedField.IDCampo);

                // A matching relation field is only taken out of the remaining list so it is not
                // deleted. It is not rewritten.
                if (systemRelationField != null)
                {
                    _remaindedSystemRelationFields.Remove(systemRelationField);
                    continue;
                }

                // An unmatched column pair becomes a new relation field, using the schema's column
                // order as Orden.
                _toUpdateSystemRelationFields.Add(new RelationField()
                {
                    IDRel = systemRelation.IDRel,
                    IDColPrim = mainField.IDCampo,
                    IDColRel = relatedField.IDCampo,
                    Orden = dbRelation.Order
                });
            }
        }

        /// <summary>
        /// Expects schema fields grouped by table name, so a table is resolved once per run of its
        /// rows.
        /// </summary>
        private void UpdateTablesAndFields()
        {
            IList<DBField> dbFields = AdminData.GetDBFields();
            string lastTableName = null;
            SystemDataObjects.Table systemTable = null;

            foreach (var dbField in dbFields)
            {
                // On the first row lastTableName is null, so the comparison is false and the table
                // is always resolved.
                if (!dbField.TableName.Equals(lastTableName, StringComparison.InvariantCultureIgnoreCase))
                {
                    lastTableName = dbField.TableName;
                    // The check is case-sensitive. A table whose name starts with lowercase "x" is
                    // skipped together with its fields, so any existing metadata for it stays in
                    // the remaining lists and is deleted.
                    if (lastTableName.StartsWith("x"))
                    {
                        systemTable = null;
                        continue;
                    }
                    systemTable = GetSystemTable(lastTableName);
                }

                if (systemTable == null)
                    continue;

                SystemDataObjects.Field systemField = GetSystemField(systemTable.IDTabla, dbField.FieldName);

                // Copies the primary-key flag, required (the inverse of nullable) and column order
                // from the schema. For example, a nullable column gives Obligatorio = false.
                if (systemField.EsClavePrimaria != dbField.IsPk)
                    systemField.EsClavePrimaria = dbField.IsPk;
                if (systemField.Obligatorio != !dbField.IsNullable)
                    systemField.Obligatorio = !dbField.IsNullable;
                if (systemField.Orden != dbField.Order)
                    systemField.Orden = dbField.Order;
            }
        }

        /// <summary>
        /// Matches an existing relation by its generated name, ignoring case, or creates one with a
        /// new Guid. Either way it joins the to-update list, and its main and related table IDs are
        /// refreshed from the schema.
        /// </summary>
        private SystemDataObjects.Relation GetSystemRelation(DBRelation dbRelation, IList<DBRelation> dbRelations)
        {
            string systemRelationName = BuildRelationName(dbRelation, dbRelations);
            var systemRelation = _remaindedSystemRelations.FirstOrDefault(r => r.Nombre.Equals(systemRelationName, StringComparison.InvariantCultureIgnoreCase));
            if (systemRelation != null)
                _remaindedSystemRelations.Remove(systemRelation);
            else
                systemRelation = new SystemDataObjects.Relation() { IDRel = Guid.NewGuid(), Nombre = systemRelationName };
            _toUpdateSystemRelations.Add(systemRelation);

            // FindTable searches the remaining tables, then the to-update tables. It throws when
            // the table is in neither.
            SystemDataObjects.Table mainTable = FindTable(dbRelation.MainTable);
            SystemDataObjects.Table relatedField = FindTable(dbRelation.RelatedTable);

            if (systemRelation.IDTablaPrim != mainTable.IDTabla)
                systemRelation.IDTablaPrim = mainTable.IDTabla;

            if (systemRelation.IDTablaRel != relatedField.IDTabla)
                systemRelation.IDTablaRel = relatedField.IDTabla;

            return systemRelation;
        }

        SystemDataObjects.Table FindTable(string tableName)
        {
            SystemDataObjects.Table result = _remaindedSystemTables.FirstOrDefault(t => t.Tabla.Equals(tableName, StringComparison.InvariantCultureIgnoreCase));
            if (result == null)
                result = _toUpdateSystemTables.First(t => t.Tabla.Equals(tableName, StringComparison.InvariantCultureIgnoreCase));
            return result;
        }

        private string BuildRelationName(DBRelation dbRelation, IList<DBRelation> dbRelations)
        {
            // Only the related field names are used, in Order sequence. For example, main table
            // "A", related table "B" and related fields "X" (order 1) and "Y" (order 2) give
            // "FK_X_Y_A_B".
            string relationStr = "_" + dbRelation.MainTable + "_" + dbRelation.RelatedTable;
            string fieldNames = null;
            int dbRelationId = dbRelation.RelationId;

            foreach (DBRelation dbRelationField in dbRelations.Where(rf => rf.RelationId == dbRelationId).OrderBy(rf => rf.Order))
            {
                fieldNames = fieldNames + "_" + dbRelationField.RelatedField;
            }
            return "FK" + fieldNames + relationStr;
        }

        /// <summary>
        /// Reuses the stored table of this name, ignoring case, or creates one with a new Guid.
        /// Either way the table moves into the to-update list.
        /// </summary>
        private SystemDataObjects.Table GetSystemTable(string currentTableName)
        {
            SystemDataObjects.Table systemTable = _remaindedSystemTables.FirstOrDefault(t => t.Tabla.Equals(currentTableName, StringComparison.InvariantCultureIgnoreCase));

            if (systemTable != null)
            {
                _remaindedSystemTables.Remove(systemTable);
            }
            else
            {
                systemTable = new SystemDataObjects.Table() { IDTabla = Guid.NewGuid(), Tabla = currentTableName };
            }
            _toUpdateSystemTables.Add(systemTable);
            return systemTable;
        }

        /// <summary>
        /// Matches a field by table Guid and by name ignoring case, or creates a new one. Either
        /// way the field moves into the to-update list.
        /// </summary>
        private SystemDataObjects.Field GetSystemField(Guid systemTableId, string fieldName)
        {
            SystemDataObjects.Field systemField = _remainedSystemFields.FirstOrDefault(f => f.IDTabla == systemTableId && f.DescCampo.Equals(fieldName, StringComparison.InvariantCultureIgnoreCase));
            if (systemField != null)
            {
                _remainedSystemFields.Remove(systemField);
            }
            else
            {
                systemField = new SystemDataObjects.Field() { IDCampo = Guid.NewGuid(), DescCampo = fieldName, IDTabla = systemTableId };
            }

            _toUpdateSystemFields.Add(systemField);
            return systemField;
        }
    }
}

/*
 * Wraps a Field for a query designer, holding its selection and filter flags and, for a
 * foreign-key column, the relation it follows and the primary table and column at the other end.
 * The constructor first checks the repository for RelationField rows whose IDColRel equals the
 * field's IDCampo. Only if any exist does it load those rows, then the Relation records they name,
 * then choose one relation. That order is required because SetPrimaryTableRelation reads both
 * lists. IsSelectableBefore is the only flag that raises a change notification; the others are
 * plain properties.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Linq.Expressions;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Manager.util;

namespace Manager.Models
{
    public class FieldDesigner : NotificationObject
    {
        public Field Field;
        private bool _isForeignKey;
        private bool _isSelectableBefore;
        private List<Relation> _relations = new List<Relation>();
        private List<RelationField> _relationFields = new List<RelationField>();

        private Guid? _primaryKeyTable = default(Guid?);
        private Guid? _primaryKeyField = default(Guid?);
        private Guid? _relation = default(Guid?);

        public FieldDesigner(Field field)
        {
            this.IsSelectableAfter = true;
            this.IsSelectableBefore = false;
            this.IsFilterable = false;
            this.Field = field;
            // CheckIfForeignKey runs the same query as LoadRelationFields. A column with no
            // relation rows skips all loading, so Relation, PrimaryKeyTable and PrimaryKeyField
            // stay null.
            _isForeignKey = CheckIfForeignKey();

            if (_isForeignKey)
            {
                LoadRelationFields();
                LoadRelations();
                SetPrimaryTableRelation();
            }
        }

        public Boolean IsForeignKey { get { return this._isForeignKey; } }

        public Boolean IsSelectableAfter { get; set; }

        public Boolean IsSelectedAfter { get; set; }

        public Guid? PrimaryKeyTable { get { return _primaryKeyTable; } }

        public Guid? PrimaryKeyField { get { return _primaryKeyField; } }

        public Guid? Relation { get { return _relation; } }

        public String DisplayName { get { return this.DescCampo; } }

        public String DescCampo { get { return Field.DescCampo; } }

        public Boolean IsPrimaryKey
        {
            get { return this.Field.EsClavePrimaria; }
            set { this.Field.EsClavePrimaria = value; }
        }

        public Boolean IsSelectableBefore
        {
            get { return this._isSelectableBefore; }
            set
            {
                this._isSelectableBefore = value;
                this.OnPropertyChanged(() => this.IsSelectableBefore);
            }
        }

        public Boolean IsFilterable { get; set; }

        public Boolean IsMainRelationable { get; set; }

        public Boolean IsRelationSelected { get; set; }

        public Boolean IsMainRelationSelected { get; set; }

        public Boolean IsSelectedBefore { get; set; }

        private void LoadRelationFields()
        {
            this._relationFields = ModelRepository.GetList<RelationField>(rf => rf.IDColRel.Equals(this.Field.IDCampo)).ToList();
        }

        private void LoadRelations()
        {
            // Each relation field adds every Relation whose IDRel matches its own, appending to
            // the list the field starts with.
            if (this._relationFields != null && this._relationFields.Count() > 0)
            {

                foreach (var relationField in this._relationFields)
                {
                    this._relations.AddRange(ModelRepository.GetList<Relation>(r => r.IDRel.Equals(relationField.IDRel)));
                }
            }
        }

        private Boolean CheckIfForeignKey()
        {
            var relationFields = ModelRepository.GetList<RelationField>(rf => rf.IDColRel.Equals(this.Field.IDCampo)).ToList();

            return relationFields.Any();
        }

        public void SetPrimaryTableRelation()
        {
            // 100000 acts as an upper bound, so the first relation found sets the minimum. After
            // that, a later relation replaces it only with strictly fewer fields. For relations
            // with 3, 1 and 1 fields, the second one is kept.
            int relationsCount = 100000;

            foreach (var relation in this._relations)
            {
                var relationFields = ModelRepository.GetList<RelationField>(rf => rf.IDRel.Equals(relation.IDRel)).ToList();
                int relationCount = relationFields.Count();
                if (relationCount < relationsCount)
                {
                    relationsCount = relationFields.Count;
                    // The list was filtered on relation.IDRel, so its first entry carries that
                    // same ID.
                    this._relation = relationFields.First().IDRel;
                }
            }

            // Both lookups use First(), so they throw if no relation was chosen or none matches.
            // The constructor calls this method only for foreign-key columns.
            this._primaryKeyField = this._relationFields.Where(rf => rf.IDRel.Equals(this._relation)).First().IDColPrim;
            this._primaryKeyTable = this._relations.Where(r => r.IDRel.Equals(this._relation)).First().IDTablaPrim;

        }
    }
}

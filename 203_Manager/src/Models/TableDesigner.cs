/*
 * Wraps a Table for a query designer as a list of FieldDesigner entries. Primary-key fields come
 * first, the rest follow in DescCampo order, and a wildcard "*" entry is put at the front.
 * Assigning a non-null Table rebuilds that list, discarding any earlier one. Name is the table
 * name plus a copy suffix when CopyNumber is positive.
 */
using System;
using System.Linq;
using System.Collections.Generic;

using Cyrinex.Expertis.Engine.SystemDataObjects;

namespace Manager.Models
{
    public class TableDesigner
    {
        private Table _table;
        public Guid? RelationID;
        private List<FieldDesigner> _fieldCollection;

        public TableDesigner() { }
        public TableDesigner(Table table)
        {
            // The setter already builds the collection, so the next line builds it a second time
            // and repeats the repository queries.
            this.Table = table;
            this.BuildFieldCollection();
        }

        public Table Table
        {
            get { return _table; }
            set
            {
                _table = value;
                if (_table != null)
                {
                    BuildFieldCollection();
                }
            }
        }

        public Boolean IsMainEntity { get; set; }

        public List<FieldDesigner> FieldCollection
        {
            get { return _fieldCollection; }
            set { _fieldCollection = value; }
        }

        public Int32 CopyNumber { get; set; }

        public String Name
        {
            get
            {
                string name = Table.Tabla;

                if (CopyNumber > 0)
                {
                    // For table "Orders" with CopyNumber 2 the name is "Orders_2"; with 0 or less
                    // it is "Orders".
                    name += string.Format("_{0}", CopyNumber);
                }

                return name;
            }
        }

        private void BuildFieldCollection()
        {
            if (Table != null)
            {
                _fieldCollection = new List<FieldDesigner>();
                // Retrieve table fields.

                var fields = ModelRepository.GetList<Field>(f => f.IDTabla == Table.IDTabla)
                    .OrderByDescending(f => f.EsClavePrimaria).ThenBy(f => f.DescCampo).ToList();

                // CopyNumber is read only while the list is built. For any nonzero value, every
                // field starts with IsSelectedAfter false instead of the constructor default.
                if (CopyNumber != 0)
                {
                    foreach (Field field in fields)
                    {
                        this._fieldCollection.Add(new FieldDesigner(field) { IsSelectedAfter = false });
                    }
                }
                else
                {
                    foreach (Field field in fields)
                    {
                        this._fieldCollection.Add(new FieldDesigner(field));
                    }
                }
                var wildcardField = new FieldDesigner(new Field()
                                                          {IDTabla = this.Table.IDTabla, DescCampo = "*"});
                // The wildcard entry is a new Field with only IDTabla and DescCampo set. It goes
                // at index 0, ahead of the primary keys.
                this._fieldCollection.Insert(0, wildcardField);
            }
        }
    }
}

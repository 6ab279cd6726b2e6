/*
 * Presents a Relation record to the UI with write-through, notifying setters for its id, the
 * primary and related table ids, the delete flag and the name. The related entity's name is
 * resolved on each read in two steps: the related table id finds a Table in ModelRepository, and
 * that table's name is matched against the Tabla of every Entity. InitialiseNewData assigns a new
 * relation id through the RelationID setter.
 */
using System.Collections.Generic;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using System;
using Manager.Models;

namespace Manager.UIModels
{
    public class RelationUIModel : UIModelBase<Relation>
    {
        #region Constructors

        public RelationUIModel(Relation relation)
            : base(relation)
        {
        }

        public RelationUIModel()
            : base()
        {
        }

        #endregion

        #region Properties

        public Guid RelationID
        {
            get
            {
                return this.Data.IDRel;
            }
            set
            {
                // Assigning the stored value returns early, so no change event fires.
                if (value == Data.IDRel)
                    return;

                this.Data.IDRel = value;
                this.NotifyDataChanged(() => RelationID);
            }
        }

        public Guid PrimTableID
        {
            get
            {
                return this.Data.IDTablaPrim;
            }
            set
            {
                if (value == Data.IDTablaPrim)
                    return;

                this.Data.IDTablaPrim = value;
                this.NotifyDataChanged(() => PrimTableID);
            }
        }

        public Guid RelTableID
        {
            get
            {
                return this.Data.IDTablaRel;
            }
            set
            {
                if (value == Data.IDTablaRel)
                    return;

                this.Data.IDTablaRel = value;
                this.NotifyDataChanged(() => RelTableID);
            }
        }

        public bool IsDelete
        {
            get
            {
                return this.Data.Borrar;
            }
            set
            {
                if (value == Data.Borrar)
                    return;

                this.Data.Borrar = value;
                this.NotifyDataChanged(() => IsDelete);
            }
        }

        public string Description
        {
            get
            {
                return this.Data.Nombre;
            }
            set
            {
                if (value == Data.Nombre)
                    return;

                this.Data.Nombre = value;
                this.NotifyDataChanged(() => Description);
            }
        }

        public string RelEntityDescription
        {
            get
            {
                // Recomputed on every read; changing RelTableID raises no event for this property,
                // so a binding refreshes only when it re-reads the value.
                return GetRelatedEntityDescription();
            }
        }

        private string GetRelatedEntityDescription()
        {
            string relationEntityDescription = null;
            Table relatedTableObj = ModelRepository.GetModel<Table>(delegate(Table t)
            {
                return t.IDTabla.Equals(RelTableID);
            });
            // An unknown related table gives null, and the entity list is never read.
            if (relatedTableObj == null)
                return relationEntityDescription;
            IEnumerable<Entity> entities = ModelRepository.GetList<Entity>();
            foreach (Entity e in entities)
            {
                // Entities are matched by table name, and those with no table are skipped. The
                // loop does not stop at a match, so if several entities use the same table the
                // last one in the list wins.
                if (e.Tabla != null && e.Tabla.Equals(relatedTableObj.Tabla))
                {
                    relationEntityDescription = e.Entidad;
                }
            }
            return relationEntityDescription;
        }
        #endregion

        #region Overrides

        public override string Name
        {
            get { return this.Data == null ? null : Data.Nombre; }
        }

        public override void InitialiseNewData()
        {
            base.InitialiseNewData();
            // Goes through the RelationID setter, so the new id also raises NotifyDataChanged.
            this.RelationID = Guid.NewGuid();
        }
        #endregion
    }
}

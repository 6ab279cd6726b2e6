/*
 * Alert maps one row of the xAlert table: each column is a protected field exposed through a
 * virtual property whose setter calls SetOriginal before storing the new value. The values are
 * only held here; nothing in this class reads the filters, builds recipients or messages, or
 * schedules a run. Clone starts from base.Clone() and then copies every field by assignment, so
 * when a column is added, the field list, the property list and the copy list must all be kept in
 * step.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
    [Serializable]
    [Table("xAlert")]
    public class Alert : DataObjectBase<Alert>
    {
        #region Variables locales

        /// <summary>
        /// Backing fields are protected, so a derived class can read and write them directly, which
        /// skips the SetOriginal call made by the public setters.
        /// </summary>
        protected Guid m_IdAlert;
        protected string m_Description;
        protected int m_AlertType;
        protected int m_ActionTrigger;
        /// <summary>
        /// IdBaseDatos is the only nullable Guid in this class, so an alert may carry no value for
        /// it, while IdEntidad and IdUsuario always hold some Guid value.
        /// </summary>
        protected Guid? m_IdBaseDatos;
        protected Guid m_IdEntidad;
        protected Guid m_IdUsuario;
        protected string m_Recipient;
        protected string m_RecipientComposer;
        protected string m_FilterFrom;
        protected string m_FilterWhere;
        protected string m_MessageText;
        protected string m_MessageComposer;
        /// <summary>
        /// LastExecutedTime and ExecuteAtMinuteOfDay are nullable, so a stored null stays distinct
        /// from a zero minute or a default date.
        /// </summary>
        protected DateTime? m_LastExecutedTime;
        protected int? m_ExecuteAtMinuteOfDay;
        protected string m_AssemblyName;
        protected string m_ClassFullName;
        #endregion

        #region Propiedades
        /// <summary>
        /// IdAlert is the single primary-key column of this record.
        /// </summary>
        [Column("IdAlert", IsPrimaryKey = true)]
        public virtual Guid IdAlert
        {
            get { return m_IdAlert; }
            set
            {
                // SetOriginal is called before the field changes, even when the new value equals
                // the current one; keep that order in any setter added to this class.
                SetOriginal();
                m_IdAlert = value;
            }
        }
        [Column("Description")]
        public virtual string Description
        {
            get { return m_Description; }
            set
            {
                SetOriginal();
                m_Description = value;
            }
        }
        [Column("AlertType")]
        public virtual int AlertType
        {
            get { return m_AlertType; }
            set
            {
                SetOriginal();
                m_AlertType = value;
            }
        }
        [Column("ActionTrigger")]
        public virtual int ActionTrigger
        {
            get { return m_ActionTrigger; }
            set
            {
                SetOriginal();
                m_ActionTrigger = value;
            }
        }
        /// <summary>
        /// The nullable Guid passes through the setter unchanged, so assigning null is accepted and
        /// stored as null.
        /// </summary>
        [Column("IdBaseDatos")]
        public virtual Guid? IdBaseDatos
        {
            get { return m_IdBaseDatos; }
            set
            {
                SetOriginal();
                m_IdBaseDatos = value;
            }
        }
        [Column("IdEntidad")]
        public virtual Guid IdEntidad
        {
            get { return m_IdEntidad; }
            set
            {
                SetOriginal();
                m_IdEntidad = value;
            }
        }
        [Column("IdUsuario")]
        public virtual Guid IdUsuario
        {
            get { return m_IdUsuario; }
            set
            {
                SetOriginal();
                m_IdUsuario = value;
            }
        }
        [Column("Recipient")]
        public virtual string Recipient
        {
            get { return m_Recipient; }
            set
            {
                SetOriginal();
                m_Recipient = value;
            }
        }
        /// <summary>
        /// RecipientComposer, FilterFrom, FilterWhere and MessageComposer are the only columns in
        /// this class marked IsComparable = false; the plain Recipient and MessageText columns keep
        /// the attribute's default.
        /// </summary>
        [Column("RecipientComposer", IsComparable = false)]
        public virtual string RecipientComposer
        {
            get { return m_RecipientComposer; }
            set
            {
                SetOriginal();
                m_RecipientComposer = value;
            }
        }
        [Column("FilterFrom", IsComparable = false)]
        public virtual string FilterFrom
        {
            get { return m_FilterFrom; }
            set
            {
                SetOriginal();
                m_FilterFrom = value;
            }
        }
        [Column("FilterWhere", IsComparable = false)]
        public virtual string FilterWhere
        {
            get { return m_FilterWhere; }
            set
            {
                SetOriginal();
                m_FilterWhere = value;
            }
        }
        [Column("MessageText")]
        public virtual string MessageText
        {
            get { return m_MessageText; }
            set
            {
                SetOriginal();
                m_MessageText = value;
            }
        }
        [Column("MessageComposer", IsComparable = false)]
        public virtual string MessageComposer
        {
            get { return m_MessageComposer; }
            set
            {
                SetOriginal();
                m_MessageComposer = value;
            }
        }
        [Column("LastExecutedTime")]
        public virtual DateTime? LastExecutedTime
        {
            get { return m_LastExecutedTime; }
            set
            {
                SetOriginal();
                m_LastExecutedTime = value;
            }
        }
        [Column("ExecuteAtMinuteOfDay")]
        public virtual int? ExecuteAtMinuteOfDay
        {
            get { return m_ExecuteAtMinuteOfDay; }
            set
            {
                SetOriginal();
                m_ExecuteAtMinuteOfDay = value;
            }
        }
        /// <summary>
        /// AssemblyName and ClassFullName are stored as two separate strings; this class neither
        /// loads nor validates them.
        /// </summary>
        [Column("AssemblyName")]
        public virtual string AssemblyName
        {
            get { return m_AssemblyName; }
            set
            {
                SetOriginal();
                m_AssemblyName = value;
            }
        }
        [Column("ClassFullName")]
        public virtual string ClassFullName
        {
            get { return m_ClassFullName; }
            set
            {
                SetOriginal();
                m_ClassFullName = value;
            }
        }
        #endregion

        #region Métodos
        /// <summary>
        /// Clone returns a new Alert obtained from base.Clone() and then fills each of the
        /// seventeen fields from this instance; a field left out of this list is not copied by this
        /// method.
        /// </summary>
        public override Alert Clone()
        {
            Alert copy = base.Clone();
            // Fields are assigned directly rather than through the properties, so filling the copy
            // never calls SetOriginal.
            copy.m_IdAlert = this.m_IdAlert;
            copy.m_Description = this.m_Description;
            copy.m_AlertType = this.m_AlertType;
            copy.m_ActionTrigger = this.m_ActionTrigger;
            copy.m_IdBaseDatos = this.m_IdBaseDatos;
            copy.m_IdEntidad = this.m_IdEntidad;
            copy.m_IdUsuario = this.m_IdUsuario;
            copy.m_Recipient = this.m_Recipient;
            copy.m_RecipientComposer = this.m_RecipientComposer;
            copy.m_FilterFrom = this.m_FilterFrom;
            copy.m_FilterWhere = this.m_FilterWhere;
            copy.m_MessageText = this.m_MessageText;
            copy.m_MessageComposer = this.m_MessageComposer;
            // Nullable fields keep their null state in the copy, and the string fields share
            // references with this instance, which cannot let one object change the other's text
            // because strings are immutable.
            copy.m_LastExecutedTime = this.m_LastExecutedTime;
            copy.m_ExecuteAtMinuteOfDay = this.m_ExecuteAtMinuteOfDay;
            copy.m_AssemblyName = this.m_AssemblyName;
            copy.m_ClassFullName = this.m_ClassFullName;
            return copy;
        }
        #endregion
    } // class Alert
} // namespace Cyrinex.Expertis.Engine.SystemDataObjects

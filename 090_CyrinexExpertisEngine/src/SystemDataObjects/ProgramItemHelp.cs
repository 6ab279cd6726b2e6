/*
 * Maps one row of table xProgramItemHelp, keyed on the IDProgramItem and IDHelp Guids, with Orden,
 * Type and a nullable id as ordinary columns. Setters call SetOriginal before storing, and Clone
 * copies all five fields onto the base.Clone result.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
    [Serializable()]
    [Table("xProgramItemHelp")]
    public class ProgramItemHelp : DataObjectBase<ProgramItemHelp>
    {
        protected Guid m_IDProgramItem;
        protected Guid m_IDHelp;
        protected int m_Orden;
        protected int m_Type;
        /// <summary>
        /// id is not a key column here and is nullable, so it may stay null while both key Guids
        /// are set.
        /// </summary>
        protected int? m_id;
        [Column("IDProgramItem", IsPrimaryKey = true)]
        public virtual Guid IDProgramItem
        {
            get { return m_IDProgramItem; }
            set { SetOriginal(); m_IDProgramItem = value; }
        }
        [Column("IDHelp", IsPrimaryKey = true)]
        public virtual Guid IDHelp
        {
            get { return m_IDHelp; }
            set { SetOriginal(); m_IDHelp = value; }
        }
        /// <summary>
        /// Orden and Type are plain ints with no range checks in this class.
        /// </summary>
        [Column("Orden")]
        public virtual int Orden
        {
            get { return m_Orden; }
            set { SetOriginal(); m_Orden = value; }
        }
        [Column("Type")]
        public virtual int Type
        {
            get { return m_Type; }
            set { SetOriginal(); m_Type = value; }
        }
        [Column("id")]
        public virtual int? id
        {
            get { return m_id; }
            set { SetOriginal(); m_id = value; }
        }
        // Methods
        public override ProgramItemHelp Clone()
        {
            ProgramItemHelp dataObject;
            dataObject = base.Clone();
            dataObject.m_IDProgramItem = m_IDProgramItem;
            dataObject.m_IDHelp = m_IDHelp;
            dataObject.m_Orden = m_Orden;
            dataObject.m_Type = m_Type;
            dataObject.m_id = m_id;
            return dataObject;
        }
    }
}

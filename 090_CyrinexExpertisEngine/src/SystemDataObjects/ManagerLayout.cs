/*
 * Maps one row of table xManagerLayout onto an object whose key is the IDLayout Guid, with
 * IDPrograma, Grid, LayoutName and Layout as ordinary columns. Every setter calls SetOriginal
 * before overwriting its field. Clone copies the fields straight across after base.Clone, so a
 * copy gets the same values without going through the setters.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
    [Serializable]
    [Table("xManagerLayout")]
    public class ManagerLayout : DataObjectBase<ManagerLayout>
    {
        protected Guid m_IDLayout;
        protected Guid m_IDPrograma;
        protected string m_Grid;
        protected string m_LayoutName;
        protected string m_Layout;
        [Column("IDLayout", IsPrimaryKey = true)]
        public virtual Guid IDLayout
        {
            get { return m_IDLayout; }
            // SetOriginal runs before the assignment, so anything it reads from this object still
            // sees the previous value.
            set { SetOriginal(); m_IDLayout = value; }
        }
        [Column("IDPrograma")]
        public virtual Guid IDPrograma
        {
            get { return m_IDPrograma; }
            set { SetOriginal(); m_IDPrograma = value; }
        }
        [Column("Grid")]
        public virtual string Grid
        {
            get { return m_Grid; }
            set { SetOriginal(); m_Grid = value; }
        }
        [Column("LayoutName")]
        public virtual string LayoutName
        {
            get { return m_LayoutName; }
            set { SetOriginal(); m_LayoutName = value; }
        }
        /// <summary>
        /// Layout is the only column in this class marked IsComparable = false.
        /// </summary>
        [Column("Layout", IsComparable = false)]
        public virtual string Layout
        {
            get { return m_Layout; }
            set { SetOriginal(); m_Layout = value; }
        }
        // Methods
        public override ManagerLayout Clone()
        {
            ManagerLayout dataObject;
            dataObject = base.Clone();
            dataObject.m_IDLayout = m_IDLayout;
            dataObject.m_IDPrograma = m_IDPrograma;
            dataObject.m_Grid = m_Grid;
            dataObject.m_LayoutName = m_LayoutName;
            dataObject.m_Layout = m_Layout;
            return dataObject;
        }
    }
}

/*
 * Maps one row of table xMenuItem keyed on the MenuItemID Guid, with a description, a nullable
 * BaseMenuItemId, an integer Type, Image and DesignDescription. Each setter calls SetOriginal
 * before the field changes. Clone starts from base.Clone and then copies all six fields by direct
 * assignment, bypassing the setters.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
    [Serializable()]
    [Table("xMenuItem")]
    public class MenuItem : DataObjectBase<MenuItem>
    {
        protected Guid m_MenuItemID;
        protected string m_MenuItemDesc;
        /// <summary>
        /// Nullable, so a menu item row may carry no BaseMenuItemId at all; Clone copies a null as
        /// is.
        /// </summary>
        protected Guid? m_BaseMenuItemId;
        protected int m_Type;
        protected string m_Image;
        protected string m_DesignDescription;
        [Column("MenuItemID", IsPrimaryKey = true)]
        public virtual Guid MenuItemID
        {
            get { return m_MenuItemID; }
            set { SetOriginal(); m_MenuItemID = value; }
        }
        [Column("MenuItemDesc")]
        public virtual string MenuItemDesc
        {
            get { return m_MenuItemDesc; }
            set { SetOriginal(); m_MenuItemDesc = value; }
        }
        [Column("BaseMenuItemId")]
        public virtual Guid? BaseMenuItemId
        {
            get { return m_BaseMenuItemId; }
            set { SetOriginal(); m_BaseMenuItemId = value; }
        }
        /// <summary>
        /// Type is stored as a plain int, and nothing in this class limits which values it may
        /// take.
        /// </summary>
        [Column("Type")]
        public virtual int Type
        {
            get { return m_Type; }
            set { SetOriginal(); m_Type = value; }
        }
        [Column("Image")]
        public virtual string Image
        {
            get { return m_Image; }
            set { SetOriginal(); m_Image = value; }
        }
        [Column("DesignDescription")]
        public virtual string DesignDescription
        {
            get { return m_DesignDescription; }
            set { SetOriginal(); m_DesignDescription = value; }
        }
        // Methods
        public override MenuItem Clone()
        {
            MenuItem dataObject;
            // base.Clone supplies the new instance; the fields below are then set directly, so
            // this method makes no SetOriginal call on the copy.
            dataObject = base.Clone();
            dataObject.m_MenuItemID = m_MenuItemID;
            dataObject.m_MenuItemDesc = m_MenuItemDesc;
            dataObject.m_BaseMenuItemId = m_BaseMenuItemId;
            dataObject.m_Type = m_Type;
            dataObject.m_Image = m_Image;
            dataObject.m_DesignDescription = m_DesignDescription;
            return dataObject;
        }
    }
}

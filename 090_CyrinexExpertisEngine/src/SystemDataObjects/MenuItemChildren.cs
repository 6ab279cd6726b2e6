/*
 * Maps one row of table xMenuItemChildren, which links a MenuItemID to a ChildMenuItemID under a
 * MainMenuItemID, with Order and Hide as the only non-key columns. Setters call SetOriginal before
 * storing, and Clone copies all five fields onto the base.Clone result.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
    [Serializable()]
    [Table("xMenuItemChildren")]
    public class MenuItemChildren : DataObjectBase<MenuItemChildren>
    {
        protected Guid m_MenuItemID;
        protected Guid m_ChildMenuItemID;
        protected Guid m_MainMenuItemID;
        protected int m_Order;
        protected bool m_Hide;
        /// <summary>
        /// The key has three parts, so the same MenuItemID and ChildMenuItemID pair can appear in
        /// more than one row as long as MainMenuItemID differs.
        /// </summary>
        [Column("MenuItemID", IsPrimaryKey = true)]
        public virtual Guid MenuItemID
        {
            get { return m_MenuItemID; }
            set { SetOriginal(); m_MenuItemID = value; }
        }
        [Column("ChildMenuItemID", IsPrimaryKey = true)]
        public virtual Guid ChildMenuItemID
        {
            get { return m_ChildMenuItemID; }
            set { SetOriginal(); m_ChildMenuItemID = value; }
        }
        [Column("MainMenuItemID", IsPrimaryKey = true)]
        public virtual Guid MainMenuItemID
        {
            get { return m_MainMenuItemID; }
            set { SetOriginal(); m_MainMenuItemID = value; }
        }
        /// <summary>
        /// Order is not part of the key, so two links can share the same Order value; nothing here
        /// keeps it unique.
        /// </summary>
        [Column("Order")]
        public virtual int Order
        {
            get { return m_Order; }
            set { SetOriginal(); m_Order = value; }
        }
        [Column("Hide")]
        public virtual bool Hide
        {
            get { return m_Hide; }
            set { SetOriginal(); m_Hide = value; }
        }
        // Methods
        public override MenuItemChildren Clone()
        {
            MenuItemChildren dataObject;
            dataObject = base.Clone();
            dataObject.m_MenuItemID = m_MenuItemID;
            dataObject.m_ChildMenuItemID = m_ChildMenuItemID;
            dataObject.m_MainMenuItemID = m_MainMenuItemID;
            dataObject.m_Order = m_Order;
            dataObject.m_Hide = m_Hide;
            return dataObject;
        }
    }
}

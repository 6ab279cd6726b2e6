/*
 * Maps one row of table xMenuItemProgram, keyed on MenuItemID, MainMenuItemID, ProgramID and
 * Order, with Hide as the one non-key column. Besides setters that call SetOriginal and a Clone
 * that copies every field, it can be built straight from an ADO.NET DataRow whose columns are read
 * by name.
 */
using System;
using System.Data;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
    [Serializable()]
    [Table("xMenuItemProgram")]
    public class MenuItemProgram : DataObjectBase<MenuItemProgram>
    {
        protected Guid m_MenuItemID;
        protected Guid m_MainMenuItemID;
        protected Guid m_ProgramID;
        protected int m_Order;
        protected bool m_Hide;
        [Column("MenuItemID", IsPrimaryKey = true)]
        public virtual Guid MenuItemID
        {
            get { return m_MenuItemID; }
            set { SetOriginal(); m_MenuItemID = value; }
        }
        [Column("MainMenuItemID", IsPrimaryKey = true)]
        public virtual Guid MainMenuItemID
        {
            get { return m_MainMenuItemID; }
            set { SetOriginal(); m_MainMenuItemID = value; }
        }
        [Column("ProgramID", IsPrimaryKey = true)]
        public virtual Guid ProgramID
        {
            get { return m_ProgramID; }
            set { SetOriginal(); m_ProgramID = value; }
        }
        /// <summary>
        /// Order belongs to the key here, so the same program can sit under one menu item at
        /// several Order values, and changing Order changes the row's key.
        /// </summary>
        [Column("Order", IsPrimaryKey = true)]
        public virtual int Order
        {
            get { return m_Order; }
            set { SetOriginal(); m_Order = value; }
        }
        [Column("Hide", IsPrimaryKey = false)]
        public virtual bool Hide
        {
            get { return m_Hide; }
            set { SetOriginal(); m_Hide = value; }
        }
        // Methods
        public override MenuItemProgram Clone()
        {
            MenuItemProgram dataObject;
            dataObject = base.Clone();
            dataObject.m_MenuItemID = m_MenuItemID;
            dataObject.m_MainMenuItemID = m_MainMenuItemID;
            dataObject.m_ProgramID = m_ProgramID;
            dataObject.m_Order = m_Order;
            dataObject.m_Hide = m_Hide;
            return dataObject;
        }

        public MenuItemProgram(DataRow dataRow)
            : this()
        {
            // Each value goes through its setter, so SetOriginal runs once per column. The direct
            // casts throw if a column is missing, holds DBNull or has another type.
            ProgramID = (Guid)dataRow["ProgramID"];
            Order = (int)dataRow["Order"];
            MainMenuItemID = (Guid)dataRow["MainMenuItemID"];
            MenuItemID = (Guid)dataRow["MenuItemID"];
            Hide = (bool)dataRow["Hide"];
        }

        /// <summary>
        /// Declaring the DataRow constructor removes the implicit parameterless one, so it is
        /// written out to keep new MenuItemProgram() available; the DataRow constructor also chains
        /// to it.
        /// </summary>
        public MenuItemProgram()
        {
        }
    }
}

/*
 * Maps one row of table xMenuItemTraslation, keyed on MenuItemID and LanguageID, with a single
 * Traslation string column. Setters call SetOriginal before storing, and Clone copies the three
 * fields onto the base.Clone result.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
    [Serializable()]
    [Table("xMenuItemTraslation")]
    public class MenuItemTraslation : DataObjectBase<MenuItemTraslation>
    {
        protected Guid m_MenuItemID;
        protected Guid m_LanguageID;
        protected string m_Traslation;
        [Column("MenuItemID", IsPrimaryKey = true)]
        public virtual Guid MenuItemID
        {
            get { return m_MenuItemID; }
            set { SetOriginal(); m_MenuItemID = value; }
        }
        /// <summary>
        /// With LanguageID in the key, one MenuItemID can hold one Traslation for each LanguageID.
        /// </summary>
        [Column("LanguageID", IsPrimaryKey = true)]
        public virtual Guid LanguageID
        {
            get { return m_LanguageID; }
            set { SetOriginal(); m_LanguageID = value; }
        }
        [Column("Traslation")]
        public virtual string Traslation
        {
            get { return m_Traslation; }
            set { SetOriginal(); m_Traslation = value; }
        }
        // Methods
        public override MenuItemTraslation Clone()
        {
            MenuItemTraslation dataObject;
            dataObject = base.Clone();
            dataObject.m_MenuItemID = m_MenuItemID;
            dataObject.m_LanguageID = m_LanguageID;
            dataObject.m_Traslation = m_Traslation;
            return dataObject;
        }
    }
}

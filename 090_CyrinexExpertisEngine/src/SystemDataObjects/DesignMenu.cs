/*
 * DesignMenu copies one DataRow of menu design data into typed auto-properties in its constructor
 * and keeps no reference to the row afterwards.
 */
using System;
using System.Data;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
    [Serializable()]
    public class DesignMenu
    {
        public DesignMenu(DataRow dataRow)
        {
            // The id, menuid, menudesc, depth and type columns are cast directly, so DBNull or a
            // value of another type there throws InvalidCastException; order, parent, image,
            // mainid and parentid map DBNull to null.
            this.Id = (int)dataRow["id"];
            this.MenuId = (Guid)dataRow["menuid"];
            this.MenuDesc = (string)dataRow["menudesc"];
            this.Order = dataRow["order"] != DBNull.Value ? (int?)dataRow["order"] : null;
            this.Parent = dataRow["parent"] != DBNull.Value ? (int?)dataRow["parent"] : null;
            this.Depth = (int)dataRow["depth"];
            this.Image = dataRow["image"] == DBNull.Value ? null : (string)dataRow["image"];
            this.Type = (MenuItemTypes)dataRow["type"];
            // A column name missing from the row makes the DataRow indexer throw ArgumentException
            // before any cast runs.
            this.MainId = dataRow["mainid"] != DBNull.Value ? (Guid?)dataRow["mainid"] : null;
            this.ParentId = dataRow["parentid"] != DBNull.Value ? (Guid?)dataRow["parentid"] : null;
        }

        public int Id { get; set; }
        public Guid MenuId { get; set; }
        public string MenuDesc { get; set; }
        public int? Order { get; set; }
        public int? Parent { get; set; }
        public int Depth { get; set; }
        public string Image { get; set; }
        public MenuItemTypes Type { get; set; }
        public Guid? MainId { get; set; }
        public Guid? ParentId { get; set; }
    }
} // namespace Cyrinex.Expertis.Engine.SystemDataObjects

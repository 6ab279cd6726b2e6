/*
 * Model over an EntityAccessLogView row, used to list entity access entries. Its properties pass
 * straight through to Data with no change notification and no null checks, so Data must be set
 * before use. AccessDisplay turns the Access number into the translated name of an
 * EntityAccessMode entry.
 */
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using System;

namespace Manager.UIModels
{
    public class EntityAccessLogViewUIModel : UIModelBase<EntityAccessLogView>
    {
        public override string Name
        {
            get { return Data.Entity; }
        }

        public EntityAccessLogViewUIModel(EntityAccessLogView data)
            : base(data)
        {
        }

        public string AccessDisplay
        {
            get 
            {
                EnumUIModel enumUIModel = EnumerateHelper.GetEnum<EntityAccessMode>(Access);
                // When the enum lookup returns null, the display is an empty string rather than
                // null.
                return enumUIModel == null ? string.Empty : enumUIModel.TranslatedName; 
            }
        }

        public string Entity
        {
            get { return Data.Entity; }
            set { Data.Entity = value; }
        }

        public int Access
        {
            get { return Data.Access; }
            // These setters change only the wrapped row. Because no notification is raised, bound
            // views show the new value only when they read it again.
            set { Data.Access = value; }
        }

        public string User
        {
            get { return Data.User; }
            set { Data.User = value; }
        }

        public string Machine
        {
            get { return Data.Machine; }
            set { Data.Machine = value; }
        }

        public DateTime DateTime
        {
            get { return Data.DateTime; }
            set { Data.DateTime = value; }
        }

        public string Database
        {
            get {return Data.Database; }
            set { Data.Database = value; }
        }

        public string Program
        {
            get { return Data.Program; }
            set { Data.Program = value; }
        }

        public string RegistryAccessed
        {
            get { return Data.RegistryAccessed; }
            set { Data.RegistryAccessed = value; }
        }

        public int Status
        {
            get { return Data.Status; }
            set { Data.Status = value; }
        }
    }
}

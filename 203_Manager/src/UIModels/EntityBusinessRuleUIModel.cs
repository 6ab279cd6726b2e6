/*
 * Wraps an EntityBusinessRule for the UI. Each setter writes through to Data and calls
 * NotifyDataChanged, but only when the value actually differs. Name comes from Field, and the rule
 * counts as valid once Field is non-empty.
 */
using Cyrinex.Expertis.Engine.SystemDataObjects;
using System.Linq.Expressions;
using Manager.Models;
using System;

namespace Manager.UIModels
{
    public class EntityBusinessRuleUIModel : UIModelBase<EntityBusinessRule>
    {
        public EntityBusinessRuleUIModel(EntityBusinessRule data)
            : base(data)
        {
        }

        public EntityBusinessRuleUIModel()
        {
        }

        public Guid EntityID
        {
            get { return Data.EntityID; }
            set
            {
                // The early return skips both the write and the notification when the value is
                // unchanged, so rebinding the same value does not report a change.
                if (Data.EntityID == value) return;
                Data.EntityID = value;
                NotifyDataChanged(() => EntityID);
            }
        }

        public string Field
        {
            get { return Data.Field; }
            set
            {
                if (Data.Field == value) return;
                Data.Field = value;
                NotifyDataChanged(() => Field);
            }
        }

        public string ClassFullName
        {
            get { return Data.ClassFullName; }
            set
            {
                if (value == Data.ClassFullName) return;
                Data.ClassFullName = value;
                NotifyDataChanged(() => ClassFullName);
            }
        }

        public string AssemblyName
        {
            get { return Data.AssemblyName; }
            set
            {
                if (value == Data.AssemblyName) return;
                Data.AssemblyName = value;
                NotifyDataChanged(() => AssemblyName);
            }
        }

        public string MethodName
        {
            get { return Data.MethodName; }
            set
            {
                if (value == Data.MethodName) return;
                Data.MethodName = value;
                NotifyDataChanged(() => MethodName);
            }
        }

        public override string Name
        {
            // Only Name checks Data for null. The other getters read Data directly, so they need a
            // wrapped object.
            get { return Data == null ? null : Data.Field; }
        }

        public override bool IsValid
        {
            // Only Field is checked. For example, Field "" or null gives false, while empty class,
            // assembly or method names still count as valid.
            get { return !string.IsNullOrEmpty(this.Field); }
        }
    }
}

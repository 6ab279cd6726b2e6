/*
 * Wraps a ProcessData in which the assembly, class and method each have an original value and an
 * override value. If any override is non-empty, IsOverriden is true, and AssemblyName and
 * ClassFullName then read and write the override fields; otherwise they use the originals.
 * OriginalAssemblyName and OriginalClassFullName always touch the original fields. Changing the
 * assembly clears the class, and ClassNameShort and AssemblyNameDisplay derive short display forms
 * from these values.
 */
using Cyrinex.Expertis.Engine.DataObjects;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using System;
using System.Linq.Expressions;
using Manager.UIModels;

namespace Manager.UIModels
{
    public class ProcessUIModel : UIModelBase<ProcessData>
    {
        public ProcessUIModel(ProcessData data)
            : base(data)
        {
        }

        public ProcessUIModel()
        {
        }

        public string AssemblyName
        {
            get
            {
                // Reads the effective value: the override slot when IsOverriden is true, even if
                // that slot itself is empty.
                return this.IsOverriden ? this.Data.OverrideAssemblyName : this.Data.AssemblyName;
            }
            set
            {
                // Compares against the effective value, not the stored original.
                if (this.AssemblyName == value) return;

                if (this.IsOverriden)
                    this.Data.OverrideAssemblyName = value;
                else
                    this.Data.AssemblyName = value;

                // Goes through the ClassFullName setter, so the slot it clears follows IsOverriden
                // after the assembly write. For example, if only OverrideAssemblyName was set and
                // it is now set to null, IsOverriden turns false and the original ClassFullName is
                // cleared.
                this.ClassFullName = null;

                NotifyDataChanged(() => AssemblyName);
                // AssemblyNameDisplay is derived, so it is raised with OnPropertyChanged instead
                // of NotifyDataChanged.
                OnPropertyChanged(() => AssemblyNameDisplay);
            }
        }

        public string ClassFullName
        {
            get
            {
                return this.IsOverriden ? this.Data.OverrideClassFullName : this.Data.ClassFullName;
            }

            set
            {
                if (this.ClassFullName == value) return;

                if (this.IsOverriden)
                    this.Data.OverrideClassFullName = value;
                else
                    this.Data.ClassFullName = value;

                NotifyDataChanged(() => ClassFullName);
                OnPropertyChanged(() => ClassNameShort);
            }
        }

        public bool IsOverriden
        {
            get
            {
                // Any one of the three overrides is enough. For example, only OverrideMethodName
                // set makes AssemblyName and ClassFullName read their override fields as well.
                return !string.IsNullOrEmpty(this.Data.OverrideClassFullName) ||
                    !string.IsNullOrEmpty(this.Data.OverrideAssemblyName) ||
                    !string.IsNullOrEmpty(this.Data.OverrideMethodName);
            }
        }

        public string ProcessID
        {
            get { return Data.ProcessID; }
            set
            {
                if (Data.ProcessID == value) return;
                Data.ProcessID = value;
                NotifyDataChanged(() => ProcessID);
            }
        }

        public string ClassNameShort
        {
            get
            {
                if (string.IsNullOrEmpty(this.ClassFullName))
                    return null;
                
                // For example, "Company.Module.Worker" gives "Worker"; a name with no dots is
                // returned whole.
                string[] words = this.ClassFullName.Split('.');
                return words[words.Length - 1];
            }
        }

        public string AssemblyNameDisplay
        {
            get
            {
                // Keeps the text before the first comma, for example "Lib, Culture=neutral" gives
                // "Lib".
                if (!string.IsNullOrEmpty(this.AssemblyName))
                    return this.AssemblyName.Split(',')[0];

                return null;
            }
        }

        public bool Disabled
        {
            get { return Data.Disabled; }
            set
            {
                if (Data.Disabled == value) return;
                Data.Disabled = value;
                NotifyDataChanged(() => Disabled);
            }
        }

        public bool IsNew
        {
            get { return Data.State == DataObjectState.New; }
        }

        public string OriginalClassFullName
        {
            get
            {
                return this.Data.ClassFullName;
            }

            set
            {
                // Bypasses IsOverriden. Only this property is notified, even though ClassFullName
                // shows the same value when nothing is overridden.
                if (this.OriginalClassFullName == value) return;
                this.Data.ClassFullName = value;

                NotifyDataChanged(() => OriginalClassFullName);
            }
        }

        public string OriginalAssemblyName
        {
            get
            {
                return this.Data.AssemblyName;
            }

            set
            {
                // Writes the original field whatever the override state, and notifies only
                // OriginalAssemblyName.
                if (this.OriginalAssemblyName == value) return;
                Data.AssemblyName = value;

                NotifyDataChanged(() => OriginalAssemblyName);
            }
        }
    }
}

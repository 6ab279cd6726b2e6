/*
 * Extends ProcessUIModel with the task's method name, using the same override rule as the assembly
 * and class, and with before and after task names that pass straight through. Name is the process
 * id.
 */
using Cyrinex.Expertis.Engine.DataObjects;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using System.Linq.Expressions;
using Manager.UIModels;

namespace Manager.UIModels
{
    public class TaskUIModel : ProcessUIModel
    {
        public TaskUIModel(ProcessData data)
            : base(data)
        {
        }


        public TaskUIModel()
        {
        }

        /// <summary>
        /// Obtiene o establece el método original de la tarea sin tener en cuenta si este ha sido sobreescrito
        /// </summary>
        public string OriginalMethodName
        {
            get
            {
                return this.Data.MethodName;
            }

            set
            {
                if (this.OriginalMethodName == value) return;
                Data.MethodName = value;

                NotifyDataChanged(() => OriginalMethodName);
            }
        }

        /// <summary>
        /// Obtiene o establece el método de la tarea actual teniendo en cuenta si este ha sido sobreescrito
        /// </summary>
        public string MethodName
        {
            get
            {
                // IsOverriden also looks at the class and assembly overrides, so a set
                // OverrideClassFullName alone makes this read and write OverrideMethodName.
                return this.IsOverriden ? this.Data.OverrideMethodName : this.Data.MethodName;
            }

            set
            {
                if (this.MethodName == value) return;

                if (this.IsOverriden)
                    this.Data.OverrideMethodName = value;
                else
                    this.Data.MethodName = value;

                // Unlike AssemblyName, changing the method clears nothing else.
                NotifyDataChanged(() => MethodName);
            }
        }

        public string BeforeTask
        {
            get { return Data.BeforeTask; }
            set
            {
                if (Data.BeforeTask == value) return;
                Data.BeforeTask = value;
                NotifyDataChanged(() => BeforeTask);
            }
        }

        public string AfterTask
        {
            get { return Data.AfterTask; }
            set
            {
                if (Data.AfterTask == value) return;
                Data.AfterTask = value;
                NotifyDataChanged(() => AfterTask);
            }
        }

        public override string Name
        {
            // Shows the process id rather than the class or method.
            get { return Data == null ? null : Data.ProcessID; }
        }
    }
}

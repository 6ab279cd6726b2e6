using System;

namespace Manager
{
    /// <summary>
    /// Marks a property of a UI model as one of its columns: FilterMachine searches the ones that
    /// are searchable; ModelProperties shows DisplayName (else the localised property name), or the
    /// name of the column it is associated to.
    /// </summary>
    [AttributeUsage(AttributeTargets.Property, AllowMultiple = false, Inherited = true)]
    public class ModelColumnAttribute : Attribute
    {
        public bool IsSearchable { get; set; }

        public string DisplayName { get; set; }

        public string AssociatedTo { get; set; }
    }
}

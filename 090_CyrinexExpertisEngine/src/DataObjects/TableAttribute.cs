using System;

namespace Cyrinex.Expertis.Engine.DataObjects
{
    /// <summary>
    /// Names the table a data object class is read from and saved to. Without it the class name is used.
    /// </summary>
    [AttributeUsage(AttributeTargets.Class, AllowMultiple = false, Inherited = true)]
    public sealed class TableAttribute : Attribute
    {
        public TableAttribute(string tableName)
        {
            this.TableName = tableName;
        }

        public string TableName { get; private set; }
    }
}

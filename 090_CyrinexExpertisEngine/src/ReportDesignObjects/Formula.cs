/*
 * Holds a formula's name, set once by an assembly-internal constructor, together with its freely
 * editable text, and can be serialized.
 */
namespace Cyrinex.Expertis.Engine.ReportDesignObjects
{
    using System;

    [Serializable()]
    public sealed class Formula
    {
        // Constructors
        internal Formula(string name)
        {
            this.Name = name;
        }

        // Properties
        public string Name
        {
            get;
            private set;
        }
        public string Text { get; set; }
    }
}

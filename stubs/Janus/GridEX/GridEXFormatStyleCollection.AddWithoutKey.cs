// Stands in for the Janus GridEX format styles' parameterless Add
// (Janus.Windows.GridEX.GridEXFormatStyleCollection.Add()): a new style without a key, added and
// given back (005's BdgVariable gives each value row's colour cell a style of its own).
namespace Janus.Windows.GridEX
{
    public partial class GridEXFormatStyleCollection
    {
        /// <summary>Adds a new style without a key and returns it.</summary>
        public GridEXFormatStyle Add() { return Add(new GridEXFormatStyle()); }
    }
}

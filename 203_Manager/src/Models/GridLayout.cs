using System.Collections.Generic;

namespace Manager.Models
{
    /// <summary>
    /// A grid's saved layout (xManagerLayout.Layout) as the layout designer edits it: the XML that
    /// the Shell's grids write (095 GridLayout), read with XmlSerializer into plain values, so the
    /// enumerations of the grid stay as the names the XML holds.
    /// </summary>
    public class GridLayout
    {
        public GridLayout()
        {
            Columns = new List<ColumnLayout>();
        }

        public string Name { get; set; }

        public bool GroupByBoxVisible { get; set; }

        public string GroupTotals { get; set; }

        public string GroupMode { get; set; }

        public string TotalRow { get; set; }

        public string FrozenColumns { get; set; }

        public List<ColumnLayout> Columns { get; set; }
    }
}

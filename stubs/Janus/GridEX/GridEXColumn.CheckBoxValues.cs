// Stands in for the Janus GridEX column's checkbox values (Janus.Windows.GridEX.GridEXColumn):
// the cell values a checkbox column shows as unchecked and checked (0 and 1 where a column keeps
// its flag as a number); the grid hands them to its checkbox column (GridEX.cs).
namespace Janus.Windows.GridEX
{
    public partial class GridEXColumn
    {
        object checkBoxFalseValue, checkBoxTrueValue;

        /// <summary>The cell value shown as unchecked; null: false.</summary>
        public object CheckBoxFalseValue { get { return checkBoxFalseValue; } set { checkBoxFalseValue = value; Changed(true); } }

        /// <summary>The cell value shown as checked; null: true.</summary>
        public object CheckBoxTrueValue { get { return checkBoxTrueValue; } set { checkBoxTrueValue = value; Changed(true); } }
    }
}

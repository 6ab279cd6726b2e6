// Stands in for the Janus GridEX column's selectable cells (Janus.Windows.GridEX.GridEXColumn.SelectableCells):
// which rows' cells of the column the user may select; the operation control (005 BdgCtrlOperacion)
// lets all rows' cells of its origin item and deposit be selected (AllRows, the grid's default and only
// kind here: the grid lets every cell be selected).
namespace Janus.Windows.GridEX
{
    public partial class GridEXColumn
    {
        SelectableCells selectableCells = SelectableCells.AllRows;

        /// <summary>Which rows' cells of the column can be selected.</summary>
        public SelectableCells SelectableCells { get { return selectableCells; } set { selectableCells = value; } }
    }
}

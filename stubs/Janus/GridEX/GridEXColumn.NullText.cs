// Stands in for the Janus GridEX column's null text (Janus.Windows.GridEX.GridEXColumn.NullText):
// the text a cell without a value shows (116 AnalisisFinca: "Sin definir" for a variable without a
// unit, "?" for a year without harvest); the grid shows it in such cells (GridEX.cs).
namespace Janus.Windows.GridEX
{
    public partial class GridEXColumn
    {
        string nullText;

        /// <summary>The text shown in a cell whose value is null or DBNull; null: nothing.</summary>
        public string NullText { get { return nullText; } set { nullText = value; Changed(true); } }
    }
}

// Part of the stand-in for Excel's Worksheet: selecting a sheet makes it its workbook's active one
// (116 AnalisisFinca selects the sheet it filled before handing the workbook to the user).
namespace Excel
{
    public partial class Worksheet
    {
        /// <summary>Makes this sheet its workbook's active sheet.</summary>
        public void Select()
        {
            Parent.ActiveSheet = this;
        }
    }

    public partial class Workbook
    {
        /// <summary>The sheet last selected; Nothing until one is.</summary>
        public Worksheet ActiveSheet { get; internal set; }
    }
}

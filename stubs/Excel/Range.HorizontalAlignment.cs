// Part of the stand-in for Excel's Range: the cells' horizontal alignment (an XlHAlign value, e.g.
// -4108 centred), kept for the range's cells as set.
using System.Collections.Generic;

namespace Excel
{
    public partial class Range
    {
        /// <summary>Get: the top-left cell's alignment (null: General). Set: every cell of the block's.</summary>
        public object HorizontalAlignment
        {
            get { object a; return hoja.Alineaciones.TryGetValue(Worksheet.Clave(Row, Column), out a) ? a : null; }
            set
            {
                for (int f = 0; f < Filas; f++)
                    for (int c = 0; c < Columnas; c++)
                        hoja.Alineaciones[Worksheet.Clave(Row + f, Column + c)] = value;
            }
        }
    }

    public partial class Worksheet
    {
        internal readonly Dictionary<long, object> Alineaciones = new Dictionary<long, object>();
    }
}

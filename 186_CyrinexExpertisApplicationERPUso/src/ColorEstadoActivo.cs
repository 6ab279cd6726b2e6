/*
 * Adds one format style to the grid for each row returned by MntoEstadoActivo.Filter(), keyed by
 * the row's IDEstadoActivo and coloured from its stored Win32 colour value.
 */
using System;
using System.Windows.Forms;
using System.Data;
using Janus.Windows.GridEX;
using Janus.Windows.GridEX.EditControls;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.UI;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Business;
using Cyrinex.Expertis.Business.Mnto;


namespace Cyrinex.Expertis.Application.ERP.UsoMaquinaria
{
    static class ColorEstadoActivo
    {
        public static void CrearEstilosEstadosActivo(ref Grid grx)
        {
            DataTable dt;
            MntoEstadoActivo MntEA = new MntoEstadoActivo();
            dt = MntEA.Filter();

            // No styles are added when Filter returns null or an empty table.
            if (!(dt == null) && dt.Rows.Count > 0)
            {
                foreach (DataRow r in dt.Rows)
                {
                    GridEXFormatStyle f;
                    f = new GridEXFormatStyle();
                    // For example, an IDEstadoActivo of 3 gives the key "FMT3".
                    f.Key = "FMT" + r["IDEstadoActivo"];

                    // Appending an empty string makes a null or empty Color read as length zero,
                    // so such rows get white instead of reaching Convert.ToInt32.
                    if ((r["Color"] + "").Length > 0)
                        f.BackColor = System.Drawing.ColorTranslator.FromWin32(Convert.ToInt32(r["Color"]));
                    else
                        f.BackColor = System.Drawing.Color.White;
                    grx.FormatStyles.Add(f);
                }
            }
            MntEA = null;
        }
    }
}

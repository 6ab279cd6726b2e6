/*
 * Reads and saves links between program items and helps. GetProgramItemHelp lists one item's links
 * from xViewProgramItemHelp, sorted by Orden. ActualizarDatos splits an edited table by row state:
 * added rows become ProgramItemHelp objects saved one by one, modified rows go to both xHelp and
 * xProgramItemHelp, and deleted rows go to xProgramItemHelp only. This routing relies on
 * General.SetData choosing the target table by TableName.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Data;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.DAL;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using System.Data.SqlClient;

namespace Cyrinex.Expertis.Business.Help
{
    [Microsoft.VisualBasic.CompilerServices.OptionTextAttribute()]
    [Transactional()]
    public class xProgramItemHelp : System.ContextBoundObject
    {

        public xProgramItemHelp() {
        }

        public DataTable GetProgramItemHelp(Guid IDProgramItem) {
            return new DataEngine().Filter("xViewProgramItemHelp", new GuidFilterItem("IDProgramItem", IDProgramItem), null, "Orden ASC", false, true);
        }

        public void ActualizarDatos(DataTable data)
        {
            if (data != null && data.Rows.Count > 0 && Microsoft.VisualBasic.Information.IsNothing(data) == false && data.Rows.Count > 0)
            {
                DataTable data1;

                data1 = data.GetChanges(DataRowState.Added);
                if (data1 != null && data1.Rows.Count > 0)
                {
                    this.ADDProgramItemHelp(data1);
                }

                // Each writer below gets its own copy because each renames the table before
                // SetData, so the xHelp and xProgramItemHelp saves never share one DataTable.
                data1 = data.Copy().GetChanges(DataRowState.Modified);
                if (data1 != null && data1.Rows.Count > 0)
                {
                    this.Update_xHelp(data1.Copy());
                    this.Update_xProgramItemHelp(data1.Copy());
                }

                // Deleted rows remove only the links; the help records in xHelp are left in place.
                data1 = data.Copy().GetChanges(DataRowState.Deleted);
                if (data1 != null && data1.Rows.Count > 0)
                {
                    this.Update_xProgramItemHelp(data1.Copy());
                }
            }
        }
        private void Update_xHelp(DataTable data) {
            data.TableName = "xHelp";
            General.SetData(data);
        }
        private void Update_xProgramItemHelp(DataTable data) {
            data.TableName = "xProgramItemHelp";
            General.SetData(data);
        }
        /// <summary>
        /// Orden and Type go through Global.Nz with 0 as the fallback, and each row is saved by its
        /// own SetData call.
        /// </summary>
        public void ADDProgramItemHelp(DataTable data) {
            ProgramItemHelp oProgramItemHelp;
            if (data != null && data.Rows.Count > 0) {
                foreach (DataRow dr in data.Rows) {
                    oProgramItemHelp = this.ADDProgramItemHelp((Guid)dr["IDProgramItem"], (Guid)dr["IDHelp"], Microsoft.VisualBasic.CompilerServices.Conversions.ToInteger(Global.Nz(dr["Orden"], 0)), Microsoft.VisualBasic.CompilerServices.Conversions.ToInteger(Global.Nz(dr["Type"], 0)));
                    General.SetData(new List<Cyrinex.Expertis.Engine.DataObjects.IDataObject> { oProgramItemHelp });
                }
            }
        }
        /// <summary>
        /// Only builds the link object; saving is left to the caller, as both xHelp.AddHelp and the
        /// table overload above do.
        /// </summary>
        public ProgramItemHelp ADDProgramItemHelp(Guid IDProgramItem, Guid IDHelp, int Orden, int Type) {
            ProgramItemHelp oxProgramItemHelp = new ProgramItemHelp();
            oxProgramItemHelp.IDProgramItem = IDProgramItem;
            oxProgramItemHelp.IDHelp = IDHelp;
            oxProgramItemHelp.Orden = Orden;
            oxProgramItemHelp.Type = Type;
            return oxProgramItemHelp;
        }
    }
}

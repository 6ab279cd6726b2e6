using System;
using System.Collections;
using System.Collections.Generic;
using System.Data;

namespace Cyrinex.Expertis.Engine.BE
{
    /// <summary>
    /// Lo que el cliente necesita de un programa al abrirlo (ApplicationService.GetProgramDescriptor):
    /// sus informes, diseños globales de rejilla, acciones y diseños de mantenimiento.
    /// </summary>
    [Serializable]
    public class ProgramDescriptor
    {
        /// <param name="userReports">Informes del programa que el usuario puede lanzar</param>
        /// <param name="reportPath">Carpeta de los informes</param>
        /// <param name="globalLayouts">Diseños globales de las rejillas del programa</param>
        /// <param name="actions">Acciones del programa</param>
        /// <param name="managerLayouts">Diseños de mantenimiento por rejilla (Grid, IDLayout, Traduccion)</param>
        public ProgramDescriptor(DataTable userReports, string reportPath, SystemDataObjects.GlobalLayout[] globalLayouts, DataTable actions, DataTable managerLayouts)
        {
            List<ReportInfo> reports = new List<ReportInfo>();
            if (userReports != null)
            {
                foreach (DataRow row in userReports.Rows)
                {
                    reports.Add(new ReportInfo(row, reportPath));
                }
            }
            Reports = reports.ToArray();

            GlobalLayouts = new GlobalLayoutsDescriptor(globalLayouts);

            List<ActionInfo> actionList = new List<ActionInfo>();
            if (actions != null)
            {
                foreach (DataRow row in actions.Rows)
                {
                    actionList.Add(new ActionInfo(row));
                }
            }
            Actions = actionList.ToArray();

            // Rejilla -> (IDLayout -> ManagerLayoutInfo)
            ManagerLayouts = new Hashtable();
            if (managerLayouts != null)
            {
                foreach (DataRow row in managerLayouts.Rows)
                {
                    string grid = (string)row["Grid"];
                    Hashtable gridLayouts = (Hashtable)ManagerLayouts[grid];
                    if (gridLayouts == null)
                    {
                        gridLayouts = new Hashtable();
                        ManagerLayouts[grid] = gridLayouts;
                    }
                    ManagerLayoutInfo info = new ManagerLayoutInfo();
                    info.IdLayout = (Guid)row["IDLayout"];
                    info.Traduccion = row.IsNull("Traduccion") ? null : (string)row["Traduccion"];
                    gridLayouts[info.IdLayout] = info;
                }
            }
        }

        public Guid ProgramID { get; set; }
        public ReportInfo[] Reports { get; private set; }
        public GlobalLayoutsDescriptor GlobalLayouts { get; set; }
        public ActionInfo[] Actions { get; private set; }
        public Hashtable ManagerLayouts { get; private set; }
    }
}

#region Usings
using System;
using CrystalDecisions.CrystalReports.Engine;
using CrystalDecisions.Shared;
using Microsoft.VisualBasic;
#endregion

namespace Cyrinex.Expertis.Engine
{
        #region Enum ReportProviderType
		/// <summary>
		/// Enum para tipificar el tipo de proveedor del informe
		/// </summary>
        public enum ReportProviderType
        {
            /// <summary>
            /// UnKnown = 0 is the default value when nothing has been set.
            /// </summary>
            UnKnown = 0,
            SqlServer = 1,
            Oracle =2,
            /// <summary>
            /// The report's own formula syntax (the purchase offers query's prints): booleans as
            /// True/False, as for SQL Server.
            /// </summary>
            Crystal = SqlServer
		}
		#endregion

}

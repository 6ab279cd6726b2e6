/*
 * Turns a ReportData description into a loaded Crystal Reports ReportDocument. GetReportDocument
 * validates recordset reports, loads the report file while holding the "SessionInformation"
 * call-context slot aside, then Merge copies formulas, parameters, sort fields, the record
 * selection formula and subreport settings onto the document, and DataBinding attaches either
 * database logon details or in-memory DataSets to the main report and every subreport. If merging
 * or binding fails, the document is closed and disposed before the exception propagates; on
 * success the caller owns it. The constructor flag adds a final pass requiring every parameter to
 * have a value.
 */
using System;
using System.Data;
using System.Windows.Forms;
using System.IO;
using Microsoft.VisualBasic;
using System.Data.Common;
using Cyrinex.Expertis.Engine.ReportDesignObjects;
using CrystalDecisions.Shared;
using CrystalDecisions.CrystalReports.Engine;
using System.Linq;

namespace Cyrinex.Expertis.Engine {
    public class ReportManager {
        #region Constructor

        public ReportManager(bool useReportService) {
            m_useReportService = useReportService;
        }
        #endregion

        #region Atributos
        /// <summary>
        /// Name of the formula field that BindingFormulas fills with the quoted database
        /// description when the report leaves its text empty.
        /// </summary>
        private const string cnEnterpriseFormula = "eXp@nterpriseName";
        /// <summary>
        /// When true, Merge ends with CheckParameterFields.
        /// </summary>
        private bool m_useReportService;
        /// <summary>
        /// Pairs separated by ';', each written as name@value; GetNameValuesFromTemplate splits
        /// them and SetConnection applies the result to every table's connection attributes.
        /// </summary>
        private string _attributesTemplate = "Database DLL@crdb_odbc.dll;QE_DatabaseType@ODBC (RDO);QE_SQLDB@True;SSO Enabled@False";
        /// <summary>
        /// Same name@value format, holding one pair that replaces each table's logon properties in
        /// SetConnection.
        /// </summary>
        private string _logonPropertiesTemplate = "Connection String@Driver={SQL Server}";
        #endregion

        #region método abstracto de carga y conexión con origen de datos
        /// <summary>
        /// Only recordset reports need a data source with at least one table here; other report
        /// types may arrive with no data source and are then bound through database logon in
        /// DataBinding.
        /// </summary>
        public ReportDocument GetReportDocument(ReportData report) {
            if (report.ReportType == ReportType.Recordset) {
                if (report.DataSource == null)
                    throw new Exception("No es posible conectar el origen de datos con el informe porque el origen de datos no contiene una referencia válida.");
                // The cast holds because the ReportBase.DataSource setter stores only DataSet
                // instances.
                if (((DataSet)report.DataSource).Tables.Count == 0)
                    throw new Exception("El origen de datos esta vacío y no es válido para este tipo de informe.");
            }

            //	Load State Information
            Object objSessionInfo = System.Runtime.Remoting.Messaging.CallContext.GetData("SessionInformation");
            // The slot's value is kept, the slot is freed for the duration of the load, and the
            // finally block writes it back even when loading throws, so code after this call sees
            // the same value; a missing value is written back as null.
            SessionInformation SessionInfo = objSessionInfo as SessionInformation;
            System.Runtime.Remoting.Messaging.CallContext.FreeNamedDataSlot("SessionInformation");

            ReportDocument document;
            try {
                document = LoadReportDocument(report);
            }
            finally {
                System.Runtime.Remoting.Messaging.CallContext.SetData("SessionInformation", SessionInfo);
            }

            // Merge must run before DataBinding, and both work on a document that was loaded
            // successfully, which is why only this block disposes the document on failure.
            try {
                this.Merge(report, document);
                this.DataBinding(report, document);
            }
            catch {
                document.Close();
                document.Dispose();
                throw;
            }

            return document;
        }

        /// <summary>
        /// The file name is checked before the path on disk, so an empty FileName gets its own
        /// message instead of the generic missing-file one.
        /// </summary>
        private ReportDocument LoadReportDocument(ReportData report) {
            string filePath = Global.ConvertPath(report.FilePath);
            if (string.IsNullOrEmpty(report.FileName))
                throw new Exception("Información incompleta. No se ha especificado el nombre del fichero de reporte.");
            if (!File.Exists(filePath))
                throw new Exception("No se ha podido cargar el informe. La ruta " + report.FilePath + " no es válida o el archivo " + report.FileName + " no existe.");
            var document = new ReportDocument();
            document.Load(filePath);
            // The subject becomes the file name without extension, for example Ventas for a path
            // ending in Ventas.rpt.
            document.SummaryInfo.ReportSubject = System.IO.Path.GetFileNameWithoutExtension(filePath);
            return document;
        }

        /// <summary>
        /// Each binding step throws when the report names a formula, parameter, sort field or
        /// subreport the document does not contain, so the first unknown name stops the merge.
        /// </summary>
        private void Merge(ReportData report, ReportDocument document) {
            this.BindingFormulas(report, document);
            this.BindingParameters(report, document);
            this.BindingSortFields(report, document);
            this.BindingRecordSelectionFormula(report, document);
            this.BindingSubreports(report, document);
            
            if (this.m_useReportService)
                CheckParameterFields(document);
        }

        /// <summary>
        /// Walks every parameter field of the document, including subreport ones, and fetches each
        /// again by name, qualified by its subreport name when it has one. A field without a
        /// current value takes its default values; with no defaults it throws, naming the field as
        /// Subreport.Name, for example 'Detalle.Fecha' for a Fecha parameter of subreport Detalle.
        /// </summary>
        private void CheckParameterFields(ReportDocument document) {
            if (document.Database.Tables.Count > 0) {
                string defaultName = document.Database.Tables[0].Name;
            }

            ParameterField param = null;
            foreach (ParameterField pv in document.ParameterFields) {
                if (string.IsNullOrEmpty(pv.ReportName))
                    param = document.ParameterFields[pv.Name];
                else
                    param = document.ParameterFields[pv.Name, pv.ReportName];
                // Subreport parameters whose name starts with "Pm-" are skipped and need no value.
                if (!string.IsNullOrEmpty(param.ReportName) && param.ReportName.Length > 0 && param.Name.StartsWith("Pm-"))
                    continue;
                if (!param.HasCurrentValue) {
                    if (param.DefaultValues.Count > 0)
                        param.CurrentValues = param.DefaultValues;
                    else {
                        string paramFullName = param.Name;
                        if (!string.IsNullOrEmpty(param.ReportName))
                            paramFullName = param.ReportName + "." + paramFullName;
                        throw new Exception("Faltan valores para el parámetro '" + paramFullName + "'.");
                    }
                }
            }
        }

        /// <summary>
        /// The search for the formula named by cnEnterpriseFormula fills it only when its text is
        /// empty; a COMException raised while reading or setting it is ignored and the remaining
        /// formulas are still bound.
        /// </summary>
        private void BindingFormulas(ReportBase report, ReportDocument document) {
            
            FormulaFieldDefinitions formulas = document.DataDefinition.FormulaFields;
            try {
                var formulaName = formulas
                    .OfType<FormulaFieldDefinition>()
                    .FirstOrDefault(fd => fd.FormulaName == cnEnterpriseFormula);
                if (formulaName != null && string.IsNullOrEmpty(formulaName.Text)) {
                    // A main report uses its own description; a subreport uses the description of
                    // its parent report.
                    if (report is ReportData)
                        formulaName.Text = ((ReportData)report).DataBaseDescription.Quoted();
                    else if (report is Subreport)
                        formulaName.Text = ((Subreport)report).ParentReport.DataBaseDescription.Quoted();
                }
            }
            catch (System.Runtime.InteropServices.COMException) { }
            
            FormulaFieldDefinition crFormula = null;
            string cFormula;
            // Each formula text is rewritten into report-formula syntax according to the value
            // type of the document's field with the same name.
            foreach (Formula formula in report.Formulas) {
                crFormula = null;
                cFormula = null;
                
                // An unknown formula name surfaces from the engine as a COMException and is
                // rethrown as IndexOutOfRangeException with the name.
                try { crFormula = document.DataDefinition.FormulaFields[formula.Name]; }
                catch (System.Runtime.InteropServices.COMException) { throw new IndexOutOfRangeException("No se reconoce la fórmula con el nombre '" + formula.Name + "'."); }
                
                switch (crFormula.ValueType) {
                    case FieldValueType.StringField:                        
                        // Single quotes are doubled before quoting, so O'Brien becomes O''Brien
                        // before Quoted is applied.
                        if (Strings.InStr(formula.Text, "'", CompareMethod.Text) != 0)
                            formula.Text = Strings.Replace(formula.Text, "'", "''", 1, -1, CompareMethod.Text);
                        cFormula = formula.Text.Quoted();
                        break;
                    case FieldValueType.NumberField:
                        if (Information.IsNumeric(formula.Text)) {
                            double d = System.Convert.ToDouble(formula.Text);
                            cFormula = "CDbl(" + Conversion.Str(d) + ")";
                        }
                        break;
                    case FieldValueType.DateField:
                        if (Information.IsDate(formula.Text)) {
                            DateTime date = System.Convert.ToDateTime(formula.Text);
                            // Parts are written without padding, so the ninth of a month becomes
                            // ...,9) rather than ...,09).
                            cFormula = "Date(" + date.Year + "," + date.Month + "," + date.Day + ")";
                        }
                        break;
                    case FieldValueType.TimeField:
                        if (Information.IsDate(formula.Text)) {
                            DateTime time = System.Convert.ToDateTime(formula.Text);
                            // 14:05:09 becomes Time(14,5,9).
                            cFormula = "Time(" + time.Hour + "," + time.Minute + "," + time.Second + ")";
                        }
                        break;
                    case FieldValueType.DateTimeField:
                        if (Information.IsDate(formula.Text)) {
                            DateTime datetime = System.Convert.ToDateTime(formula.Text);
                            cFormula = "DateTime(" + datetime.Year + "," + datetime.Month + "," + datetime.Day + "," + datetime.Hour + "," + datetime.Minute + "," + datetime.Second + ")";
                        }
                        break;
                    case FieldValueType.CurrencyField:
                        if (Information.IsNumeric(formula.Text)) {
                            decimal d = System.Convert.ToDecimal(formula.Text);
                            cFormula = "CCur(" + Conversion.Str(d) + ")";
                        }
                        break;
                    // Numeric text goes through Convert.ToInt32, so "1" gives CBool(1); "True" in
                    // any case gives CBool(-1); any other text, including "false", gives CBool(0).
                    case FieldValueType.BooleanField:
                        if (Information.IsNumeric(formula.Text))
                            cFormula = "CBool(" + System.Convert.ToInt32(formula.Text).ToString() + ")";
                        else if (formula.Text.Equals(true.ToString(), StringComparison.InvariantCultureIgnoreCase))
                            cFormula = "CBool(-1)";
                        else
                            cFormula = "CBool(0)";
                        break;
                    // Other value types receive the text unchanged, as a raw formula.
                    default:
                        cFormula = formula.Text;
                        break;
                }
                crFormula.Text = cFormula;
            }
        }

        /// <summary>
        /// Main-report parameters are found by name alone; subreport parameters are found on the
        /// document passed in by name plus subreport name, which is why BindingSubreports passes
        /// the main document here. An unmatched name throws IndexOutOfRangeException.
        /// </summary>
        private void BindingParameters(ReportBase report, ReportDocument document) {
            ParameterField crParam;
            bool add;
            ParameterValues crParamValues;
            ParameterDiscreteValue crParamDiscreteValue = null;
            ParameterRangeValue crParamRangeValue = null;
            foreach (Parameter param in report.Parameters) {
                if (report is ReportData)
                    crParam = document.ParameterFields[param.Name];
                else
                    crParam = document.ParameterFields[param.Name, ((Subreport)report).Name];
                if (crParam == null)
                    throw new IndexOutOfRangeException("No se reconoce el parámetro con el nombre '" + param.Name + "'.");
                
                add = false;
                // New values are added to the collection read from CurrentValues, and that
                // collection is assigned back only when at least one value was added.
                crParamValues = crParam.CurrentValues;
                crParamDiscreteValue = null;
                crParamRangeValue = null;
                // A Range becomes a range value only if the field accepts ranges, any other object
                // becomes a discrete value only if the field accepts discrete values, and a
                // mismatch throws. For a field without multiple values the loop stops after the
                // first value taken, so values 5 and 7 on a single-value discrete field add only
                // 5.
                foreach (object value in param.Values) {
                    if (value is Range) {
                        if (crParam.DiscreteOrRangeKind == CrystalDecisions.Shared.DiscreteOrRangeKind.RangeValue || crParam.DiscreteOrRangeKind == CrystalDecisions.Shared.DiscreteOrRangeKind.DiscreteAndRangeValue) {
                            crParamRangeValue = new ParameterRangeValue();
                            crParamRangeValue.StartValue = ((Range)value).mStartValue;
                            crParamRangeValue.EndValue = ((Range)value).mEndValue;
                            crParamValues.Add(crParamRangeValue);
                            add = true;
                            if (crParam.EnableAllowMultipleValue)
                                continue;
                            break;
                        } else {
                            throw new Exception("El parámetro '" + crParam.Name + "' no admite valores de tipo rango.");
                        }
                    } else if (crParam.DiscreteOrRangeKind == CrystalDecisions.Shared.DiscreteOrRangeKind.DiscreteValue || crParam.DiscreteOrRangeKind == CrystalDecisions.Shared.DiscreteOrRangeKind.DiscreteAndRangeValue) {
                        crParamDiscreteValue = new ParameterDiscreteValue();
                        crParamDiscreteValue.Value = value;
                        crParamValues.Add(crParamDiscreteValue);
                        add = true;
                        if (crParam.EnableAllowMultipleValue)
                            continue;
                        break;
                    } else {
                        throw new Exception("El parámetro '" + crParam.Name + "' no admite valores de tipo discreto.");
                    }
                }
                // Bounds are copied only for non-boolean fields and only when both minimum and
                // maximum are set.
                if (crParam.ParameterValueKind != ParameterValueKind.BooleanParameter && param.MinimumValue != null && param.MaximumValue != null) {
                    crParam.MaximumValue = param.MaximumValue;
                    crParam.MinimumValue = param.MinimumValue;
                }
                if (add)
                {
                    try
                    {
                        crParam.CurrentValues = crParamValues;
                    }
                    catch (Exception ex)
                    {
                        // The engine's message is kept but wrapped with the parameter's name.
                        throw new Exception("Se ha procucido el siguiente error en la asignación de valores del parámetro '" + crParam.Name + "':\r\n" + ex.Message);
                    }
                }
            }
        }

        /// <summary>
        /// Only sort fields already defined in the document can be changed and none are added; a
        /// match needs the exact field name. A SortOrder outside the four cases leaves the
        /// direction as it was but still counts as found.
        /// </summary>
        private void BindingSortFields(ReportBase report, ReportDocument document) {
            foreach (ReportDesignObjects.SortField sortField in report.SortFields) {
                bool found = false;
                foreach (CrystalDecisions.CrystalReports.Engine.SortField crSortField in document.DataDefinition.SortFields) {
                    if (crSortField.Field.Name == sortField.Name) {
                        switch (sortField.SortOrder) {
                            case SortDirection.Ascending:
                                crSortField.SortDirection = CrystalDecisions.Shared.SortDirection.AscendingOrder;
                                break;
                            case SortDirection.BottomN:
                                crSortField.SortDirection = CrystalDecisions.Shared.SortDirection.BottomNOrder;
                                break;
                            case SortDirection.Descending:
                                crSortField.SortDirection = CrystalDecisions.Shared.SortDirection.DescendingOrder;
                                break;
                            case SortDirection.TopN:
                                crSortField.SortDirection = CrystalDecisions.Shared.SortDirection.TopNOrder;
                                break;
                        }
                        found = true;
                        break;
                    }
                }
                if (!found)
                    throw new IndexOutOfRangeException("No se reconoce el campo de ordenamiento con el nombre '" + sortField.Name + "'.");
            }
        }

        /// <summary>
        /// Nothing changes when the document has no tables. An explicit RecordSelectionFormula
        /// takes precedence over Filter, and either result is ANDed after the formula already
        /// stored in the document.
        /// </summary>
        private void BindingRecordSelectionFormula(ReportBase report, ReportDocument document) {
            string formula = document.RecordSelectionFormula;
            if (document.Database.Tables.Count > 0) {
                string dataSourceName = document.Database.Tables[0].Name;
                if (!string.IsNullOrEmpty(report.RecordSelectionFormula)) {
                    string recordSelectionFormula = report.RecordSelectionFormula;
                    // Every occurrence of Alias, compared as text without case, becomes the first
                    // table's name. With Alias V, formula {V.Importe} > 0, first table Ventas and
                    // existing formula {Ventas.Activo}, the result is {Ventas.Activo} AND
                    // {Ventas.Importe} > 0.
                    recordSelectionFormula = Strings.Replace(recordSelectionFormula, report.Alias, dataSourceName, 1, -1, CompareMethod.Text);
                    if (!string.IsNullOrEmpty(formula))
                        document.RecordSelectionFormula = formula + " AND " + recordSelectionFormula;
                    else
                        document.RecordSelectionFormula = recordSelectionFormula;
                }
                else if (report.Filter.Count > 0) {
                    // The provider type from the first data source connection and the first table
                    // name are handed to CrystalFilterComposer, which builds the formula text from
                    // the filter.
                    var type = GetReportProviderType(document.DataSourceConnections[0]);
                    string reportFormula = report.Filter.Compose(new CrystalFilterComposer(dataSourceName, type));
                    if (!string.IsNullOrEmpty(formula))
                        document.RecordSelectionFormula = formula + " AND " + reportFormula;
                    else
                        document.RecordSelectionFormula = reportFormula;
                }
            }
        }

        /// <summary>
        /// Formulas, sort fields and selection are applied to the subreport's own document, while
        /// parameters use the main document with the subreport-qualified lookup.
        /// </summary>
        private void BindingSubreports(ReportData report, ReportDocument document) {
            ReportDocument subreport;
            foreach (Subreport reportSubreport in report.Subreports) {
                subreport = document.Subreports[reportSubreport.Name];
                if (subreport == null)
                    throw new IndexOutOfRangeException("No se reconoce el subinforme con el nombre '" + reportSubreport.Name + "'.");
                this.BindingFormulas(reportSubreport, subreport);
                this.BindingParameters(reportSubreport, document);
                this.BindingSortFields(reportSubreport, subreport);
                this.BindingRecordSelectionFormula(reportSubreport, subreport);
            }
        }

        /// <summary>
        /// ConnectionInfo is required even when data sources are supplied, since its connection
        /// string is parsed before any choice is made. The main report and each subreport of the
        /// document are bound independently: database logon when no DataSet was given for it, the
        /// DataSet otherwise.
        /// </summary>
        public void DataBinding(ReportData report, ReportDocument document) {
            if (report.ConnectionInfo == null)
                throw new Exception("El objeto de conexión del informe está vacío. No es posible conectar con la base de datos.");

            var ci = new ReportLogOnInfo(report.ConnectionInfo.ConnectionString);

            if (report.DataSource == null)
                this.SetConnection(document, ci);
            else
                this.SetDataSource(report, document);
            
            string subreportName;
            foreach (ReportDocument subreport in document.Subreports) {
                subreportName = subreport.Name;
                // Reads as: the subreport is not described in the ReportData or is described
                // without a data source; only subreports present in the document are visited.
                if (!report.Subreports.ContainsKey(subreportName) || report.Subreports.ContainsKey(subreportName) && report.Subreports[subreportName].DataSource == null)
                    this.SetConnection(subreport, ci);
                else
                    this.SetDataSource(report.Subreports[subreportName], subreport);
            }
        }

        /// <summary>
        /// "A@1;B@2" yields the pairs (A,1) and (B,2). Each entry must contain '@', otherwise
        /// options[1] throws IndexOutOfRangeException; an empty template yields one empty entry and
        /// throws the same way. Text after a second '@' in an entry is dropped.
        /// </summary>
        private NameValuePairs2 GetNameValuesFromTemplate(string nameVales) {
            var nvpAttributes = new NameValuePairs2();
            string[] attributes = nameVales.Split(';');
            string[] options;
            foreach (string attribute in attributes) {
                options = attribute.Split('@');
                nvpAttributes.Add(new NameValuePair2(options[0], options[1]));
            }
            return nvpAttributes;
        }

        /// <summary>
        /// For every table the attribute and logon-property collections are replaced from the
        /// templates before server, database and security are set; user and password are written
        /// only without integrated security, and ApplyLogOnInfo then applies the result. A failure
        /// whose TargetSite is SetTableLocation is replaced by a message about the provider and
        /// data source; any other is rethrown unchanged.
        /// </summary>
        private void SetConnection(ReportDocument document, ReportLogOnInfo logon) {
            try {
                foreach (CrystalDecisions.CrystalReports.Engine.Table table in document.Database.Tables) {
                    DeleteOwner(table);
                    table.LogOnInfo.ConnectionInfo.Attributes.Collection = GetNameValuesFromTemplate(_attributesTemplate);
                    table.LogOnInfo.ConnectionInfo.LogonProperties = GetNameValuesFromTemplate(_logonPropertiesTemplate);
                    table.LogOnInfo.ConnectionInfo.ServerName = logon.server;
                    table.LogOnInfo.ConnectionInfo.DatabaseName = logon.database;
                    table.LogOnInfo.ConnectionInfo.IntegratedSecurity = logon.useIntegratedSecurity;
                    if (!logon.useIntegratedSecurity) {
                        table.LogOnInfo.ConnectionInfo.UserID = logon.userID;
                        table.LogOnInfo.ConnectionInfo.Password = logon.password;
                    }
                    table.ApplyLogOnInfo(table.LogOnInfo);
                }
            }
            catch (Exception x) {
                if (x.TargetSite.Name == "SetTableLocation")
                    throw new Exception("Error al establecer la conexión en el informe.\r\nCompruebe el tipo de proveedor de base de datos y si el origen de datos existe en la base de datos actual.");
                else
                    throw;
            }
        }

        private void DeleteOwner(CrystalDecisions.CrystalReports.Engine.Table table) {
            var nvNames = table.LogOnInfo.ConnectionInfo.LogonProperties;
        }

        /// <summary>
        /// The "Provider" logon property decides first, compared without case: SQLOLEDB gives
        /// SqlServer and MSDAORA gives Oracle. Failing that, any string attribute containing
        /// "oracle" in any case gives Oracle; otherwise the result stays UnKnown.
        /// </summary>
        public static ReportProviderType GetReportProviderType(IConnectionInfo connection) {
            var provider = ReportProviderType.UnKnown;
            var nv = connection.LogonProperties.LookupNameValuePair("Provider");
            if (nv != null) {
                string lp = (nv.Value as string);
                 if (lp.Equals("SQLOLEDB", StringComparison.CurrentCultureIgnoreCase))
                     provider = ReportProviderType.SqlServer;
                else if (lp.Equals("MSDAORA", StringComparison.CurrentCultureIgnoreCase))
                     provider = ReportProviderType.Oracle;
            }
            if (provider == ReportProviderType.UnKnown) {
                foreach (NameValuePair2 item in connection.Attributes.Collection) {
                    if (item.Value is string && (item.Value as string).ToLower().Contains("oracle")) {
                        provider = ReportProviderType.Oracle;
                        break;
                    }
                }
            }
            return provider;
        }
      
        /// <summary>
        /// Only the first table of the DataSet is used: before each report table is bound it is
        /// renamed to that table's Location, so with report tables Cab and Lin it is named Cab for
        /// the first binding and ends up named Lin.
        /// </summary>
        private void SetDataSource(ReportBase report, ReportDocument document) {
            DataSet dataSource = (DataSet)report.DataSource;
            foreach (CrystalDecisions.CrystalReports.Engine.Table table in document.Database.Tables) {
                dataSource.Tables[0].TableName = table.Location;
                table.SetDataSource(dataSource);
            }
        }
        /// <summary>
        /// Fields of a connection string read through DbConnectionStringBuilder, whose keys compare
        /// without case; keys that are absent leave their fields null. Integrated security is set
        /// by the mere presence of the key, so Integrated Security=False also sets it true.
        /// </summary>
        private class ReportLogOnInfo {
            public string server;
            public string database;
            public string userID;
            public string password;
            public bool useIntegratedSecurity;

            public ReportLogOnInfo(string connectionString) {
                var csb = new DbConnectionStringBuilder();
                csb.ConnectionString = connectionString;
                if (csb.ContainsKey("Data Source"))
                    this.server = (string)csb["Data Source"];
                if (csb.ContainsKey("Initial Catalog"))
                    this.database = (string)csb["Initial Catalog"];
                if (csb.ContainsKey("User"))
                    this.userID = (string)csb["User"];
                else if (csb.ContainsKey("user id"))
                    this.userID = (string)csb["user id"];
                if (csb.ContainsKey("Password"))
                    this.password = (string)csb["Password"];
                this.useIntegratedSecurity = csb.ContainsKey("Integrated Security");
            }
        }
            #endregion
    }
}

/*
 * ReportBase holds what a main report and its subreports share: an alias, a filter joined with
 * And, formulas, parameters, sort fields, a record selection formula and a data source that is
 * turned into a DataSet when assigned. ReportData adds the report file's location, identity,
 * caption, type, printer, link field, entity, database description, connection info and a
 * subreport collection created with itself as parent. ReportManager reads these objects to load a
 * report file, bind its settings and attach either a database connection or the DataSet.
 */
using System;
using System.Data;
using Cyrinex.Expertis.Engine.ReportDesignObjects;
using System.IO;
using CrystalDecisions.CrystalReports.Engine;

namespace Cyrinex.Expertis.Engine {
    [Serializable]
    public abstract class ReportBase{
        #region Constructor
        protected ReportBase(string alias) {
            this.Alias = alias;
            this.Filter = new Filter(FilterUnionOperator.And);
            this.Formulas = new Formulas();
            this.Parameters = new Parameters();
            this.SortFields = new ReportDesignObjects.SortFields();
        }
        #endregion

        #region Atributos
        /// <summary>
        /// Stays null until a non-null value is assigned; assigning null is ignored, so once set
        /// the data source cannot be cleared through the property.
        /// </summary>
        private object mDataSource;
        #endregion

        #region Propiedades
        public string Alias { get; private set; }

        /// <summary>
        /// Contiene el resultado de los datos cargados en la grid
        /// </summary>
        public virtual object DataSource {
            get { return this.mDataSource; }
            // A DataTable inside a DataSet yields that DataSet itself with all its tables, a
            // standalone DataTable yields a new set holding a copy, and a DataSet is copied. A
            // DataView yields its table's DataSet when there is one, so the view's filter and sort
            // are then not applied; otherwise only the rows visible in the view are copied, so a
            // view showing 3 of 10 rows gives a one-table set of 3 rows. Any other type throws.
            set {
                if (value != null) {
                    DataSet dataSource;
                    if (value is DataTable) {
                        dataSource = (value as DataTable).DataSet;
                        if (dataSource == null) {
                            dataSource = new DataSet() as DataSet;
                            dataSource.Tables.Add((value as DataTable).Copy());
                        }
                    }
                    else if (value is DataSet)
                        dataSource = (value as DataSet).Copy();
                    else if (value is DataView) {
                        dataSource = (value as DataView).Table.DataSet;
                        if (dataSource == null) {
                            DataTable cloneTable;
                            cloneTable = (value as DataView).Table.Clone();
                            foreach (DataRowView dr in (value as DataView))
                                cloneTable.Rows.Add(dr.Row.ItemArray);
                            dataSource = new DataSet();
                            dataSource.Tables.Add(cloneTable);
                        }
                    }
                    else
                        throw new Exception("El tipo de dato no es válido como origen de datos del informe.");
                    if (dataSource == null)
                        throw new Exception("El origen de datos no es válido.");
                    this.mDataSource = dataSource;
                }
            }
        }


        /// <summary>
        /// Contiene la sentencia where para filtrar el origen de datos del informe
        /// </summary>
        public virtual string RecordSelectionFormula { get; set; }

        /// <summary>
        /// Contiene el filtro del informe para componer la sentencia RecordSelectionFormula
        /// Envia el filtro de navegación del grid al informe
        /// </summary>
        public Filter Filter { get; private set; }
        public Formulas Formulas { get; private set; }
        public Parameters Parameters { get; private set; }
        public ReportDesignObjects.SortFields SortFields { get; private set; }
        #endregion
    }
    
    /// <summary>
    /// Summary description for ReportData.
    /// </summary>
    [Serializable]
    public class ReportData : ReportBase {

        #region Constructores
        /// <summary>
        /// The caption falls back to the file name when it is null or empty. The subreport
        /// collection receives this instance as parent, and BindingFormulas reads the parent's
        /// DataBaseDescription through it.
        /// </summary>
        public ReportData(ReportInfo info, ConnectionInfo connectionInfo, string path, string databaseDescription)
            : base(info.Alias) {
            this.ReportID = info.ReportId;
            this.ReportType = info.ReporType;
            this.Caption = info.Caption;
            this.FileName = info.FileName;
            this.PrinterName = info.Printer;
            this.LinkField = info.LinkField;
            this.Entity = info.Entity;
            this.Path = path;
            this.DataBaseDescription = databaseDescription;
            this.ConnectionInfo = connectionInfo;
            this.Subreports = new ReportDesignObjects.Subreports(this);
            if (string.IsNullOrEmpty(this.Caption))
                this.Caption = this.FileName;
        }
        #endregion

        #region Propiedades
        public string FileName { get; private set; }
        public string Path { get; set; }
        /// <summary>
        /// Combines Path and FileName each time it is read, for example C:\Informes with Ventas.rpt
        /// gives C:\Informes\Ventas.rpt; a rooted FileName replaces Path, and a null in either
        /// throws.
        /// </summary>
        public string FilePath { get { return System.IO.Path.Combine(this.Path, this.FileName); } }
        public Guid ReportID { get; private set; }
        public string Caption { get; set; }
        public ReportType ReportType { get; private set; }
        public string LinkField { get; private set; }
        public string PrinterName { get; private set; }
        public ReportDesignObjects.Subreports Subreports { get; private set; }
        public Guid ProcessID { get; set; }
        /// <summary>
        /// Se almacena el Entity para poder localizar en que conexión se halla la tabla marcada en el informe
        /// </summary>
        public string Entity { get; set; }
        public string DataBaseDescription { get; private set; }
        /// <summary>
        /// Objeto de conexión del informe ( Puede ser modificado para cambiar de base de datos o otras variables )
        /// </summary>
        public ConnectionInfo ConnectionInfo { get; private set; }
        #endregion
    }
}

/*
 * Wraps an Entity data object for editing. Each editable property reads and writes one column of
 * Data, skips the write when the value is unchanged, and then calls NotifyDataChanged. The
 * read-only display properties are computed on every get, and some of them query ModelRepository
 * for programs or tables. Setters whose column feeds one of these display properties also raise
 * OnPropertyChanged for it. InitialiseNewData gives a new record its own ID, and IsValid decides
 * whether the minimum fields are filled in.
 */
using System;
using System.Collections.Generic;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Cyrinex.Expertis.Engine.DataObjects;
using Manager.Models;

namespace Manager.UIModels
{
    public class EntityUIModel : UIModelBase<Entity>
    {
        /// <summary>
        /// Constructor
        /// </summary>
        /// <param name="entity"></param>
        public EntityUIModel(Entity entity) : base(entity) { }

        /// <summary>
        /// Constructor
        /// </summary>
        public EntityUIModel() : base() { }
         
        /// <summary>
        /// Entity ID
        /// </summary>
        public Guid EntityID
        {
            get { return Data.IDEntidad; }
            set
            {
                // Guids compare by value, so assigning the same ID is a no-op and raises no
                // notification.
                if (value == Data.IDEntidad)
                    return;
                Data.IDEntidad = value;
                NotifyDataChanged(() => EntityID);
            }
        }

        /// <summary>
        /// Table
        /// </summary>
        public string Table
        {
            get { return Data.Tabla; }
            set
            {
                // A null value always passes this guard, so assigning null again still writes and
                // notifies. Other strings compare with ==, which compares the text ordinally.
                if (value != null && value == Data.Tabla) return; 
                Data.Tabla = value;
                NotifyDataChanged(() => Table);
            }
        }

        /// <summary>
        /// Entity Description
        /// </summary>
        public string EntityDescription
        {
            get { return Data.Entidad; }
            set
            {
                // Equals is ordinal and case-sensitive, so a change of letter case alone, for
                // example "item" to "Item", counts as a change.
                if (value != null && value.Equals(Data.Entidad))
                    return;
                Data.Entidad = value;
                NotifyDataChanged(() => EntityDescription);
            }
        }

        /// <summary>
        /// Class
        /// </summary>
        public string Class
        {
            get { return Data.Clase; }
            set
            {
                if (value != null && value.Equals(Data.Clase))
                    return;
                Data.Clase = value;
                NotifyDataChanged(() => Class);
                // ClassDescription is derived from Clase, so it is announced as well.
                this.OnPropertyChanged(() => ClassDescription);
            }
        }

        /// <summary>
        /// Assembly
        /// </summary>
        public string Assembly
        {
            get
            {
                return Data.Ensamblado;
            }

            set
            {
                if (value != null && value.Equals(Data.Ensamblado))
                    return;

                Data.Ensamblado = value;
                NotifyDataChanged(() => Assembly);
            }
        }

        public string SelectStatement
        {
            get { return Data.SentenciaSelect; }
            set
            {
                if (value != null && value.Equals(Data.SentenciaSelect))
                    return;

                Data.SentenciaSelect = value;
                NotifyDataChanged(() => SelectStatement);
            }
        }

        public string AdvancedSearchSql
        {
            get { return Data.AdvancedSearchSql; }
            set
            {
                if (value != null && value.Equals(Data.AdvancedSearchSql))
                    return;

                Data.AdvancedSearchSql = value;
                NotifyDataChanged(() => AdvancedSearchSql);
                // The shortened display text depends on this value, so it is announced too.
                this.OnPropertyChanged(() => this.AdvancedSearchSqlDisplay);
            }
        }

        public string ProgramID
        {
            get { return Data.IDPrograma; }
            set
            {
                // The guard tests the stored value, not the new one. When IDPrograma is null,
                // every assignment writes and notifies, even an assignment of null.
                if (Data.IDPrograma != null && Data.IDPrograma.Equals(value))
                    return;
                Data.IDPrograma = value;
                NotifyDataChanged(() => ProgramID);
                // ProgramDescription is looked up from IDPrograma, so it is announced as well.
                this.OnPropertyChanged(() => ProgramDescription);
            }
        }

        public bool Publish
        {
            get
            {
                return Data.Publish;
            }
            set
            {
                if (Data.Publish == value)
                    return;

                Data.Publish = value;
                NotifyDataChanged(() => Publish);
            }
        }

        public string DescriptionField
        {
            get
            {
                return Data.CampoDescripcion; 
            }
            set
            {
                // These setters compare with ==, so null to null also counts as unchanged.
                if (Data.CampoDescripcion == value)
                    return;
                Data.CampoDescripcion = value;
                NotifyDataChanged(() => DescriptionField);
            }
        }

        public bool AdvSearchAutoRefresh
        {
            get { return Data.AdvSearchAutoRefresh; }
            set
            {
                if (Data.AdvSearchAutoRefresh == value)
                    return;
                Data.AdvSearchAutoRefresh = value;
                NotifyDataChanged(() => AdvSearchAutoRefresh);
            }
        }

        public bool LogRequired
        {
            get { return Data.LogRequired; }
            set
            {
                if (Data.LogRequired == value)
                    return;
                Data.LogRequired = value;
                NotifyDataChanged(() => LogRequired);
            }
        }

        public bool FedSearch
        {
            get { return Data.FedSearch; }
            set
            {
                if (Data.FedSearch == value)
                    return;
                Data.FedSearch = value;
                NotifyDataChanged(() => FedSearch);
            }
        }

        public string FedSearchPreviewSql
        {
            get { return Data.FedSearchPreviewSql; }
            set
            {
                if (Data.FedSearchPreviewSql == value)
                    return;
                Data.FedSearchPreviewSql = value;
                NotifyDataChanged(() => FedSearchPreviewSql);
            }
        }

        public string FedSearchPreviewXsl
        {
            get { return Data.FedSearchPreviewXsl; }
            set
            {
                if (Data.FedSearchPreviewXsl == value)
                    return;
                Data.FedSearchPreviewXsl = value;
                NotifyDataChanged(() => FedSearchPreviewXsl);
            }
        }

        public string ProgramDescription
        {
            get
            {
                // Without a program ID no lookup is made and the result is null.
                if (string.IsNullOrEmpty(Data.IDPrograma))
                    return null;

                IEnumerable<Program> programs = ModelRepository.GetList<Program>();
                string programName = null;
                // The loop does not stop at the first hit. If several programs share the alias,
                // the caption of the last one wins, and with no match the result stays null. The
                // comparison is ordinal, so the alias case must match exactly.
                foreach (Program program in programs)
                { if (program.Alias != null && program.Alias.Equals(Data.IDPrograma)) programName = program.Caption; }

                return programName;
            }
        }

        public string ClassDescription
        {
            get        
            {
                if (string.IsNullOrEmpty(Data.Clase))
                    return null;

                // Returns the text after the last dot, so "A.B.Worker" gives "Worker". A name
                // without a dot is returned whole.
                string[] parts = Data.Clase.Split('.');
                return parts[parts.Length - 1];
            }
        }

        public string SelectStatementDisplay
        {
            get
            {
                if (Data.SentenciaSelect == null) return string.Empty;
                // Text of 26 or more characters is cut to its first 25 plus "...", so 40
                // characters show as 28. Text of 25 or fewer characters is shown as is, and null
                // shows as an empty string.
                if (Data.SentenciaSelect.Length >= 26) return Data.SentenciaSelect.Substring(0, 25) + "...";
                else return Data.SentenciaSelect;
            }
        }

        public string AdvancedSearchSqlDisplay
        {
            get
            {
                // Reads through the AdvancedSearchSql property and applies the same 25-character
                // cut as SelectStatementDisplay.
                if (AdvancedSearchSql == null) return string.Empty;
                if (AdvancedSearchSql.Length >= 26) return AdvancedSearchSql.Substring(0, 25) + "...";
                else return AdvancedSearchSql;
            }
        }

        public Guid? TableID
        {
            get
            {
                if (Table == null) return null;
                // The table name is matched ignoring case under the current culture, so "orders"
                // finds a table stored as "ORDERS". Each get runs this repository query again.
                Table tableModel = ModelRepository.GetModel<Table>(t => t.Tabla.Equals(Table, StringComparison.CurrentCultureIgnoreCase));
                if (tableModel == null) return null;
                else return tableModel.IDTabla;
            }
        }

        public string TableDescription
        {
            get
            {
                // The name is shown only when a matching table exists, so an unknown table name
                // displays as null.
                if (TableID == null) return null;
                else return Table;
            }
        }

        public override string Name
        {
            get {  
                // Name checks for missing Data and returns null instead of reading it.
                if(this.Data == null) 
                    return null;
                else
                    return Data.Entidad;
            }
        }

        public override void InitialiseNewData()
        {            
            // The base initialisation runs first. Then the record gets a new random Guid, so each
            // newly created entity has its own ID.
            base.InitialiseNewData();
            Data.IDEntidad = Guid.NewGuid();
        }

        #region IManagerUIModel Members

        public override bool IsValid
        {
            get 
            {
                // Only the description, class and assembly are required. Table, select statement
                // and program may stay empty.
                return !string.IsNullOrEmpty(EntityDescription)
                    && !string.IsNullOrEmpty(Class)
                    && !string.IsNullOrEmpty(Assembly);
            }
        } 
        #endregion
    }
}

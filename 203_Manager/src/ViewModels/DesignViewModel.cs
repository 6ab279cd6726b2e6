/*
 * Wraps a grid layout, stored as XML text on a GeneralDesignUIModel, in a bindable view model. The
 * constructor parses the text into a GridLayout and exposes its grouping, totals, frozen-column
 * and column settings as properties. Each setter writes straight into that GridLayout, raises its
 * own change notification, then marks the owning UI model's layout as changed and tells AppManager
 * that data changed. GetSerializedLayout turns the current GridLayout back into XML so the caller
 * can store it. If parsing fails the model stays null, getters return fallback values and setters
 * do nothing.
 */
using Manager.Models;
using Manager.UIModels;
using System;
using System.Collections.Generic;
using System.IO;
using System.Xml;
using System.Xml.Serialization;

namespace Manager.ViewModels
{
    public class DesignViewModel : ViewModelBase
    {
        #region Private Fields

        /// <summary>
        /// The parsed layout that every property reads and writes. It is null when the XML could
        /// not be parsed, and every getter and setter checks for that first.
        /// </summary>
        private GridLayout _designModel;

        #endregion

        #region Constructors

        /// <summary>
        /// Keeps the UI model so that edits can flag it as changed, then parses its Layout text.
        /// GeneralDesignViewModel only calls this with non-empty layout text. Bad XML leaves
        /// DesignModel null rather than throwing.
        /// </summary>
        public DesignViewModel(GeneralDesignUIModel origin)
        {
            DesignUiModel = origin;
            DesignModel = DesSerialize(origin.Layout);
        }

        /// <summary>
        /// Used when there is no layout text. It starts from an empty GridLayout with no UI model,
        /// so edits still notify AppManager but flag no UI model as changed.
        /// </summary>
        public DesignViewModel()
        {
            DesignModel = new GridLayout();
        }

        #endregion

        #region Public methods

        public GeneralDesignUIModel DesignUiModel { get; set; }

        public GridLayout DesignModel
        {
            get { return _designModel; }
            // Replacing the whole model re-announces the properties listed in
            // OnDesignModelChanged, since they read through it.
            set
            {
                _designModel = value;
                OnDesignModelChanged(value);
            }
        }

        private void OnDesignModelChanged(GridLayout value)
        {
            OnPropertyChanged(() => GroupByBoxVisible);
            OnPropertyChanged(() => GroupTotals);
            OnPropertyChanged(() => GroupMode);
            OnPropertyChanged(() => TotalRow);
            OnPropertyChanged(() => FrozenColumns);
            OnPropertyChanged(() => Columns);
        }

        #region Public Properties

        public bool GroupByBoxVisible
        {
            get
            {
                if (DesignModel == null)
                {
                    return false;
                }

                return DesignModel.GroupByBoxVisible;
            }
            set
            {
                if (DesignModel == null)
                {
                    return;
                }

                DesignModel.GroupByBoxVisible = value;
                OnPropertyChanged(() => GroupByBoxVisible);
                NotifyModification();
            }
        }

        /// <summary>
        /// Shared by the setters after a value is stored. A null DesignUiModel (from the
        /// parameterless constructor) skips the per-item flag, while the application-wide notice is
        /// always sent.
        /// </summary>
        private void NotifyModification()
        {
            if (DesignUiModel != null)
            {
                DesignUiModel.SetLayoutChanged();
            }
            AppManager.NotifyDataChanged();
        }

        public string GroupTotals
        {
            get
            {
                if (DesignModel == null)
                {
                    return string.Empty;
                }

                return DesignModel.GroupTotals;
            }
            set
            {
                if (DesignModel == null)
                {
                    return;
                }

                DesignModel.GroupTotals = value;
                OnPropertyChanged(() => GroupTotals);
                NotifyModification();
            }
        }

        public string GroupMode
        {
            get
            {
                if (DesignModel == null)
                {
                    return string.Empty;
                }

                return DesignModel.GroupMode;
            }
            set
            {
                if (DesignModel == null)
                {
                    return;
                }

                DesignModel.GroupMode = value;
                OnPropertyChanged(() => GroupMode);
                NotifyModification();
            }
        }

        public string TotalRow
        {
            get
            {
                if (DesignModel == null)
                {
                    return "false";
                }
                if (DesignModel.TotalRow == null)
                {
                    return "0";
                }
                return DesignModel.TotalRow;
            }
            set
            {
                if (DesignModel == null)
                {
                    return;
                }

                DesignModel.TotalRow = value;
                NotifyPropertyChanged(() => TotalRow);
                NotifyModification();
            }
        }

        public string FrozenColumns
        {
            get
            {
                if (DesignModel == null)
                {
                    return string.Empty;
                }

                return DesignModel.FrozenColumns;
            }
            set
            {
                if (DesignModel == null)
                {
                    return;
                }

                DesignModel.FrozenColumns = value;
                NotifyPropertyChanged(() => FrozenColumns);
                NotifyModification();
            }
        }

        /// <summary>
        /// Returns the same list object that ColumnDesignModel exposes. Changes made to its items
        /// land directly in DesignModel, with no notification raised here.
        /// </summary>
        public List<ColumnLayout> Columns
        {
            get
            {
                if (DesignModel == null)
                {
                    return null;
                }

                return DesignModel.Columns;
            }
        }
        public List<ColumnLayout> ColumnDesignModel
        {
            get
            {
                if (DesignModel == null)
                {
                    return null;
                }

                return DesignModel.Columns;
            }
            set
            {
                if (DesignModel == null)
                {
                    return;
                }

                DesignModel.Columns = value;
                OnPropertyChanged(() => ColumnDesignModel);
                NotifyModification();
            }
        }

        #endregion

        /// <summary>
        /// Raises the change for one property and also notifies AppManager. TotalRow and
        /// FrozenColumns use it instead of plain OnPropertyChanged.
        /// </summary>
        protected void NotifyPropertyChanged<T>(System.Linq.Expressions.Expression<Func<T>> propertyExpression)
        {
            OnPropertyChanged(propertyExpression);
            AppManager.NotifyDataChanged();
        }
        #region Serialization

        /// <summary>
        /// Called by GeneralDesignViewModel before saving and before an editor is replaced. It
        /// returns an empty string when there is no model or when serialization fails.
        /// </summary>
        public string GetSerializedLayout()
        {
            if (DesignModel == null)
            {
                return string.Empty;
            }

            return Serialize(DesignModel);
        }

        private string Serialize(GridLayout designModel)
        {
            try
            {
                // A StringWriter reports UTF-16, so the XML declaration written here names that
                // encoding.
                using (StringWriter stringWriter = new StringWriter())
                {
                    XmlSerializer serialize = new XmlSerializer(typeof(GridLayout));
                    serialize.Serialize(stringWriter, designModel);
                    return stringWriter.ToString();
                }
            }
            catch (Exception)
            {

                // Any serializer error is swallowed and reported as an empty string.
                return string.Empty;
            }
        }

        private GridLayout DesSerialize(string serializedModel)
        {
            try
            {
                // Trimming matters because an XML declaration must come first in the text. Leading
                // whitespace or line breaks before it would make the reader throw, and the layout
                // would come back null.
                serializedModel = PrepareString(serializedModel);
                // The reader prohibits DTDs and has no resolver. A document carrying a DTD
                // therefore ends in the catch, and nothing outside the string is fetched.
                using (StringReader stringReader = new StringReader(serializedModel))
                using (XmlReader xmlReader = XmlReader.Create(stringReader, new XmlReaderSettings { DtdProcessing = DtdProcessing.Prohibit, XmlResolver = null }))
                {
                    XmlSerializer deserialize = new XmlSerializer(typeof(GridLayout));
                    Object obj = deserialize.Deserialize(xmlReader);
                    // The result goes through InitialiseObject so each column has had Initialise
                    // called before any property reads it.
                    return InitialiseObject(obj as GridLayout);
                }
            }
            catch (Exception)
            {

                // Any failure, including a null input whose Trim throws, yields null, and every
                // property then falls back to its default.
                return null;
            }
        }

        /// <summary>
        /// Calls Initialise on each deserialized column. Null layouts and layouts with no columns
        /// pass through unchanged.
        /// </summary>
        private GridLayout InitialiseObject(GridLayout gridLayout)
        {
            if (gridLayout == null)
            {
                return gridLayout;
            }

            if (gridLayout.Columns == null || gridLayout.Columns.Count == 0)
            {
                return gridLayout;
            }

            gridLayout.Columns.ForEach(item => item.Initialise());
            return gridLayout;
        }

        /// <summary>
        /// Only trims. A null string throws here, and DesDeserialize catches it.
        /// </summary>
        private string PrepareString(string serializedModel)
        {

            serializedModel = serializedModel.Trim();
            return serializedModel;
        }
        #endregion
        #endregion
    }
}

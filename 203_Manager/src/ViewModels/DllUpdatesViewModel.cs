/*
 * A view model for staging local files by file type and sending them to a server. Four per-type
 * lists hold the files picked so far, and the selected type decides which list is shown locally
 * and which server libraries are loaded and filtered. AddItem opens a multi-select file dialog for
 * the current type and adds each pick to both that type's list and the shown collection. Accept
 * turns every staged file of every type into an ExpertisFile, hands them to the model in one call,
 * clears the staging and reloads the server list. Cancel only discards the staged files.
 */
using System.Collections.Generic;
using System.Linq;
using Manager.UIModels;
using System.Windows.Input;
using System.IO;
using Manager.Models;
using System.Collections.ObjectModel;
using System.Windows.Data;
using System.Windows;
using System.Reflection;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine;
using System.Media;
using Manager.Views;
using System.Windows.Controls;
using System.Windows.Forms;
using System.ServiceModel;
using System.Collections;
using System.Runtime.CompilerServices;

namespace Manager.ViewModels
{
    public class DllUpdatesViewModel : FilterableWorkspaceViewModel
    {
        private LibrariesModel _model;
        private ObservableCollection<Business> _itemSourceServer;
        private ObservableCollection<FileInfo> _itemSourceLocal;
        /// <summary>
        /// The four staging lists keep picks for each type across type switches, because
        /// ItemSourceLocal is rebuilt as a copy on every switch.
        /// </summary>
        private List<FileInfo> _localImages;
        private List<FileInfo> _localReports;
        private List<FileInfo> _localAssemblies;

        private List<FileInfo> _localOthers;

        private IEnumerable _fileTypes;
        private EnumUIModel _selectedFileType;

        public DllUpdatesViewModel()
            : base()
        {
            // The lists and _model are created before SelectedFileType is set, because that setter
            // calls LoadDataList, which reads both.
            this.SetWaitCursor(false);
            _localImages = new List<FileInfo>();
            _localReports = new List<FileInfo>();
            _localAssemblies = new List<FileInfo>();
            _localOthers = new List<FileInfo>();
            _model = new LibrariesModel();
            FileTypes = EnumerateHelper.GetEnumList<ExpertisFileType>();
            List<EnumUIModel> source = FileTypes as List<EnumUIModel>;
            // Choosing the first entry triggers the initial load; First throws if the enum list is
            // empty.
            SelectedFileType = source.First();

        }

        /// <summary>
        /// Each read of a command property builds a new BasicCommand around the handler.
        /// </summary>
        public ICommand AddCommand
        {
            get
            {
                return new BasicCommand(AddItem);
            }
        }

        public ICommand CancelCommand
        {
            get
            {
                return new BasicCommand(Cancel);
            }
        }
        public ICommand AcceptCommand
        {
            get
            {
                return new BasicCommand(Accept);
            }
        }

        public ObservableCollection<Business> ItemSourceServer
        {
            get
            {
                return _itemSourceServer;
            }
            set
            {
                _itemSourceServer = value;
                OnPropertyChanged(() => ItemSourceServer);
            }
        }

        public ObservableCollection<FileInfo> ItemSourceLocal
        {
            get
            {
                return _itemSourceLocal;
            }
            set
            {
                _itemSourceLocal = value;
                OnPropertyChanged(() => ItemSourceLocal);
            }
        }

        public IEnumerable FileTypes
        {
            get
            {
                return _fileTypes;
            }
            set
            {
                _fileTypes = value;
                OnPropertyChanged(() => FileTypes);
            }
        }

        public EnumUIModel SelectedFileType
        {
            get
            {
                return _selectedFileType;
            }
            set
            {
                _selectedFileType = value;
                // LoadDataList runs before the change notification, so both collections are
                // already replaced when bindings see the new selection.
                LoadDataList();
                OnPropertyChanged(() => SelectedFileType);
            }
        }

        protected override void LoadDataList()
        {
            // No type selected means nothing to load.
            if (this.SelectedFileType == null)
                return;
            // The server list is fetched again for the selected type on every selection change.
            ItemSourceServer = _model.RemoteServerLibraries((ExpertisFileType)SelectedFileType.Value);
            switch ((ExpertisFileType)SelectedFileType.Value)
            {
                case ExpertisFileType.Assembly:
                    // The ObservableCollection constructor copies the list, so later changes to
                    // ItemSourceLocal alone do not reach _localAssemblies; AddItem therefore
                    // writes to both.
                    ItemSourceLocal = new ObservableCollection<FileInfo>(_localAssemblies);
                    break;
                case ExpertisFileType.Report:
                    ItemSourceLocal = new ObservableCollection<FileInfo>(_localReports);
                    break;
                case ExpertisFileType.Image:
                    ItemSourceLocal = new ObservableCollection<FileInfo>(_localImages);
                    break;
                case ExpertisFileType.Other:
                    ItemSourceLocal = new ObservableCollection<FileInfo>(_localOthers);
                    break;
            }
            // DataList is the default view over the server collection, so the filter compiled for
            // Business applies to the server items, not to the local files.
            this.DataList = CollectionViewSource.GetDefaultView(ItemSourceServer) as ListCollectionView;
        }

        protected override void InitialiseHeader()
        {
            base.InitialiseHeader();
            Header = LocalisationProvider.GetLocalisedText(Manager.Properties.TextResources.ServerFilesUpdate);
        }

        protected override void SetFilterMachine()
        {
            base.SetFilterMachine();
            List<string> properties = GetFilterableProperties();
            // The filter is compiled over the Business type from the property names returned by
            // GetFilterableProperties.
            this.Filter = FilterMachine.CompileFilterLambda(typeof(Business), properties);
        }

        protected override List<string> GetFilterableProperties()
        {
            // Only the Assembly property of each server item is searched.
            return new List<string>() { "Assembly" };
        }

        private void AddItem(object o)
        {
            string filter = string.Empty;
            switch ((ExpertisFileType)SelectedFileType.Value)
            {
                case ExpertisFileType.Image:
                    // The dialog filter is pairs of a label and a pattern joined by '|', with {0}
                    // and {1} replaced by localised names; for images this gives three
                    // single-extension entries and a final all-files entry.
                    filter = string.Format("{0} (*.ico)|*.ico|{0}(*.jpg)|*.jpg|{0}(*.bmp)|*.bmp|{1} (*.*)|*.*", LocalisationProvider.GetLocalisedText(Manager.Properties.TextResources.Images), LocalisationProvider.GetLocalisedText(Manager.Properties.TextResources.All));
                    break;
                case ExpertisFileType.Report:
                    filter = string.Format("{0} (*.rpt)|*.rpt|{1} (*.*)|*.*", LocalisationProvider.GetLocalisedText(Manager.Properties.TextResources.Reports), LocalisationProvider.GetLocalisedText(Manager.Properties.TextResources.All));
                    break;
                case ExpertisFileType.Assembly:
                    filter = string.Format("{0} (*.dll)|*.dll|{1} (*.*)|*.*",LocalisationProvider.GetLocalisedText(Manager.Properties.TextResources.Assemblies), LocalisationProvider.GetLocalisedText(Manager.Properties.TextResources.All));
                    break;
                case ExpertisFileType.Other:
                    // For Other the only entry is all files.
                    filter = string.Format("{0} (*.*)|*.*", LocalisationProvider.GetLocalisedText(Manager.Properties.TextResources.All));
                    break;
            }

            OpenFileDialog ofd = new OpenFileDialog()
            {
                Filter = filter,
                Multiselect = true
            };

            // If the dialog is cancelled, nothing is staged.
            if (ofd.ShowDialog() == DialogResult.OK)
            {
                foreach (string eParam in ofd.FileNames)
                {
                    // There is no duplicate check, so a file picked twice is staged twice and sent
                    // twice on Accept.
                    FileInfo fiChildFile = new FileInfo(eParam);

                    switch ((ExpertisFileType)SelectedFileType.Value)
                    {
                        case ExpertisFileType.Report:
                            _localReports.Add(fiChildFile);
                            break;
                        case ExpertisFileType.Assembly:
                            _localAssemblies.Add(fiChildFile);
                            break;
                        case ExpertisFileType.Image:
                            _localImages.Add(fiChildFile);
                            break;
                        case ExpertisFileType.Other:
                            _localOthers.Add(fiChildFile);
                            break;
                    }

                    // The shown collection is a separate copy, so the new file is added here as
                    // well for the list on screen to show it.
                    ItemSourceLocal.Add(fiChildFile);
                }
            }
        }
        private void Cancel(object o)
        {
            this.ClearLocalItems();
        }

        /// <summary>
        /// Clears the staged files of every type, not just the selected one, along with the shown
        /// collection.
        /// </summary>
        private void ClearLocalItems()
        {
            this.ItemSourceLocal.Clear();
            _localImages.Clear();
            _localAssemblies.Clear();
            _localReports.Clear();
            _localOthers.Clear();
        }

        /// <summary>
        /// Accept sends the staged files of all four types, whichever type is currently selected.
        /// </summary>
        private void Accept(object o)
        {
            this.UICursor = System.Windows.Input.Cursors.Wait;
            // Each staged FileInfo is converted with the type of the list it sits in, so a file
            // keeps the type under which it was added.
            List<ExpertisFile> oParams = new List<ExpertisFile>();
            foreach (FileInfo eParams in _localReports)
                oParams.Add(_model.GetExpertisFile(eParams, ExpertisFileType.Report));
            foreach (FileInfo eParams in _localAssemblies)
                oParams.Add(_model.GetExpertisFile(eParams,  ExpertisFileType.Assembly));
            foreach (FileInfo eParams in _localImages)
                oParams.Add(_model.GetExpertisFile(eParams, ExpertisFileType.Image));
            foreach (FileInfo eParams in _localOthers)
                oParams.Add(_model.GetExpertisFile(eParams, ExpertisFileType.Other));
            // All files go to the model in a single call, and staging is cleared only after that
            // call returns.
            _model.UpdateAndRecycle(oParams);
            ClearLocalItems();
            // The server list and its view are rebuilt for the selected type so the result of the
            // update shows up.
            ItemSourceServer = _model.RemoteServerLibraries((ExpertisFileType)SelectedFileType.Value);
            this.DataList = CollectionViewSource.GetDefaultView(ItemSourceServer) as ListCollectionView;
            this.UICursor = System.Windows.Input.Cursors.Arrow;
        }


        /// <summary>
        /// Deleting is always disabled for this workspace.
        /// </summary>
        public override bool CanExecuteDeleteCommand()
        {
            return false;
        }
    }
}

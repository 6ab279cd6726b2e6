/*
 * Shows a filterable list of programs and edits the selected one through pass-through properties.
 * It also loads and edits the reports, groups, actions and translations linked to that program,
 * one detail tab at a time. The constructor fills the list through LoadDataList. Selecting a
 * program raises change notifications for every pass-through property, clears AssemblyFullFileName
 * and calls LazyLoadInternal, which fills only the collection matching the current tab's Tag type.
 * Adding a detail item creates a link model (ProgramReport, GroupProgram or ActionProgram) in
 * ModelRepository, and deleting one removes that link model; both keep the matching collection in
 * step. Validity combines the base check with a rule that each new or changed translation fills
 * both text fields or neither.
 */
using System;
using System.Linq.Expressions;
using System.Linq;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using Manager.Models;
using Manager.Properties;
using Manager.UIModels;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Cyrinex.Expertis.Engine;
using System.Collections;
using Cyrinex.Expertis.Engine.DataObjects;
using System.Windows.Data;
using Action = Cyrinex.Expertis.Engine.SystemDataObjects.Action;
using Program = Cyrinex.Expertis.Engine.SystemDataObjects.Program;

namespace Manager.ViewModels
{
    public class ProgramsViewModel : FilterableWorkspaceViewModel
    {
        #region Members

        /// <summary>
        /// Detail-tab state: the selected items are written by the view through the properties
        /// below, and the collections are replaced wholesale by LazyLoadInternal rather than edited
        /// in place.
        /// </summary>
        private GroupUIModel _selectedGroup;
        private ObservableCollection<GroupUIModel> _groups;
        private ReportUIModel _selectedReport;
        private ObservableCollection<ReportUIModel> _reports;
        private ActionUIModel _selectedAction;
        private ObservableCollection<ActionUIModel> _actions;

        /// <summary>
        /// Starts empty and is reset to empty on every change of selected program, so a path chosen
        /// for one program never carries over to the next.
        /// </summary>
        private string _assemblyFullFileName = string.Empty;
        /// <summary>
        /// Cache for ProgramTypes, filled on first read.
        /// </summary>
        private IEnumerable _programTypes;

        #endregion

        #region Constructors

        /// <summary>
        /// The list is built at construction, so DataList already holds programs before the view
        /// makes any selection.
        /// </summary>
        public ProgramsViewModel()
        {
            LoadDataList();
        }

        #endregion

        #region Public properties

        /// <summary>
        /// Wraps the base SelectedItem, so it returns null both when nothing is selected and when
        /// the selected item is not a ProgramUIModel.
        /// </summary>
        public ProgramUIModel SelectedProgram
        {
            get
            {
                return SelectedItem as ProgramUIModel;
            }
            set
            {
                SelectedItem = value;
            }
        }

        public GroupUIModel SelectedGroup
        {
            get
            {
                return _selectedGroup;
            }
            set
            {
                _selectedGroup = value;
                OnPropertyChanged(() => SelectedGroup);
            }
        }

        public ObservableCollection<GroupUIModel> Groups
        {
            get
            {
                return _groups;
            }
            set
            {
                _groups = value;
                OnPropertyChanged(() => Groups);
            }
        }

        public ReportUIModel SelectedReport
        {
            get
            {
                return _selectedReport;
            }
            set
            {
                _selectedReport = value;
                OnPropertyChanged(() => SelectedReport);
            }
        }

        public ObservableCollection<ReportUIModel> Reports
        {
            get
            {
                return _reports;
            }
            set
            {
                _reports = value;
                OnPropertyChanged(() => Reports);
            }
        }

        public ActionUIModel SelectedAction
        {
            get
            {
                return _selectedAction;
            }
            set
            {
                _selectedAction = value;
                OnPropertyChanged(() => SelectedAction);
            }
        }

        public ObservableCollection<ActionUIModel> Actions
        {
            get
            {
                return _actions;
            }
            set
            {
                _actions = value;
                OnPropertyChanged(() => Actions);
            }
        }

        public IEnumerable ProgramTypes
        {
            get
            {
                // The enum list for ProgramType is built once on first access and then reused.
                return _programTypes ?? (_programTypes = EnumerateHelper.GetEnumList<ProgramType>());
            }
        }

        /// <summary>
        /// Pass-through pattern shared by the properties below: with no selected program the getter
        /// returns an empty string and the setter neither stores the value nor raises any
        /// notification.
        /// </summary>
        public string Alias
        {
            get
            {
                if (SelectedProgram != null)
                {
                    return SelectedProgram.Alias;
                }

                return string.Empty;
            }
            set
            {
                if (SelectedProgram != null)
                {
                    SelectedProgram.Alias = value;
                    NotifyDataChanged(() => Alias);
                }
            }
        }

        public string Caption
        {
            get
            {
                if (SelectedProgram != null)
                {
                    return SelectedProgram.Caption;
                }

                return string.Empty;
            }
            set
            {
                if (SelectedProgram != null)
                {
                    SelectedProgram.Caption = value;
                    NotifyDataChanged(() => Caption);
                }
            }
        }

        public string FormCaption
        {
            get
            {
                if (SelectedProgram != null)
                {
                    return SelectedProgram.FormCaption;
                }

                return string.Empty;
            }
            set
            {
                if (SelectedProgram != null)
                {
                    SelectedProgram.FormCaption = value;
                    NotifyDataChanged(() => FormCaption);
                }
            }
        }

        public string Assembly
        {
            get
            {
                if (SelectedProgram != null)
                {
                    return SelectedProgram.Assembly;
                }

                return string.Empty;
            }
            set
            {
                if (SelectedProgram != null)
                {
                    SelectedProgram.Assembly = value;
                    // Clearing Class through its own setter drops a class name chosen for the
                    // previous assembly and also raises the Class notification.
                    Class = null;
                    NotifyDataChanged(() => Assembly);
                }
            }
        }

        public string Class
        {
            get
            {
                if (SelectedProgram != null)
                {
                    return SelectedProgram.Class;
                }

                return string.Empty;
            }
            set
            {
                if (SelectedProgram != null)
                {
                    SelectedProgram.Class = value;
                    NotifyDataChanged(() => Class);
                }
            }
        }

        public string Image
        {
            get
            {
                if (SelectedProgram != null)
                {
                    return SelectedProgram.Image;
                }

                return string.Empty;
            }
            set
            {
                if (SelectedProgram != null)
                {
                    SelectedProgram.Image = value;
                    // This setter raises OnPropertyChanged, where the other pass-through setters
                    // call NotifyDataChanged.
                    OnPropertyChanged(() => Image);
                }
            }
        }

        public string Url
        {
            get
            {
                if (SelectedProgram != null)
                {
                    return SelectedProgram.Url;
                }

                return string.Empty;
            }
            set
            {
                if (SelectedProgram != null)
                {
                    SelectedProgram.Url = value;
                    NotifyDataChanged(() => Url);
                }
            }
        }

        public string Domain
        {
            get
            {
                if (SelectedProgram != null)
                {
                    return SelectedProgram.Domain;
                }

                return string.Empty;
            }
            set
            {
                if (SelectedProgram != null)
                {
                    SelectedProgram.Domain = value;
                    NotifyDataChanged(() => Domain);
                }
            }
        }

        public int Tipo
        {
            get
            {         
                // With no selected program the getter reports -1, and the setter stores nothing.
                if (SelectedProgram == null)
                {
                    return -1;
                }

                return SelectedProgram.Tipo;
            }
            set
            {
                if (SelectedProgram != null)
                {
                    SelectedProgram.Tipo = value;
                    NotifyDataChanged(() => Tipo);
                }
            }            
        }

        public string AssemblyFullFileName
        {
            get
            {
                return _assemblyFullFileName;
            }
            set
            {
                _assemblyFullFileName = value;
                OnPropertyChanged(() => AssemblyFullFileName);
            }
        }

        #endregion

        #region Base calls

        /// <summary>
        /// Fills the detail collection for the current tab only. The tab's Tag holds the UI model
        /// type that picks the branch, and collections for other tabs keep their previous contents
        /// until their tab is shown. Both a selected program and a selected tab are required.
        /// </summary>
        protected override void LazyLoadInternal()
        {
            if (SelectedProgram == null)
            {
                return;
            }

            if (SelectedTabItem == null)
            {
                return;
            }

            var selectedType = SelectedTabItem.Tag as Type;

            if (selectedType == typeof(ProgramTranslationUIModel))
            {
                UpdateTranslations();
            }

            if (selectedType == typeof(ReportUIModel))
            {
                // Only the link rows belonging to the selected program are kept.
                Predicate<ProgramReport> filterPredicate = pr => pr.IDPrograma.Equals(SelectedProgram.ProgramID);
                var programReports = ModelRepository.GetList<ProgramReport>(filterPredicate).ToList();

                // All reports are read once, so each link can be matched in memory instead of
                // querying per link.
                var allReports = ModelRepository.GetList<Report>().ToList();

                var ReportList = new List<ReportUIModel>();

                foreach (var newProgramReport in programReports)
                {
                    // First throws InvalidOperationException if a link names an IDInforme absent
                    // from allReports. Example: links to reports A and C, with reports A, B and C
                    // loaded, give Reports [A, C] in link order.
                    ReportList.Add(new ReportUIModel(allReports.First(rep => rep.IDInforme.Equals(newProgramReport.IDInforme))));
                }

                Reports = new ObservableCollection<ReportUIModel>(ReportList);
            }

            if (selectedType == typeof(GroupUIModel))
            {
                Predicate<GroupProgram> filterPredicate = gp => gp.IDPrograma.Equals(SelectedProgram.ProgramID);
                // The link filter and the two key selectors, link IDGrupo and group IDGrupo, are
                // handed to GetRelationalModels, whose Group results are wrapped below.
                var relatedGroups = ModelRepository.GetRelationalModels<Group, GroupProgram>(filterPredicate,
                                                                                              gp => gp.IDGrupo,
                                                                                              g => g.IDGrupo);

                Groups = new ObservableCollection<GroupUIModel>(relatedGroups.Select(itemGroup => new GroupUIModel(itemGroup)).ToList());
            }

            if (selectedType == typeof(ActionUIModel))
            {
                Predicate<ActionProgram> filterPredicate = ap => ap.IDPrograma.Equals(SelectedProgram.ProgramID);
                // Same approach as for groups, using IDAction as the key on both the link and the
                // action.
                var relatedActions = ModelRepository.GetRelationalModels<Action, ActionProgram>(filterPredicate,
                                                                                                 ap => ap.IDAction,
                                                                                                 a => a.IDAction);

                Actions = new ObservableCollection<ActionUIModel>(relatedActions.Select(itemAction => new ActionUIModel(itemAction)).ToList());
            }
        }

        /// <summary>
        /// The Tag of the selected tab, read as a Type; it is null when no tab is selected or when
        /// the Tag is not a Type.
        /// </summary>
        public override Type CurrentDetailType
        {
            get
            {
                if (SelectedTabItem == null)
                {
                    return null;
                }

                return SelectedTabItem.Tag as Type;
            }
        }

        protected override void InitialiseHeader()
        {
            base.InitialiseHeader();
            Header = LocalisationProvider.GetLocalisedText(TextResources.Programs);
        }

        protected override void SetFilterMachine()
        {
            base.SetFilterMachine();

            var filterableProperties = GetFilterableProperties();
            // The filter is compiled against ProgramUIModel, using the property names returned by
            // GetFilterableProperties.
            Filter = FilterMachine.CompileFilterLambda(typeof(ProgramUIModel), filterableProperties);
        }

        protected override List<string> GetFilterableProperties()
        {
            // These strings are property names resolved on ProgramUIModel by the filter machine,
            // so renaming one of those properties requires changing it here too. AssemblyDisplay
            // and ClassDisplay are listed rather than Assembly and Class.
            return new List<string> { "Alias", 
                                      "Caption", 
                                      "FormCaption", 
                                      "AssemblyDisplay",
                                      "ClassDisplay",
                                      "Url",
                                      "Domain"
                                    };
        }

        protected override void OnSelectedItemChanged()
        {
            base.OnSelectedItemChanged();

            // The pass-through properties read from SelectedProgram, so each one must be re-raised
            // for bindings to show the newly selected program.
            OnPropertyChanged(() => Alias);
            OnPropertyChanged(() => Caption);
            OnPropertyChanged(() => FormCaption);
            OnPropertyChanged(() => Assembly);
            OnPropertyChanged(() => Class);
            OnPropertyChanged(() => Url);
            OnPropertyChanged(() => Domain);
            OnPropertyChanged(() => Tipo);
            OnPropertyChanged(() => Image);

            AssemblyFullFileName = string.Empty; //We must reset this variable when a new Program is selected instead of calling just NotifyDataChanged().

            // Reloads the detail collection of the current tab for the new selection.
            LazyLoadInternal();
        }

        protected override void LoadDataList()
        {
            // Programs are wrapped in UI models and sorted by FormCaption before the view is
            // built. The resulting List<ProgramUIModel> is the SourceCollection that
            // AddNewEntityBase later casts and appends to.
            var programs = ModelRepository.GetList<Program>().Select(program => new ProgramUIModel(program)).OrderBy(item => item.FormCaption).ToList();
            DataList = new ListCollectionView(programs);
        }

        public override void RefreshView()
        {
            base.RefreshView();
            // The list is rebuilt after the base refresh, so DataList becomes a new view over
            // freshly read programs.
            LoadDataList();
        }

        /// <summary>
        /// A null propertyName validates every rule; currently only Caption has one. Example:
        /// ValidateProperty("Caption") with an empty caption returns the localised
        /// TitleIsCompulsory text, while ValidateProperty("Alias") returns null. Because Caption
        /// reads as empty when no program is selected, validating Caption with no selection also
        /// reports the error.
        /// </summary>
        public override string ValidateProperty(string propertyName)
        {
            // Cleared first so that an error from an earlier call is not returned for a property
            // that is now valid.
            ValidationError = null;

            if (ValidationError == null)
            {
                if ((propertyName == null) || (propertyName == "Caption"))
                {
                    if (string.IsNullOrEmpty(Caption))
                    {
                        ValidationError = LocalisationProvider.GetLocalisedText(TextResources.TitleIsCompulsory);
                    }
                }
            }

            return ValidationError;
        }

        protected override void AddNewEntityBase()
        {
            var newProgram = ModelRepository.GetNewModel<Program>();
            // The new model is wrapped and initialised, then appended directly to the list behind
            // DataList; this relies on LoadDataList having built that list as a
            // List<ProgramUIModel>.
            var newProgramUiModel = new ProgramUIModel(newProgram);
            newProgramUiModel.InitialiseNewData();
            ((IList<ProgramUIModel>)DataList.SourceCollection).Add(newProgramUiModel);

            // Selecting it here makes the pass-through properties edit the new program.
            SelectedProgram = newProgramUiModel;

            // The current filter text is re-applied so that the view reflects the added item, and
            // the current position then moves to the last row.
            ApplyFilter(Filter.FilterText);
            DataList.MoveCurrentToLast();

            AppManager.NotifyDataChanged();
        }

        /// <summary>
        /// For each item, creates a link model that carries both the item's ID and the selected
        /// program's ID, then adds the item to the matching detail collection. Items of other types
        /// are skipped, and with no selected program nothing is created.
        /// </summary>
        protected override void AddNewEntityDetail(IList iList)
        {
            if (SelectedProgram == null)
            {
                return;
            }

            foreach (var item in iList)
            {
                if (item is ReportUIModel)
                {
                    var newProgramReport = ModelRepository.GetNewModel<ProgramReport>();
                    newProgramReport.IDInforme = ((ReportUIModel)item).ReportID;
                    newProgramReport.IDPrograma = SelectedProgram.ProgramID;
                    WorkspaceHelper.AddItemToList(Reports, (ReportUIModel)item);
                }
                else if (item is GroupUIModel)
                {
                    var newGroupProgram = ModelRepository.GetNewModel<GroupProgram>();
                    newGroupProgram.IDGrupo = ((GroupUIModel)item).GroupID;
                    newGroupProgram.IDPrograma = SelectedProgram.ProgramID;
                    WorkspaceHelper.AddItemToList(Groups, (GroupUIModel)item);
                }
                else if (item is ActionUIModel)
                {
                    var newActionProgram = ModelRepository.GetNewModel<ActionProgram>();
                    newActionProgram.IDAction = ((ActionUIModel)item).ActionID;
                    newActionProgram.IDPrograma = SelectedProgram.ProgramID;
                    WorkspaceHelper.AddItemToList(Actions, (ActionUIModel)item);
                }
            }
        }

        /// <summary>
        /// Método que borra el item seleccionado de las listas de Informes, Acciones o Grupos según la pestaña seleccionado
        /// </summary>
        protected override void DeleteCurrentDetailSelectedItem()
        {
            base.DeleteCurrentDetailSelectedItem();

            if (SelectedTabItem == null)
            {
                return;
            }

            var currentSelectedType = SelectedTabItem.Tag as Type;

            if (currentSelectedType == null)
            {
                return;
            }
            
            // The link is found by matching both the report ID and the program ID. If no such link
            // exists, the method returns before the collection is touched or any change is
            // signalled.
            if (currentSelectedType == typeof(ReportUIModel) && SelectedReport != null)
            {
                Predicate<ProgramReport> predicate = pr => pr.IDInforme == SelectedReport.ReportID && pr.IDPrograma == SelectedProgram.ProgramID;
                var progReportToDelete = ModelRepository.GetModel(predicate);

                if (progReportToDelete == null)
                {
                    return;
                }

                ModelRepository.DeleteModel(progReportToDelete);

                Reports.Remove(SelectedReport);
                AppManager.NotifyDataChanged();
            }

            if (currentSelectedType == typeof(ActionUIModel) && SelectedAction != null)
            {
                // Same lookup as for reports, keyed on the action ID and the program ID.
                Predicate<ActionProgram> predicate = pr => pr.IDAction == SelectedAction.ActionID && pr.IDPrograma == SelectedProgram.ProgramID;
                var progActionToDelete = ModelRepository.GetModel(predicate);

                if (progActionToDelete == null)
                {
                    return;
                }

                ModelRepository.DeleteModel(progActionToDelete);

                Actions.Remove(SelectedAction);
                AppManager.NotifyDataChanged();
            }

            if (currentSelectedType == typeof(GroupUIModel) && SelectedGroup != null)
            {
                // Same lookup as the other tabs, keyed on the group ID and the program ID.
                Predicate<GroupProgram> predicate = pr => pr.IDGrupo == SelectedGroup.GroupID && pr.IDPrograma == SelectedProgram.ProgramID;
                var groupProgramToDelete = ModelRepository.GetModel(predicate);

                ModelRepository.DeleteModel(groupProgramToDelete);

                Groups.Remove(SelectedGroup);
                AppManager.NotifyDataChanged();
            }
        }

        /// <summary>
        /// Gets the related elements from WorkspaceHelper for the three detail types, using the
        /// current collection for each; any other type gives null.
        /// </summary>
        protected override IList GetTypeRelatedElements(Type type)
        {
            if (type == typeof(ReportUIModel))
            {
                return WorkspaceHelper.GetTypeRelatedElements<ReportUIModel, Report>(Reports);
            }
            else if (type == typeof(GroupUIModel))
            {
                return WorkspaceHelper.GetTypeRelatedElements<GroupUIModel, Group>(Groups);
            }
            else if (type == typeof(ActionUIModel)) 
            {
                return WorkspaceHelper.GetTypeRelatedElements<ActionUIModel, Action>(Actions);
            }

            return null;
        }

        public override bool IsValid
        {
            get
            {
                return (base.IsValid) && (IsValidTranslations());
            }
        }

        /// <summary>
        /// Checks every ProgramTraslation in the repository whose state is New or Modified,
        /// whichever program it belongs to. A translation fails when exactly one of Traduccion and
        /// TraduccionForm is empty. Example: "x" with "" fails, while "" with "" passes.
        /// </summary>
        private bool IsValidTranslations()
        {
            Predicate<ProgramTraslation> predicate = pt => pt.State == DataObjectState.New || pt.State == DataObjectState.Modified;
            var translations = ModelRepository.GetList(predicate);

            foreach (var translation in translations)
            {
                if ((string.IsNullOrEmpty(translation.Traduccion) && !string.IsNullOrEmpty(translation.TraduccionForm))
                    || (!string.IsNullOrEmpty(translation.Traduccion) && string.IsNullOrEmpty(translation.TraduccionForm)))
                {
                    return false;
                }
            }

            return true;
        }

        /// <summary>
        /// After the base deletion, the detail collections are emptied so the view no longer shows
        /// items of the removed program; each collection is checked because a tab that was never
        /// opened leaves its collection null.
        /// </summary>
        protected override void DeleteCurrentSelectedItem()
        {
            base.DeleteCurrentSelectedItem();

            if (Reports != null)
            {
                Reports.Clear();
            }
            if (Groups != null)
            {
                Groups.Clear();
            }
            if (Actions != null)
            {
                Actions.Clear();
            }
            if (Translations != null)
            {
                Translations.Clear();
            }
        }

        #endregion

        #region Translations

        /// <summary>
        /// Builds one row per language: the existing translations of the selected program, plus a
        /// new placeholder row for each language that has none, all ordered by LanguageDisplay.
        /// Example: with languages es, en and fr and only an es translation stored, the list holds
        /// the stored es row and placeholders for en and fr.
        /// </summary>
        public virtual void UpdateTranslations()
        {
            if (SelectedProgram == null)
            {
                return;
            }

            var translations = ModelRepository.GetList<ProgramTraslation>(pt => pt.IDPrograma.Equals(SelectedProgram.ProgramID));

            var translationsList = translations.Select(itemTrans => new ProgramTranslationUIModel(itemTrans));
            // Languages are kept only when none of the program's translations has their IDIdioma.
            var extraLanguages = ModelRepository.GetList<Language>(language => !translations.Any(translation => translation.IDIdioma == language.IDIdioma));

            var processedExtraLanguages = FillTranslations(SelectedProgram.ProgramID, extraLanguages);

            var extraList = translationsList.Concat(processedExtraLanguages)
                                            .OrderBy(item => item.LanguageDisplay);

            // The sequence is enumerated here, so the placeholder models from FillTranslations are
            // created at this point.
            Translations = new ObservableCollection<TranslationUIModel>(extraList.Cast<TranslationUIModel>());
        }

        /// <summary>
        /// An iterator, so one ProgramTranslationUIModel per language is created only as the caller
        /// enumerates; the actionId parameter receives the program's ID.
        /// </summary>
        private IEnumerable<ProgramTranslationUIModel> FillTranslations(Guid actionId, IEnumerable<Language> langList)
        {
            foreach (var lang in langList)
            {
                yield return new ProgramTranslationUIModel(lang.IDIdioma, actionId);
            }
        }

        #endregion
    }
}

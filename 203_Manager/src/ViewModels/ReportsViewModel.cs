/*
 * Provides the editing workspace for reports: it lists every report, exposes the selected report's
 * fields for binding, validates them, and manages the programs, groups and translations linked to
 * the selected report. LoadDataList builds a name-sorted view of ReportUIModel wrappers, and the
 * base class's SelectedItem drives the wrapper properties such as Alias and ReportName. Detail
 * collections are filled only when their tab is opened: LazyLoadInternal reads the Type stored in
 * the selected tab's Tag. Adding and deleting details create or remove ProgramReport and
 * GroupReport link records keyed by the report's ReportID.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Linq.Expressions;
using System.Collections.ObjectModel;
using System.Windows.Data;
using Cyrinex.Expertis.Engine.BE;
using Manager.Models;
using Manager.UIModels;
using Manager.Properties;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.DataObjects;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Manager.ViewModels;
using Program = Cyrinex.Expertis.Engine.SystemDataObjects.Program;

namespace Manager.ViewModels
{
    public class ReportsViewModel : FilterableWorkspaceViewModel
    {
        #region Private members

        private IEnumerable _reportTypes;
        private ProgramUIModel _selectedProgram;
        /// <summary>
        /// Stays null until the programs tab is lazily loaded, which is why
        /// DeleteCurrentSelectedItem null-checks it before clearing.
        /// </summary>
        private ObservableCollection<ProgramUIModel> _programas;
        private GroupUIModel _selectedGroup;
        /// <summary>
        /// Stays null until the groups tab is lazily loaded; it is replaced as a whole on each
        /// load, not merged.
        /// </summary>
        private ObservableCollection<GroupUIModel> _groups;

        #endregion

        #region Ctors

        public ReportsViewModel()
        {
            // The list is loaded once at construction, so a new instance always starts with the
            // current repository contents.
            LoadDataList();
        }

        #endregion
        
        #region Overrides of WorkspaceViewModel

        protected override void LoadDataList()
        {
            // Each Report entity is wrapped in a ReportUIModel and the wrappers are ordered by
            // Name, so the grid starts alphabetical.
            var q = from report in ModelRepository.GetList<Report>()
                    select (new ReportUIModel(report)) into item
                    orderby item.Name
                    select item;

            List<ReportUIModel> list = q.ToList();
            // The view wraps a plain List, which raises no change events, so later additions must
            // refresh the view themselves, as AddNewEntityBase does through ApplyFilter.
            DataList = new ListCollectionView(list);
        }

        protected override void OnSelectedItemChanged()
        {
            // The wrapper properties below all read from SelectedReport, so each must be
            // re-announced here or bound controls would keep showing the previous report's values.
            base.OnSelectedItemChanged();
            OnPropertyChanged(() => Alias);
            OnPropertyChanged(() => ReportName);
            OnPropertyChanged(() => ReportDisplay);
            OnPropertyChanged(() => ReportTypeID);
            OnPropertyChanged(() => Printer);
            OnPropertyChanged(() => LinkField);
        }

        protected override void InitialiseHeader()
        {
            base.InitialiseHeader();
            Header = LocalisationProvider.GetLocalisedText(TextResources.Reports);
        }

        protected override void SetFilterMachine()
        {
            base.SetFilterMachine();
            List<string> props = GetFilterableProperties();
            // The names are passed as strings together with typeof(ReportUIModel), so renaming a
            // ReportUIModel property means updating GetFilterableProperties as well.
            Filter = FilterMachine.CompileFilterLambda(typeof(ReportUIModel), props);
        }

        protected override List<string> GetFilterableProperties()
        {
            // Search text is matched against these three fields only; Printer and LinkField are
            // not searchable.
            return new List<string> { "Alias", "ReportDisplay", "ReportName" };
        }

        protected override void AddNewEntityBase()
        {
            Report report = ModelRepository.GetNewModel<Report>();
            var model = new ReportUIModel(report);
            // The cast on the next line requires DataList's source to be the List<ReportUIModel>
            // created in LoadDataList; replacing that source type would break adding.
            model.InitialiseNewData();
            ((List<ReportUIModel>)DataList.SourceCollection).Add(model);
            SelectedReport = model;
            // Re-running the current filter text refreshes the view so the appended item appears,
            // keeping the user's search.
            ApplyFilter(Filter.FilterText);
            // The new item is appended at the end of the source, not sorted by name, so moving to
            // the last entry lands on it.
            DataList.MoveCurrentToLast();
            NotifyDataChanged();
        }

        protected override IList GetTypeRelatedElements(Type type)
        {
            // The requested detail type selects which current collection is passed to the helper;
            // for example, opening the add dialog on the groups tab passes Groups.
            if (type == typeof(ProgramUIModel))
            {
                return WorkspaceHelper.GetTypeRelatedElements<ProgramUIModel, Program>(Programs);
            }
            if (type == typeof(GroupUIModel))
            {
                return WorkspaceHelper.GetTypeRelatedElements<GroupUIModel, Group>(Groups);
            }

            // Any other detail type yields null, meaning this workspace offers nothing to add for
            // it.
            return null;
        }

        protected override void AddNewEntityDetail(IList iList)
        {
            // Links need a report ID, so nothing is created while no report is selected.
            if (SelectedReport == null) return;

            foreach (var item in iList)
            {
                if (item is GroupUIModel)
                {
                    GroupReport groupReport = ModelRepository.GetNewModel<GroupReport>();
                    // The link record pairs the chosen group's ID with the selected report's
                    // ReportID; the group is then shown in the tab through the helper.
                    groupReport.IDGrupo = ((GroupUIModel)item).GroupID;
                    groupReport.IDInforme = SelectedReport.ReportID;
                    WorkspaceHelper.AddItemToList(Groups, (GroupUIModel)item);
                }
                else if (item is ProgramUIModel)
                {
                    ProgramReport programReport = ModelRepository.GetNewModel<ProgramReport>();
                    // Here the program ID comes from the wrapped Program entity rather than the
                    // wrapper itself.
                    programReport.IDPrograma = ((ProgramUIModel)item).Program.IDPrograma;
                    programReport.IDInforme = SelectedReport.ReportID;
                    WorkspaceHelper.AddItemToList(Programs, (ProgramUIModel)item);
                }
            }
        }

        protected override void DeleteCurrentDetailSelectedItem()
        {
            base.DeleteCurrentDetailSelectedItem();
            if (SelectedTabItem == null) return;

            // Each detail tab stores the Type of the UI model it lists in its Tag; that Type
            // decides which link table is touched.
            Type type = SelectedTabItem.Tag as Type;

            if (type == null) return;

            if (type == typeof(ProgramUIModel) && (SelectedReport != null) && (SelectedProgram != null))
            {
                // This branch checks both SelectedReport and SelectedProgram, so it runs only
                // when a program row is selected.
                ProgramReport report = ModelRepository.GetModel<ProgramReport>(pr => pr.IDInforme == SelectedReport.ReportID && pr.IDPrograma == SelectedProgram.ProgramID);
                // When no matching link row exists the method returns at once, leaving the list
                // untouched and skipping the group branch.
                if (report == null) return;
                ModelRepository.DeleteModel(report);
                Programs.Remove(SelectedProgram);
                // The entity is deleted first and only then removed from the on-screen collection,
                // so the display follows the repository.
                AppManager.NotifyDataChanged();
            }

            if (type == typeof(GroupUIModel) && (SelectedGroup != null) && (SelectedReport != null))
            {
                // This branch checks both SelectedGroup and SelectedReport, so it runs only when
                // a report is selected.
                GroupReport report = ModelRepository.GetModel<GroupReport>(gr => gr.IDGrupo == SelectedGroup.GroupID && gr.IDInforme == SelectedReport.ReportID);
                if (report == null) return;
                ModelRepository.DeleteModel(report);
                Groups.Remove(SelectedGroup);
                AppManager.NotifyDataChanged();
            }
        }

        public override string ValidateProperty(string propertyName)
        {
            // Clearing first ensures an earlier error does not survive a successful check.
            ValidationError = null;

            // A null propertyName validates every field; ReportDisplay is checked before
            // ReportName, so with both empty the description message is the one returned.
            if (ValidationError == null && (propertyName == null || propertyName == "ReportDisplay"))
            {
                if (string.IsNullOrEmpty(ReportDisplay))
                {
                    ValidationError = LocalisationProvider.GetLocalisedText(TextResources.DescriptionIsCompulsory);
                }
            }

            if (ValidationError == null && (propertyName == null || propertyName == "ReportName"))
            {
                if (string.IsNullOrEmpty(ReportName))
                {
                    ValidationError = LocalisationProvider.GetLocalisedText(TextResources.NameIsCompulsory);
                }
            }

            // Returns null when all checked fields are valid, otherwise the first localised error
            // found.
            return ValidationError;
        }

        #endregion

        #region Report properties

        public ReportUIModel SelectedReport
        {
            // The "as" cast gives null when nothing, or a non-report item, is selected; every
            // wrapper property relies on that null.
            get { return SelectedItem as ReportUIModel;}
            set { SelectedItem = value; }
        }

        public IEnumerable ReportTypes
        {
            get
            {
                // The enum list is built on first access and cached for the life of the view
                // model.
                if (_reportTypes == null)
                {
                    _reportTypes = EnumerateHelper.GetEnumList<Cyrinex.Expertis.Engine.ReportType>();
                }
                return _reportTypes;
            }
        }
        /// <summary>
        /// Getter falls back to an empty string with no selection; setter writes through to the
        /// selected wrapper and flags unsaved data, and is silently ignored when nothing is
        /// selected.
        /// </summary>
        public string Alias
        {
            get
            {
                if (SelectedReport != null)
                    return SelectedReport.Alias;
                return string.Empty;
            }
            set
            {
                if (SelectedReport != null)
                {
                    SelectedReport.Alias = value;
                    NotifyDataChanged(() => Alias);
                }
            }
        }

        public string ReportName
        {
            get
            {
                if (SelectedReport != null)
                    return SelectedReport.ReportName;
                return string.Empty;
            }
            set
            {
                if (SelectedReport != null)
                {
                    SelectedReport.ReportName = value;
                    NotifyDataChanged(() =>ReportName);
                }
            }
        }

        public string ReportDisplay
        {
            get
            {
                if (SelectedReport != null)
                    return SelectedReport.ReportDisplay;
                return string.Empty;
            }
            set
            {
                if (SelectedReport != null)
                {
                    SelectedReport.ReportDisplay = value;
                    NotifyDataChanged(() =>ReportDisplay);
                }
            }
        }

        public string Printer
        {
            get
            {
                if (SelectedReport != null)
                    return SelectedReport.Printer;
                return string.Empty;
            }
            set
            {
                if (SelectedReport != null)
                {
                    SelectedReport.Printer = value;
                    NotifyDataChanged(() => Printer);
                }
            }
        }

        public string LinkField
        {
            get
            {
                if (SelectedReport != null)
                    return SelectedReport.LinkField;
                return string.Empty;
            }
            set
            {
                if (SelectedReport != null)
                {
                    SelectedReport.LinkField = value;
                    NotifyDataChanged(() => LinkField);
                }
            }
        }

        public int ReportTypeID
        {
            get
            {
                if (SelectedReport != null)
                    return SelectedReport.ReportTypeID;
                // Returns -1 rather than a valid type ID when no report is selected.
                return -1;
            }
            set
            {
                if (SelectedReport != null)
                {
                    SelectedReport.ReportTypeID = value;
                    NotifyDataChanged(() => ReportTypeID);
                }
            }
        }

        public ProgramUIModel SelectedProgram
        {
            get { return _selectedProgram; }
            set
            {
                _selectedProgram = value;
                OnPropertyChanged(() => SelectedProgram);
            }
        }

        public ObservableCollection<ProgramUIModel> Programs
        {
            get { return _programas; }
            set 
            {
                _programas = value;
                OnPropertyChanged(() => Programs);
            }
        }

        public GroupUIModel SelectedGroup
        {
            get { return _selectedGroup; }
            set 
            {
                _selectedGroup = value;
                OnPropertyChanged(() => SelectedGroup);
            }
        }

        public ObservableCollection<GroupUIModel> Groups
        {
            get { return _groups; }
            set 
            {
                _groups = value;
                OnPropertyChanged(() => Groups);
            }
        }

        #endregion

        #region Delete actions

        protected override void DeleteCurrentSelectedItem()
        {
            base.DeleteCurrentSelectedItem();
            // After the base removes the report, its detail lists are emptied so the tabs do not
            // keep showing rows of the deleted report.
            if (Programs != null) Programs.Clear();
            if (Groups != null) Groups.Clear();
            if (Translations != null) Translations.Clear();
        }

        #endregion

        #region LazyLoad

        protected override void LazyLoadInternal()
        {
            // Detail loading needs both a report to query by and an open tab to decide what to
            // load.
            if (SelectedReport == null) return;
            if (SelectedTabItem == null) return;

            Type type = SelectedTabItem.Tag as Type;


            if (type == typeof(ProgramUIModel))
            {
                // Fetches the report's link rows, then all programs, and maps each link to its
                // program in memory.
                List<ProgramReport> Pgrs = ModelRepository.GetList<ProgramReport>(pr => pr.IDInforme.Equals(SelectedReport.ReportID)).ToList();
                List<Program> programas = ModelRepository.GetList<Program>().ToList();
                List<ProgramUIModel> listsProgramas = new List<ProgramUIModel>();
                foreach (ProgramReport newProgramReport in Pgrs)
                {
                    // First requires a program whose IDPrograma matches the link; with no match it
                    // throws InvalidOperationException.
                    listsProgramas.Add(new ProgramUIModel(programas.First(prog => prog.IDPrograma.Equals(newProgramReport.IDPrograma))));
                }
                Programs = new ObservableCollection<ProgramUIModel>(listsProgramas);
            }

            if (type == typeof(GroupUIModel))
            {

                // Groups are selected through the GroupReport rows for this report, matched on
                // IDGrupo.
                var q = ModelRepository.
                        GetRelationalModels<Group, GroupReport>(
                        gr => gr.IDInforme.Equals(SelectedReport.ReportID),
                        gr => gr.IDGrupo,
                        g => g.IDGrupo);

                Groups = new ObservableCollection<GroupUIModel>(
                    (from itemGroup in q
                    select (new GroupUIModel(itemGroup))).ToList());

            }

            if (type == typeof(ReportTranslationUIModel))
            {
                // Translations are rebuilt by UpdateTranslations, which callers may also invoke
                // directly.
                UpdateTranslations();
            }
        }

        public virtual void UpdateTranslations()
        {
            if (SelectedReport == null) return;

            // The report's existing translation rows become editable entries below.
            IEnumerable<ReportTraslation> translations = ModelRepository.GetList<ReportTraslation>(rt => rt.IDInforme.Equals(SelectedReport.ReportID));

            IEnumerable<ReportTranslationUIModel> repTranslations =
                from itemTrans in translations
                select new ReportTranslationUIModel(itemTrans);

            // Only languages without a translation for this report are kept; for example, with
            // languages A, B and C and an existing translation for B, this yields A and C.
            IEnumerable<Language> languages = ModelRepository.GetList<Language>(language => !translations.Any(translation => translation.IDIdioma == language.IDIdioma));
            // Placeholders are created for the missing languages, so each language in the result
            // appears once.
            IEnumerable<ReportTranslationUIModel> newTranslations = FillTranslations(SelectedReport.ReportID, languages);

            // Existing and new entries are merged and sorted by language display text; in the
            // example above the result is A (new), B (existing), C (new) when ordered that way.
            var q = from item in repTranslations.Concat(newTranslations)
                    orderby item.LanguageDisplay
                    select item;

            // Building the collection enumerates the deferred queries and the FillTranslations
            // iterator at this point.
            Translations = new ObservableCollection<TranslationUIModel>(q.Cast<TranslationUIModel>());
        }

        /// <summary>
        /// Lazily yields one empty translation per language, each already bound to the given report
        /// ID.
        /// </summary>
        private IEnumerable<ReportTranslationUIModel> FillTranslations(Guid reportId, IEnumerable<Language> langList)
        {
            foreach (Language lang in langList)
            {
                ReportTranslationUIModel repTranslation = new ReportTranslationUIModel(lang.IDIdioma, reportId);
                yield return repTranslation;
            }
        }

        #endregion
    }
}

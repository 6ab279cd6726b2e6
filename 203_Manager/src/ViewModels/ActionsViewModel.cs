/*
 * Lists every action for editing, exposes the selected action's fields for binding, and loads the
 * programs, groups or translations linked to it for the active detail tab. The constructor builds
 * DataList sorted by ActionDisplay. Changing the selection raises change notifications for every
 * forwarding accessor, clears AssemblyFullFileName and reloads the detail list that matches the
 * Type stored in SelectedTabItem.Tag. Adding details requests a new link model from the
 * repository, sets its IDs and appends the item to the matching local collection. Removing a
 * detail deletes the link model, removes the item and notifies AppManager. Accessors return an
 * empty string or -1 while nothing is selected.
 */
namespace Manager.ViewModels
{
    using System;
    using System.Collections;
    using System.Collections.Generic;
    using System.Collections.ObjectModel;
    using System.Linq;
    using System.Windows.Data;

    using Manager.Models;
    using Manager.UIModels;
    using Properties;

    using Cyrinex.Expertis.Engine;
    using Cyrinex.Expertis.Engine.DataObjects;
    using Cyrinex.Expertis.Engine.SystemDataObjects;
    using Program = Cyrinex.Expertis.Engine.SystemDataObjects.Program;

    public class ActionsViewModel : FilterableWorkspaceViewModel
    {
        #region Constructors

        /// <summary>
        /// Builds DataList during construction, so the list has its rows as soon as the view model
        /// exists.
        /// </summary>
        public ActionsViewModel()
        {
            LoadDataList();
        }
        #endregion
        #region Properties & Fields - Non-Public

        /// <summary> Backing field for property ActionProgramTypes </summary>
        private IEnumerable _actionProgramTypes;

        /// <summary> Backing field for property SelectedGroup </summary>
        private GroupUIModel _selectedGroup;

        /// <summary> Backing field for property Groups </summary>
        private ObservableCollection<GroupUIModel> _groups;

        /// <summary> Backing field for property SelectedProgram </summary>
        private ProgramUIModel _selectedProgram;

        /// <summary> Backing field for property Programs </summary>
        private ObservableCollection<ProgramUIModel> _programs;


        /// <summary>
        /// Starts empty and is set back to empty on every selection change in
        /// OnSelectedItemChanged.
        /// </summary>
        private string _assemblyFullFileName = string.Empty;

        #endregion
        #region Properties & Fields - Public

        public ActionUIModel SelectedAction
        {
            // The "as" cast yields null when nothing is selected or the selection is not an
            // ActionUIModel, and every accessor below tests for that null.
            get { return SelectedItem as ActionUIModel; }
            
            set { SelectedItem = value; }
        }

        public override Type CurrentDetailType
        {
            get
            {
                if (SelectedTabItem == null)
                {
                    return null;
                }
                // Null when the selected tab's Tag is not a Type, and also when no tab is
                // selected.
                return SelectedTabItem.Tag as Type;
            }
        }

        #endregion

        #region Methods

        protected override void LoadDataList()
        {
            // Wraps each Action model in an ActionUIModel and sorts by ActionDisplay with the
            // default string comparer; ToList materialises the sorted result once.
            var actionList = Models.ModelRepository.GetList<Cyrinex.Expertis.Engine.SystemDataObjects.Action>().Select(action => new ActionUIModel(action)).OrderBy(item => item.ActionDisplay).ToList();

            
            // The view wraps a List<ActionUIModel>, which AddNewEntityBase depends on when it
            // casts SourceCollection to IList<ActionUIModel>.
            DataList = new ListCollectionView(actionList);
        }

        protected override void InitialiseHeader()
        {
            base.InitialiseHeader();
            Header = LocalisationProvider.GetLocalisedText(TextResources.Actions);
        }
        
        protected override void SetFilterMachine()
        {
            base.SetFilterMachine();

            var propertiesNames = GetFilterableProperties();

            // The filter is built against ActionUIModel using the names from
            // GetFilterableProperties, so those names must exist on that type.
            Filter = FilterMachine.CompileFilterLambda(typeof(ActionUIModel), propertiesNames);
        }

        protected override List<string> GetFilterableProperties()
        {
            // These names are plain strings matched against ActionUIModel properties, so renaming
            // any of those properties requires changing this list too.
            return new List<string> { "ActionDisplay", "AssemblyDisplay", "ClassDisplay" };
        }

        protected override void OnSelectedItemChanged()
        {
            base.OnSelectedItemChanged();

            // Every accessor that forwards to SelectedAction is re-announced so that bound
            // controls read the new selection's values instead of the old ones.
            OnPropertyChanged(() => ActionDisplay);
            OnPropertyChanged(() => Image);
            OnPropertyChanged(() => Assembly);
            OnPropertyChanged(() => Class);
            OnPropertyChanged(() => ActionProgramType);
            OnPropertyChanged(() => GroupIndex);
            OnPropertyChanged(() => OrderInGroup);

            AssemblyFullFileName = string.Empty;

            // Reloads only the detail collection for the tab that is currently open, so other tabs
            // keep whatever they last loaded.
            LazyLoadInternal();
        }

        protected override void LazyLoadInternal()
        {
            if (SelectedAction == null)
            {
                return;
            }

            if (SelectedTabItem == null)
            {
                return;
            }

            // Only one of the three branches below can run, because the tag holds a single Type;
            // any other tag type loads nothing.
            var currentCardType = SelectedTabItem.Tag as Type;

            if (currentCardType == typeof(ActionTranslationUIModel))
            {
                UpdateTranslations();							
            }
            if (currentCardType == typeof(ProgramUIModel))
            {
                Predicate<ActionProgram> filterActionProgram = ap => ap.IDAction.Equals(SelectedAction.ActionID);
                // Gets the action-to-program links for the selected action, then all programs, so
                // each link can be resolved to its program in memory.
                var actionProgramList = Models.ModelRepository.GetList(filterActionProgram).ToList();
                var programsList = Models.ModelRepository.GetList<Program>().ToList();
                


                // Maps each link to its program in link order; First throws when a link's
                // IDPrograma has no matching program. Links to programs P1 and P3 give [P1, P3],
                // and two links to P1 give P1 twice.
                var tempProgramList = actionProgramList.Select(
                    actionProgram => programsList.Where(pr => pr.IDPrograma.Equals(actionProgram.IDPrograma)).First()).ToList();

                var programsUIList = tempProgramList.Select(tempProgram => new ProgramUIModel(tempProgram)).ToList();

                // A new collection is assigned through the setter so its change notification
                // rebinds the tab, rather than editing the old collection in place.
                Programs = new ObservableCollection<ProgramUIModel>(programsUIList);
                    
            }
            if (currentCardType == typeof(GroupUIModel))
            {
                Predicate<ActionGroup> filterActionGroup = ag => ag.IDAction.Equals(SelectedAction.ActionID);
                var actionGroupList = Models.ModelRepository.GetList(filterActionGroup).ToList();
                var groupsList = Models.ModelRepository.GetList<Group>();
                List<GroupUIModel> groupsUIList = new List<GroupUIModel>();

                foreach (ActionGroup actgrp in actionGroupList)
                {
                    // The same lookup as for programs, done in a loop; groupsList is queried again
                    // for each link, and First throws if a link names a missing group.
                    Group group = groupsList.Where(grp => grp.IDGrupo.Equals(actgrp.IDGrupo)).First();
                    groupsUIList.Add(new GroupUIModel(group));
                }

                Groups = new ObservableCollection<GroupUIModel>(groupsUIList);

            }
        }

        protected override void DeleteCurrentSelectedItem()
        {
            base.DeleteCurrentSelectedItem();

            // Each detail collection stays null until its tab has been loaded once, hence the null
            // checks before clearing stale related items.
            if (Groups != null) 
                Groups.Clear();
            if (Translations != null)
                Translations.Clear();
            if (Programs != null)
                Programs.Clear();

        }


        protected override void AddNewEntityBase()
        {
            var itemNew = new ActionUIModel();
            itemNew.InitialiseNewData();

			((IList<ActionUIModel>)DataList.SourceCollection).Add(itemNew);

			// Selecting the new item triggers OnSelectedItemChanged, which refreshes the bound
			// fields and detail data for it.
			SelectedAction = itemNew;

            // Reapplies the current filter text so the view includes the newly added row.
            ApplyFilter(Filter.FilterText);
            
            DataList.MoveCurrentToLast();
			
			AppManager.NotifyDataChanged();
		}

        /// <summary>
        /// Returns the related elements for the given detail type through WorkspaceHelper, or null
        /// for any type other than groups or programs.
        /// </summary>
        protected override IList GetTypeRelatedElements(Type type)
        {
            if (type == typeof(GroupUIModel))
            {
                return WorkspaceHelper.GetTypeRelatedElements<GroupUIModel, Group>(Groups);
            }
            if (type == typeof(ProgramUIModel))
            {
                return WorkspaceHelper.GetTypeRelatedElements<ProgramUIModel, Program>(Programs);
            }
            return null;
        }

        /// <summary>
        /// Links each chosen program or group to the selected action; items of other types are
        /// skipped, and nothing happens without a selected action because each link needs its
        /// ActionID.
        /// </summary>
        protected override void AddNewEntityDetail(System.Collections.IList iList)
        {
            if (SelectedAction == null)
            {
                return;
            }

            foreach (object objeto in iList)
            {
                if (objeto is ProgramUIModel)
                {
                    var actionProgram = Models.ModelRepository.GetNewModel<ActionProgram>();
                    // The new ActionProgram gets both keys here, and the chosen program is then
                    // appended to the visible Programs list.
                    actionProgram.IDPrograma = ((ProgramUIModel)objeto).ProgramID;
                    actionProgram.IDAction = SelectedAction.ActionID;
                    WorkspaceHelper.AddItemToList<ProgramUIModel>(Programs, (ProgramUIModel)objeto);
                    
                }
                else if (objeto is GroupUIModel)
                {
                    var actionGroup = Models.ModelRepository.GetNewModel<ActionGroup>();
                    actionGroup.IDGrupo = ((GroupUIModel)objeto).GroupID;
                    actionGroup.IDAction = SelectedAction.ActionID;
                    WorkspaceHelper.AddItemToList<GroupUIModel>(Groups, (GroupUIModel)objeto);

                }
            }
        }

        protected override void DeleteCurrentDetailSelectedItem()
        {
            // The base deletion runs first, and the link removal below depends on which detail tab
            // is open.
            base.DeleteCurrentDetailSelectedItem();

            if (SelectedTabItem == null)
            {
                return;
            }

            var currentCardType = SelectedTabItem.Tag as Type;

            if (currentCardType == null)
            {
                return;
            }

            if (currentCardType == typeof(ProgramUIModel) && SelectedProgram != null)
            {
                // The predicate reads SelectedProgram and SelectedAction when the repository
                // evaluates it, so both must still be set at that time; it matches the single link
                // for this pair.
                Predicate<ActionProgram> filterActionProgram = ap => ap.IDPrograma == SelectedProgram.ProgramID && ap.IDAction == SelectedAction.ActionID;
                var actionProgram = Models.ModelRepository.GetModel<ActionProgram>(filterActionProgram);
                Models.ModelRepository.DeleteModel(actionProgram);
                // The repository link is deleted before the row is removed, and AppManager is then
                // told that data changed.
                Programs.Remove(SelectedProgram);
                
				AppManager.NotifyDataChanged();
            }
            if (currentCardType == typeof(GroupUIModel) && SelectedGroup != null)
            {
                // Same pair match as for programs, using the group ID and the action ID.
                Predicate<ActionGroup> filterActionGroup = ag => ag.IDGrupo == SelectedGroup.GroupID && ag.IDAction == SelectedAction.ActionID;
                var actionGroup = Models.ModelRepository.GetModel<ActionGroup>(filterActionGroup);
                Models.ModelRepository.DeleteModel(actionGroup);
                Groups.Remove(SelectedGroup);

				AppManager.NotifyDataChanged();
            }
        }

        /// <summary>
        /// Checks ActionDisplay, Assembly and Class in that order and stops at the first failure; a
        /// null propertyName checks all three. For example, with null, ActionDisplay "Open" and an
        /// empty Assembly, the assembly message is returned and Class is not checked.
        /// </summary>
        public override string ValidateProperty(string propertyName)
        {
            // Clearing the error first keeps an earlier failure from surviving a later successful
            // check; for the same reason, the first test below always passes.
            ValidationError = null;

            if (ValidationError == null) 
            {
               if (propertyName == null || propertyName == "ActionDisplay")
               {
	                if (string.IsNullOrEmpty(ActionDisplay))
	                {
						ValidationError = LocalisationProvider.GetLocalisedText(TextResources.DescriptionIsCompulsory);
	                }       
                }
            }

            if (ValidationError == null)
            {
                if (propertyName == null || propertyName == "Assembly")
                {
                   if (string.IsNullOrEmpty(Assembly))
                    {
						ValidationError = LocalisationProvider.GetLocalisedText(TextResources.AssemblyIsCompulsory);
                    }
                }
            }

            if (ValidationError == null)
            {
                if (propertyName == null || propertyName == "Class")
                {
                    if (string.IsNullOrEmpty(Class))
                    {
						ValidationError = LocalisationProvider.GetLocalisedText(TextResources.ClassIsCompulsory);
                    }
                }
            }

            return ValidationError;
        }
        #endregion

        #region Accessors

        public string ActionDisplay
        {
            get
            {
                // With no selection, the getter returns an empty string and the setter does
                // nothing.
                if (SelectedAction != null)
                {
                    return SelectedAction.ActionDisplay;
                }

                return string.Empty;
            }

            set
            {
                if (SelectedAction != null)
                {
                    SelectedAction.ActionDisplay = value;
                }
            }
        }

        public string Image
        {
            get
            {
                if (SelectedAction != null)
                {
                    return SelectedAction.Image;
                }
                return string.Empty;
            }
            set
            {
                if (SelectedAction != null)
                {
                    SelectedAction.Image = value;
                    OnPropertyChanged(() => Image);
                }
            }
        }

        public string Assembly
        {
            get
            {
                if (SelectedAction != null)
                {
                    return SelectedAction.Assembly;
                }
                return string.Empty;
            }
            set
            {
                if (SelectedAction != null)
                {
                    SelectedAction.Assembly = value;

                    // NotifyDataChanged is used here instead of OnPropertyChanged, as in the other
                    // editable accessors apart from Image.
                    NotifyDataChanged(() => Assembly);

                    // Going through the Class setter clears a class that belonged to the previous
                    // assembly and raises its notification, so validation then reports the class
                    // as compulsory until a new one is chosen.
                    Class = null;
                }
            }
        }

        public string Class
        {
            get
            {
                if (SelectedAction != null)
                {
                    return SelectedAction.Class;
                }
                return string.Empty;
            }
            set
            {
                if (SelectedAction != null)
                {
                    SelectedAction.Class = value; 
                
                    NotifyDataChanged(() => Class);     			    
                }
            }
        }

        public IEnumerable ActionProgramTypes
        {
            get
            {
                // The enum list is built on first access and cached for the lifetime of this view
                // model.
                if (_actionProgramTypes == null)
                {
                    _actionProgramTypes = EnumerateHelper.GetEnumList<AssociateActionTo>();
                }
                return _actionProgramTypes;
            }
        }

        public int ActionProgramType
        {
            get
            {
                if (SelectedAction == null)
                {
                    // -1 stands for no selection in this getter and in GroupIndex and
                    // OrderInGroup.
                    return -1;
                }
                return SelectedAction.ActionProgramType;
            }
            set
            {
                if (SelectedAction != null)
                {
                    SelectedAction.ActionProgramType = value;
                    
                    NotifyDataChanged(() => ActionProgramType);
                }
            }
        }

        public int GroupIndex
        {
            get
            {
                if (SelectedAction == null)
                {
                    return -1;
                }
                return SelectedAction.GroupIndex;
            }
            set
            {
                // An unchanged value returns early, so setting the same value again raises no
                // data-changed notification.
                if (SelectedAction.GroupIndex == value)
                {
                    return;
                }

                SelectedAction.GroupIndex = value;
                
                NotifyDataChanged(() => GroupIndex);
            }
        }

        public int OrderInGroup
        {
            get
            {
                if (SelectedAction == null)
                {
                    return -1;
                }
                return SelectedAction.OrderInGroup;
            }
            set
            {
                if (SelectedAction.OrderInGroup == value)
                {
                    return;
                }

                SelectedAction.OrderInGroup = value;
                
                NotifyDataChanged(() => OrderInGroup);
            }
        }

        /// <summary>
        /// Every assignment raises a change notification, even when the value has not changed.
        /// </summary>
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
            get { return _programs; }
            set
            {
                _programs = value;
                OnPropertyChanged(() => Programs);
            }
        }


        #endregion
        #region ActionTranslations

        /// <summary>
        /// Builds one row per language: existing translations of the selected action plus an empty
        /// row for each language that has none. With languages A, B and C and a saved translation
        /// only for B, the result is new A, saved B and new C, sorted by LanguageDisplay.
        /// </summary>
        public virtual void UpdateTranslations()
        {
            if (SelectedAction == null)
            {
                return;
            }

			var translations = Models.ModelRepository.GetList<ActionTraslation>(pt => pt.IDAction.Equals(SelectedAction.ActionID));
			var translationUIList = translations.Select(itemTrans => new ActionTranslationUIModel(itemTrans));

			// Keeps only languages whose IDIdioma matches none of the action's existing
			// translations, so no language appears twice.
			var allLList = Models.ModelRepository.GetList<Language>(language => !translations.Any(translation => translation.IDIdioma == language.IDIdioma));

			var translationsUIModelListTemp = FillTranslations(SelectedAction.ActionID, allLList);


			// Existing rows come first in the concatenation, but the OrderBy on LanguageDisplay
			// decides the final order.
			var translationsUIList = translationUIList.Concat(translationsUIModelListTemp).OrderBy(item => item.LanguageDisplay);

			Translations = new ObservableCollection<TranslationUIModel>(translationsUIList);
        }

        /// <summary>
        /// A lazy iterator: one new ActionTranslationUIModel is created per language only when the
        /// result is enumerated, which here happens when the ObservableCollection is built.
        /// </summary>
        private IEnumerable<ActionTranslationUIModel> FillTranslations(Guid actionId, IEnumerable<Language> langList)
        {
		    foreach (var lang in langList)
		    {
			    yield return new ActionTranslationUIModel(lang.IDIdioma, actionId);
		    }
	    }
	    #endregion
    }
}

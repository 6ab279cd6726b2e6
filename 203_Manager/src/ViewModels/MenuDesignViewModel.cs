/*
 * Drives a WPF menu designer with three parts: a working tree for the menu being edited, a detail
 * tree showing another menu whose areas, groups or nodes can be copied in, and a program list for
 * the selected group or node. Tree selection goes through SelectedTreeNodeElement, which stores
 * the node for whichever space is active and calls OnDesignNodeChanged to reload programs. Each
 * edit (adding, deleting, hiding, or reordering by buttons or drag and drop) writes MenuItem,
 * MenuItemChildren or MenuItemProgram rows through ModelRepository and calls
 * AppManager.NotifyDataChanged. The edit then rebuilds the tree or program list from the
 * repository. InitializeViewModel must run first, because it creates the tree collections, the
 * stored commands and the type list that the caption texts depend on.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Input;
using System.Windows.Media.Imaging;
using Manager.DragNDrop;
using Manager.Models;
using Manager.Properties;
using Manager.UIModels;
using Manager.Views;
using Cyrinex.Expertis.Engine.DataObjects;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using IDataObject = Cyrinex.Expertis.Engine.DataObjects.IDataObject;

namespace Manager.ViewModels
{
    /// <summary>
    /// Implements IDropTarget, so the drag-and-drop layer calls DragOver to choose the effect and
    /// Drop to reorder programs or sibling tree nodes.
    /// </summary>
    public class MenuDesignViewModel : MasterDetailViewModel, IDropTarget
    {
        #region attributes
        /// <summary>
        /// Guards the one-time setup in InitializeViewModel; later calls only replace the working
        /// root and reload.
        /// </summary>
        private bool isFirstTime = true;
        /// <summary>
        /// Root menu being edited. Its MenuItemID is the main-menu id stamped on links and hide
        /// rows created while the menu inherits, and it is the starting point for
        /// GetInheritedMenus.
        /// </summary>
        private MenuItemUIModel _workingTreeElementRootTreeNode;
        public MenuItemUIModel WorkingTreeElementRootTreeNode
        {
            get { return _workingTreeElementRootTreeNode; }
            set
            {
                if (Equals(value, _workingTreeElementRootTreeNode))
                {
                    return;
                }

                _workingTreeElementRootTreeNode = value;
                OnPropertyChanged(() => WorkingTreeElementRootTreeNode);
            }
        }

        #region SelectedTreeNodeViewModelElement

        private TreeNodeViewModel _selectedWorkingTreeNodeElement;

        /// <summary>
        /// Selection in the working tree and the source of the detail properties at the end of the
        /// class. The setter has no equality check, so every assignment raises a change for each
        /// dependent property and rebuilds the translations.
        /// </summary>
        public TreeNodeViewModel SelectedWorkingTreeNodeElement
        {
            get
            {
                return _selectedWorkingTreeNodeElement;
            }

            set
            {
                _selectedWorkingTreeNodeElement = value;
                OnPropertyChanged(() => this.MenuItemDesc);
                OnPropertyChanged(() => this.DesignDescription);
                OnPropertyChanged(() => this.ImagePath);
                OnPropertyChanged(() => this.Image);
                OnPropertyChanged(() => SelectedWorkingTreeNodeElement);
                OnPropertyChanged(() => IsDesignable);
                // With a null selection UpdateTranslations returns early, so the previous
                // Translations collection stays in place.
                UpdateTranslations();
            }
        }

        private MenuItem _detailTreeElementRootTreeNode;

        public MenuItem DetailTreeElementRootTreeNode
        {
            get
            {
                return _detailTreeElementRootTreeNode;
            }

            set
            {
                if (Equals(value, _detailTreeElementRootTreeNode))
                {
                    return;
                }

                _detailTreeElementRootTreeNode = value;
                OnPropertyChanged(() => DetailTreeElementRootTreeNode);
            }
        }

        /// <summary>
        /// Selection in the detail tree. SelectedTreeNodeElement writes it while the detail space
        /// is active, and CanExecuteAddDetailItem and AddDetailItem read it as the item to copy.
        /// </summary>
        private TreeNodeViewModel _selectedDetailTreeNodeElement;
        #endregion
        #endregion

        #region public properties
        private List<MenuItemUIModel> _listOfMenusAvailable;
        /// <summary>
        /// Candidate source menus for the detail space; AddExistingMenuType fills it and Cancel
        /// empties it.
        /// </summary>
        public List<MenuItemUIModel> ListOfMenusAvailable
        {
            get { return _listOfMenusAvailable; }

            set
            {
                _listOfMenusAvailable = value;
                OnPropertyChanged(() => ListOfMenusAvailable);
            }
        }

        private MenuItemUIModel _selectedMenuToViewInDetail;
        /// <summary>
        /// Menu shown in the detail tree. Null is ignored, so an empty candidate list leaves the
        /// detail state as it was.
        /// </summary>
        public MenuItemUIModel SelectedMenuToViewInDetail
        {
            get
            {
                return _selectedMenuToViewInDetail;
            }

            set
            {
                if (value == null)
                {
                    return;
                }

                _selectedMenuToViewInDetail = value;
                // Clearing first keeps a single root in the detail tree. ShowDetailElementPath
                // reads _itemTypeToAdd and SelectedWorkingTreeNodeElement, so both must be set
                // before a menu is assigned here.
                DetailSpaceTreeSource.Clear();
                ShowDetailElementPath();
                AddAndShowElementsInDetailSpace();
                OnPropertyChanged(() => SelectedMenuToViewInDetail);
            }
        }

        /// <summary>
        /// Type chosen in the last AddExistingMenuType call; only the detail caption uses it.
        /// </summary>
        private MenuItemTypes _itemTypeToAdd;

        private TreeNodeViewModel _selectedTreeNodeElement;

        /// <summary>
        /// Selection shared by both trees. The private setter stores the node in the detail field
        /// while the detail space is active and in SelectedWorkingTreeNodeElement otherwise. It
        /// then shows the tabs only for a non-null node and reloads the program side.
        /// </summary>
        public TreeNodeViewModel SelectedTreeNodeElement
        {
            get
            {
                return _selectedTreeNodeElement;
            }

            private set
            {
                _selectedTreeNodeElement = value;
                if (!IsWorkingSpaceEnabled)
                {
                    _selectedDetailTreeNodeElement = value;
                }
                else
                {
                    SelectedWorkingTreeNodeElement = value;
                }

                if (value == null)
                {
                    TabVisibility = Visibility.Hidden;
                }
                else
                {
                    TabVisibility = Visibility.Visible;
                }

                // Runs after the field is stored, because OnDesignNodeChanged reads
                // SelectedTreeNodeElement to decide which programs to load.
                OnDesignNodeChanged();
                OnPropertyChanged(() => SelectedTreeNodeElement);
            }
        }

        private Visibility _tabVisibility;

        public Visibility TabVisibility
        {
            get
            {
                return _tabVisibility;
            }

            set
            {
                _tabVisibility = value;
                OnPropertyChanged(() => TabVisibility);
            }
        }

        private ObservableCollection<MenuItemProgramUIModel> _programList;
        /// <summary>
        /// Programs of the selected group or node; null means the selection has none. Most edits
        /// replace the whole collection with a fresh LoadProgramsList result instead of editing it
        /// in place.
        /// </summary>
        public ObservableCollection<MenuItemProgramUIModel> ProgramList
        {
            get { return _programList; }

            set
            {
                _programList = value;
                OnPropertyChanged(() => ProgramList);
            }
        }

        /// <summary>
        /// Holds at most one root after each rebuild, because AddAndShowElementsInWorkingSpace
        /// clears it before adding; SelectAndExpandChild reads that root with First.
        /// </summary>
        public ObservableCollection<TreeNodeViewModel> WorkingSpaceTreeSource { get; private set; }

        /// <summary>
        /// Holds the single root of the menu picked as a source; the SelectedMenuToViewInDetail
        /// setter and Cancel clear it.
        /// </summary>
        public ObservableCollection<TreeNodeViewModel> DetailSpaceTreeSource { get; private set; }
        
        /// <summary>
        /// True when the working menu has a BaseMenuItemId and refreshed on every working-tree
        /// rebuild. While true, AddChildToTheTree stamps the working root as main menu and unhides
        /// ancestors, and the AddExisting commands are disabled.
        /// </summary>
        private bool isInheritingOtherNode;
        
        private bool _isHasPrograms;

        /// <summary>
        /// Whether the selected node may hold programs. The setter builds the caption from
        /// SelectedTreeNodeElement.Node.DisplayName, so it may only be set while a node is
        /// selected, as OnDesignNodeChanged does.
        /// </summary>
        public bool IsHasPrograms
        {
            get { return _isHasPrograms; }

            private set
            {
                _isHasPrograms = value;
                if (value)
                {
                    ProgramsReportsDetailText = TextResources.ProgramsOf + SelectedTreeNodeElement.Node.DisplayName;
                }
                else
                {
                    ProgramsReportsDetailText = TextResources.ProgramsNotAllowedIn + SelectedTreeNodeElement.Node.DisplayName;
                }

                OnPropertyChanged(() => IsHasPrograms);
            }
        }

        private bool isWorkingSpaceEnabled;

        /// <summary>
        /// True while the working tree is active and false while an existing item is picked from
        /// the detail tree. The setter collapses the detail space when true and shows it when
        /// false; the flag also routes SelectedTreeNodeElement and enables Cancel only when false.
        /// </summary>
        public bool IsWorkingSpaceEnabled
        {
            get { return isWorkingSpaceEnabled; }

            private set
            {
                isWorkingSpaceEnabled = value;
                if (isWorkingSpaceEnabled)
                {
                    IsDetailSpaceHidden = Visibility.Collapsed;
                }
                else
                {
                    IsDetailSpaceHidden = Visibility.Visible;
                }
                OnPropertyChanged(() => IsWorkingSpaceEnabled);
            }
        }

        private string _workingElementPath;

        /// <summary>
        /// Caption above the working tree, written by ShowWorkingElementPath.
        /// </summary>
        public string WorkingElementPath
        {
            get { return _workingElementPath; }

            set
            {
                _workingElementPath = value;
                OnPropertyChanged(() => WorkingElementPath);
            }
        }

        private string _detailElementPath;

        /// <summary>
        /// Caption above the detail tree, written by ShowDetailElementPath and emptied by Cancel.
        /// </summary>
        public string DetailElementPath
        {
            get { return _detailElementPath; }

            set
            {
                _detailElementPath = value;
                OnPropertyChanged(() => DetailElementPath);
            }
        }

        private string _addItemText;

        /// <summary>
        /// Message shown for the add-from-detail action, written as a side effect of
        /// CanExecuteAddDetailItem.
        /// </summary>
        public string AddItemText
        {
            get
            {
                return _addItemText;
            }

            set
            {
                _addItemText = value;
                OnPropertyChanged(() => AddItemText);
            }
        }

        private string _programsReportsDetailText;

        public string ProgramsReportsDetailText
        {
            get
            {
                return _programsReportsDetailText;
            }

            set
            {
                _programsReportsDetailText = value;
                OnPropertyChanged(() => ProgramsReportsDetailText);
            }
        }

        private Visibility _isDetailSpaceHidden;
        /// <summary>
        /// Visibility of the detail space; in this class only the IsWorkingSpaceEnabled setter
        /// assigns it.
        /// </summary>
        public Visibility IsDetailSpaceHidden
        {
            get { return _isDetailSpaceHidden; }

            set
            {
                _isDetailSpaceHidden = value;
                OnPropertyChanged(() => IsDetailSpaceHidden);
            }
        }

        private Visibility _textVisibility;
        /// <summary>
        /// Set to Visible by CanExecuteAddDetailItem once an add is possible.
        /// </summary>
        public Visibility TextVisibility
        {
            get { return _textVisibility; }

            set
            {
                _textVisibility = value;
                OnPropertyChanged(() => TextVisibility);
            }
        }

        private MenuItemProgramUIModel _selectedProgram;
        /// <summary>
        /// Selected row in the program list. Delete and hide act on it, and SwapNodesByButton sets
        /// it to the program being moved.
        /// </summary>
        public MenuItemProgramUIModel SelectedProgram
        {
            get { return _selectedProgram; }

            set
            {
                _selectedProgram = value;
                OnPropertyChanged(() => SelectedProgram);
            }
        }
        #endregion

        #region commands
        private ICommand _hideCommand;

        /// <summary>
        /// The hide, add-detail and cancel commands are created once in InitializeViewModel and are
        /// null before it runs.
        /// </summary>
        public ICommand HideCommand
        {
            get { return _hideCommand; }
        }

        /// <summary>
        /// A new BasicCommand is built on every read, unlike the stored commands. The up and down
        /// buttons pass the item to move as the command parameter.
        /// </summary>
        public ICommand UpCommand
        {
            get { return new BasicCommand(OnUpButtonExecuted, CanExecuteUpCommand); }
        }

        public ICommand DownCommand
        {
            get { return new BasicCommand(OnDownButtonExecuted, CanExecuteDownCommand); }
        }

        private ICommand _addDetailItemCommand;

        public ICommand AddDetailItemCommand
        {
            get { return _addDetailItemCommand; }
        }

        private ICommand _cancelCommand;

        public ICommand CancelCommand
        {
            get { return _cancelCommand; }
        }
        #endregion

        /// <summary>
        /// MenuItemTypes entries, reloaded on each InitializeViewModel. GetTranslatedMenuItemType
        /// casts them to EnumUIModel, so captions can only be built after initialization.
        /// </summary>
        public IEnumerable MenuItemTypesList;

        #region initializer
        /// <summary>
        /// Prepares the view model to edit the given menu. The collections, stored commands and
        /// working-space mode are created only on the first call. Every call replaces the working
        /// root and reloads with no item to show, which selects the tree root.
        /// </summary>
        public void InitializeViewModel(MenuItemUIModel item)
        {
            MenuItemTypesList = EnumerateHelper.GetEnumList<MenuItemTypes>();
            if (isFirstTime)
            {
                WorkingSpaceTreeSource = new ObservableCollection<TreeNodeViewModel>();
                DetailSpaceTreeSource = new ObservableCollection<TreeNodeViewModel>();
                _hideCommand = new BasicCommand(Hide, CanExecuteHide);
                _addDetailItemCommand = new BasicCommand(AddDetailItem, CanExecuteAddDetailItem);
                _cancelCommand = new BasicCommand(Cancel, CanExecuteCancel);
                this.IsWorkingSpaceEnabled = true;
                isFirstTime = false;
            }

            WorkingTreeElementRootTreeNode = item;
            LoadInformationOfWorkingSpace(null);
        }
        #endregion

        #region add existing menu type (node, group and area) private methods

        /// <summary>
        /// Switches to the detail space so an item of itemType can be taken from another menu.
        /// Candidates are the top-level menus sorted by description, excluding the working menu and
        /// any menu with a base. The first candidate is shown at once. _itemTypeToAdd is set before
        /// SelectedMenuToViewInDetail because that setter builds the detail caption from it.
        /// </summary>
        private void AddExistingMenuType(MenuItemTypes itemType)
        {
            IsWorkingSpaceEnabled = false;
            var listOfMainMenuItems = MenuDesignHelper.GetMenuItems(MenuItemTypes.Menu)
                .OfType<MenuItemUIModel>().OrderBy(node => node.MenuItemDesc);
            var listOfMenusAvailable = listOfMainMenuItems.Where(item => !item.MenuItemID.Equals(WorkingTreeElementRootTreeNode.MenuItemID) && !item.BaseMenuItemId.HasValue).ToList();
            _itemTypeToAdd = itemType;
            ListOfMenusAvailable = listOfMenusAvailable;
            SelectedMenuToViewInDetail = ListOfMenusAvailable.FirstOrDefault();
        }
        #endregion

        #region add new menu (node, group and area) private methods

        /// <summary>
        /// Asks for a new item of the given type in a dialog with the inherit option hidden. It
        /// copies the id, description, image and type into a new MenuItem without a base. It then
        /// links the item under the selected node and rebuilds the working tree showing that link.
        /// A null or false dialog result leaves the repository untouched.
        /// </summary>
        private void AddNewMenuItem(MenuItemTypes menuItemType)
        {
            string title;
            switch (menuItemType)
            {
                case MenuItemTypes.Menu:
                    title = TextResources.AddNewMenu;
                    break;
                case MenuItemTypes.Area:
                    title = TextResources.AddNewArea;
                    break;
                case MenuItemTypes.Group:
                    title = TextResources.AddNewGroup;
                    break;
                case MenuItemTypes.Node:
                    title = TextResources.AddNewNode;
                    break;
                default:
                    // An unknown type gets an empty title, and the dialog still opens.
                    title = string.Empty;
                    break;
            }

            var advd = new AddMenuItemDialogViewModel(typeof(AddMenuItemDialogView))
                {
                    InheritPossibility = Visibility.Hidden,
                    Title = title,
                    ItemType = menuItemType
                };

            var dialogResult = advd.ShowDialog();
            if (dialogResult == null || dialogResult.Value == false)
            {
                return;
            }

            var itemToAdd = ModelRepository.GetNewModel<MenuItem>();
            itemToAdd.MenuItemID = advd.MenuItem.MenuItemID;
            itemToAdd.MenuItemDesc = advd.MenuItem.MenuItemDesc;
            itemToAdd.Image = advd.MenuItem.Image;
            itemToAdd.Type = advd.MenuItem.Type;
            itemToAdd.BaseMenuItemId = null;
            AppManager.NotifyDataChanged();
            // The returned link is passed on so the rebuilt tree can find and select the new child
            // through MenuDesignHelper.LookForChildInTree.
            MenuItemChildren child = AddChildToTheTree(SelectedTreeNodeElement, itemToAdd);
            AddAndShowElementsInWorkingSpace(child);
        }

        /// <summary>
        /// These wrappers map the command strings from OnExecuteCommand to a type. New top-level
        /// menus are created by ExecuteAddCommand instead.
        /// </summary>
        private void OnAddNewAreaExecuted()
        {
            AddNewMenuItem(MenuItemTypes.Area);
        }

        private void OnAddNewGroupExecuted()
        {
            AddNewMenuItem(MenuItemTypes.Group);
        }

        private void OnAddNewNodeExecuted()
        {
            AddNewMenuItem(MenuItemTypes.Node);
        }

        private void OnAddExistingAreaExecuted()
        {
            AddExistingMenuType(MenuItemTypes.Area);
        }

        private void OnAddExistingGroupExecuted()
        {
            AddExistingMenuType(MenuItemTypes.Group);
        }

        private void OnAddExistingNodeExecuted()
        {
            AddExistingMenuType(MenuItemTypes.Node);
        }
        #endregion

        #region delete node private methods

        /// <summary>
        /// Deletes the selected item after a Yes confirmation. A menu is refused while any menu
        /// inherits from the working root; otherwise a delete dialog lets the user choose, and
        /// UpdateModifiedModelsList gets the menu id plus the chosen menu, or null when that choice
        /// has no Data. Any other type only loses its link row under the parent. TryDeleteMenuItem
        /// then runs on the item in both cases.
        /// </summary>
        private void OnDeleteNodeExecuted()
        {
            if (MessageBox.Show(LocalisationProvider.GetLocalisedMessage(MessageResources.DeleteMenuAndChildrenConfirm),
                                 TextResources.LornezoAdministrationConsole,
                                 MessageBoxButton.YesNo) != MessageBoxResult.Yes)
            {
                return;
            }

            var deletingNodeType = SelectedTreeNodeElement.Node.MenuItemType;
            switch (deletingNodeType)
            {
                case MenuItemTypes.Menu:
                    {
                        if (MenuDesignHelper.IsInheritedByAnyOtherNode(WorkingTreeElementRootTreeNode.MenuItemID))
                        {
                            MessageBox.Show(TextResources.NotErasableBecauseOfInherit);
                            return;
                        }

                        var deleteDialog = new CompleteMenuDeleteDialogViewModel(typeof(CompleteMenuDeleteDialogView),
                                            (MenuItemUIModel)SelectedTreeNodeElement.Node, false)
                                            {
                                                Title = LocalisationProvider.GetLocalisedText(TextResources.DeleteMenu),
                                                MenuItemUIModelList =
                                                    MenuDesignHelper.GetMenuParentList(
                                                        SelectedTreeNodeElement.Node, false)
                                            };
                        deleteDialog.ShowDialog();
                        if (deleteDialog.DialogResult == null || deleteDialog.DialogResult.Value == false)
                        {
                            return;
                        }

                        Guid? modifiedMenuGuid = null;
                        if (deleteDialog.SelectedMenuItemUIModel.Data != null)
                        {
                            modifiedMenuGuid = deleteDialog.SelectedMenuItemUIModel.MenuItemID;
                        }

                        MenuDesignHelper.UpdateModifiedModelsList(SelectedTreeNodeElement.Node.MenuItemID, modifiedMenuGuid);
                        break;
                    }
                default:
                    {
                        var parentId = SelectedTreeNodeElement.Parent.Id;
                        var nodeIdToDelete = SelectedTreeNodeElement.Node.MenuItemID;
                        // An inheriting working menu stamps its links with the working root as
                        // main menu, and otherwise the parent is the main menu (see
                        // AddChildToTheTree), so the key searched here follows the same rule.
                        var mainNodeId = WorkingTreeElementRootTreeNode.BaseMenuItemId.HasValue ? WorkingTreeElementRootTreeNode.MenuItemID : parentId;

                        // Matching on parent, child and main menu leaves the same item's links
                        // under other parents or other menus in place.
                        MenuItemChildren childToDelete =
                            ModelRepository.GetModel<MenuItemChildren>(
                                               mic => (mic.MenuItemID == parentId) && (mic.ChildMenuItemID == nodeIdToDelete) && (mic.MainMenuItemID == mainNodeId));

                        ModelRepository.DeleteModel(childToDelete);
                        break;
                    }
            }

            MenuDesignHelper.TryDeleteMenuItem(SelectedTreeNodeElement.Node.MenuItemID);
            AppManager.NotifyDataChanged();

            // A node without a parent is the tree root, the menu itself. In that case the
            // selection is cleared, the list of menus refreshed and the working tree emptied.
            // Otherwise the tree is rebuilt with the former parent selected.
            if (SelectedTreeNodeElement.Parent == null)
            {
                this.SelectedTreeNodeElement = null;
                AppManager.UpdateMenuDesignList();
                this.ClearWorkingTree();
            }
            else
            {
                this.AddAndShowElementsInWorkingSpace(SelectedTreeNodeElement.Parent);
            }
        }
        #endregion

        #region delete program private methods

        /// <summary>
        /// Removes the selected designable program after confirmation and closes the gap in the
        /// order: each designable program with a higher Order moves down by one. Example: with
        /// orders 0, 1, 2 and 3 and order 1 deleted, the former 2 and 3 become 1 and 2. Hide rows
        /// for the same program and menu item are deleted as well.
        /// </summary>
        private void OnDeleteProgramExecuted()
        {
            if (!SelectedProgram.IsDesignable)
            {
                return;
            }

            if (SelectedProgram == null ||
                MessageBox.Show(LocalisationProvider.GetLocalisedMessage(MessageResources.ConfirmDeleteProgram),
                    TextResources.LornezoAdministrationConsole, MessageBoxButton.YesNo) != MessageBoxResult.Yes)
            {
                return;
            }  

            int indexOfDeletedElement = SelectedProgram.Order;
            var continuosListToUpdate = ProgramList.Where(item => item.IsDesignable && item.Order > indexOfDeletedElement).ToList();
            foreach (var program in continuosListToUpdate)
            {
                program.Order = program.Order - 1;
            }

            var hidedProgramToDelete =
                ModelRepository.GetList<MenuItemProgram>(pr => pr.ProgramID.Equals(SelectedProgram.ProgramID) && pr.MenuItemID.Equals(SelectedProgram.MenuItemID) && pr.Hide == true).ToList();
            foreach (var program in hidedProgramToDelete)
            {
                ModelRepository.DeleteModel(program);
            }

            // Data is the repository row behind the list entry. The list is then reloaded from the
            // repository.
            ModelRepository.DeleteModel(SelectedProgram.Data);
            AppManager.NotifyDataChanged();
            ProgramList =
                new ObservableCollection<MenuItemProgramUIModel>(
                    MenuDesignHelper.LoadProgramsList(SelectedTreeNodeElement, WorkingTreeElementRootTreeNode.Data));
        }

        #endregion

        #region add program private methods

        /// <summary>
        /// Opens a program selector and adds each chosen ProgramUIModel through AddProgram;
        /// selected items of other types are skipped. It returns early when there is no selector,
        /// nothing to choose, the dialog is not confirmed or nothing is selected. Short-circuit
        /// evaluation means ShowDialog is only reached when the collection has items.
        /// </summary>
        private void OnAddProgramExecuted()
        {
            Type type = typeof(ProgramUIModel);
            System.Collections.IList excludedItems = WorkspaceHelper.GetTypeRelatedElements<ProgramUIModel, Program>(null);
            GenericListViewModel selectionDialog = WorkspaceHelper.LoadSelector(type, excludedItems);
            if (selectionDialog == null || selectionDialog.ItemCollection == null ||
                selectionDialog.ItemCollection.Count == 0 || selectionDialog.ShowDialog() != true ||
                (selectionDialog.SelectedItems == null || selectionDialog.SelectedItems.Count == 0))
            {
                return;
            }

            foreach (object item in selectionDialog.SelectedItems)
            {
                var programIdm = item as ProgramUIModel;
                if (programIdm != null)
                {
                    AddProgram(programIdm.ProgramID);
                }
            }
        }

        private void OnAddSeperatorExecuted()
        {
            AddProgram(Guid.Empty);
        }

        /// <summary>
        /// Creates a MenuItemProgram link from the selected node to programId and appends it. Order
        /// is one past the Order of the last entry in the current ProgramList, or 0 when the list
        /// is empty; a last entry with Order 4 gives 5. For an inherited menu the main menu is the
        /// working root, otherwise the selected node's Id.
        /// </summary>
        private void AddProgram(Guid programId)
        {
            var tempProgramList = ProgramList.ToList();
            var childOfProgram = ModelRepository.GetNewModel<MenuItemProgram>();
            childOfProgram.MenuItemID = SelectedTreeNodeElement.Node.MenuItemID;
            var isInheritedMenu = MenuDesignHelper.IsInheritedMenu(SelectedTreeNodeElement);
            if (isInheritedMenu)
            {
                childOfProgram.MainMenuItemID = WorkingTreeElementRootTreeNode.MenuItemID;
            }
            else
            {
                childOfProgram.MainMenuItemID = SelectedTreeNodeElement.Id;
            }

            childOfProgram.ProgramID = programId;
            childOfProgram.Order = (tempProgramList.Count == 0) ? 0 : (tempProgramList[tempProgramList.Count - 1].Order + 1);
            AppManager.NotifyDataChanged();
            ProgramList =
               new ObservableCollection<MenuItemProgramUIModel>(
                   MenuDesignHelper.LoadProgramsList(SelectedTreeNodeElement, WorkingTreeElementRootTreeNode.Data));
        }
        #endregion

        #region show Information of Working Space private methods

        /// <summary>
        /// Standard refresh after most edits: drops the program list, rebuilds the working tree
        /// selecting itemToShow (the root when null), and rewrites the working caption. The new
        /// selection reloads programs through SelectedTreeNodeElement.
        /// </summary>
        private void LoadInformationOfWorkingSpace(TreeNodeViewModel itemToShow)
        {
            ClearProgramList();
            AddAndShowElementsInWorkingSpace(itemToShow);
            ShowWorkingElementPath();
        }

        /// <summary>
        /// Selects and expands a node in the freshly built tree, so WorkingSpaceTreeSource must not
        /// be empty. With an item, a depth-first search by MenuItemID must find it, or an exception
        /// is thrown. With null, the root is chosen, or its parent when it has one.
        /// </summary>
        private void SelectAndExpandChild(TreeNodeViewModel itemToExpandAndSelect)
        {
            var workingSpaceTree = WorkingSpaceTreeSource.First();
            if (itemToExpandAndSelect != null)
            {
                if (!LookForChildAndExpandInTree(workingSpaceTree, itemToExpandAndSelect, false))
                {
                    throw new Exception("No child found in the tree");
                }
            }
            else
            {
                if (workingSpaceTree.Parent != null)
                {
                    workingSpaceTree.Parent.IsExpanded = true;
                    SelectedTreeNodeElement = workingSpaceTree.Parent;
                }
                else
                {
                    workingSpaceTree.IsExpanded = true;
                    SelectedTreeNodeElement = workingSpaceTree;
                }
            }
        }

        /// <summary>
        /// Depth-first search for a node with the same MenuItemID as itemToShowInMenu; the first
        /// match is selected and expanded, and the method returns true. The root is matched on id
        /// alone. A child is also matched on its parent's Name, so an item linked under several
        /// parents is found under the right one. childFound carries the result of earlier branches
        /// and stops the search once true.
        /// </summary>
        private bool LookForChildAndExpandInTree(TreeNodeViewModel workingMenuDesign, TreeNodeViewModel itemToShowInMenu, bool childFound)
        {
            if (!childFound)
            {
                Guid workintTreeNodeId = workingMenuDesign.Node.MenuItemID;

                if (workintTreeNodeId.Equals(itemToShowInMenu.Node.MenuItemID))
                {
                    workingMenuDesign.IsExpanded = true;
                    SelectedTreeNodeElement = workingMenuDesign;
                    return true;
                }

                foreach (var child in workingMenuDesign.ItemSource)
                {
                    if (child.Node.MenuItemID.Equals(itemToShowInMenu.Node.MenuItemID) &&
                        child.Parent != null)
                    {
                        // Reads itemToShowInMenu.Parent, so a target matched at child level needs
                        // a parent. A child skipped here is not descended into.
                        if (!child.Parent.Name.Equals(itemToShowInMenu.Parent.Name))
                        {
                            continue;
                        }

                        child.IsExpanded = true;
                        SelectedTreeNodeElement = child;
                        return true;
                    }

                    // Children whose id does not match are searched recursively, so deeper
                    // occurrences are reached.
                    childFound = LookForChildAndExpandInTree(child, itemToShowInMenu, childFound);
                    if (childFound)
                    {
                        return childFound;
                    }
                }
            }

            return childFound;
        }
        #endregion

        #region swap nodes by up down buttons preesed private methods

        /// <summary>
        /// Ignores anything that is neither a tree node nor a program entry, then moves the item
        /// one place up; OnDownButtonExecuted does the same downwards.
        /// </summary>
        private void OnUpButtonExecuted(object item)
        {
            if ((!(item is TreeNodeViewModel)) && (!(item is MenuItemProgramUIModel)))
            {
                return;
            }

            SwapNodesByButton(item, Direction.Up);
        }

        private void OnDownButtonExecuted(object item)
        {
            if ((!(item is TreeNodeViewModel)) && (!(item is MenuItemProgramUIModel)))
            {
                return;
            }

            SwapNodesByButton(item, Direction.Down);
        }

        /// <summary>
        /// Dispatches on the exact runtime type, so an instance of a derived class matches neither
        /// branch. The moved item becomes the selection before reordering, and the data-changed
        /// notification is raised whichever branch ran.
        /// </summary>
        private void SwapNodesByButton(object node, Direction direction)
        {
            var type = node.GetType();
            if (type == typeof(MenuItemProgramUIModel))
            {
                SelectedProgram = (MenuItemProgramUIModel)node;
                ReorderPrograms((MenuItemProgramUIModel)node, direction, ProgramList);
            }
            else if (type == typeof(TreeNodeViewModel))
            {
                SelectedTreeNodeElement = (TreeNodeViewModel)node;
                ReorderTreeNodeAfterButtonOrdenation((TreeNodeViewModel)node, direction);
            }

            AppManager.NotifyDataChanged();
        }

        /// <summary>
        /// Copies order onto each hide row of the same program and menu item, so a hidden program
        /// keeps the position of its visible link.
        /// </summary>
        private void ReorderHiddenPrograms(MenuItemProgramUIModel program, int order)
        {
            // Only hidden rows in the working menu or in menus inheriting it are updated.
            var menuIds = GetInheritedMenus(WorkingTreeElementRootTreeNode.MenuItemID);
            menuIds.Add(WorkingTreeElementRootTreeNode.MenuItemID);
            var hidedPrograms = ModelRepository.GetList<MenuItemProgram>(ch =>
                ch.ProgramID == program.ProgramID && ch.Hide && ch.MenuItemID.Equals(program.MenuItemID) && menuIds.Contains(ch.MainMenuItemID));
            foreach (var hidedProgram in hidedPrograms)
            {
                hidedProgram.Order = order;
            }
        }

        /// <summary>
        /// Moves a program one step; the first entry cannot go up and the last cannot go down. With
        /// a designable neighbour the two Orders are swapped: moving up an entry with Order 7 past
        /// a neighbour with Order 5 gives it 5 and the neighbour 7. With a non-designable neighbour
        /// only the moved entry changes, taking the neighbour's list index as its Order. Hide rows
        /// follow each change, and the list is reloaded.
        /// </summary>
        private void ReorderPrograms(MenuItemProgramUIModel program, Direction direction, ObservableCollection<MenuItemProgramUIModel> observableProgramList)
        {
            // The position comes from ProgramList while neighbours are read from
            // observableProgramList; the only caller passes ProgramList for both.
            var actualPosition = ProgramList.IndexOf(program);
            if (direction == Direction.Up)
            {
                if (actualPosition == 0)
                {
                    return;
                }

                var previousProgram = observableProgramList[actualPosition - 1];
                if (previousProgram.IsDesignable)
                {
                    int actualProgramOrder = previousProgram.Order;
                    previousProgram.Order = program.Order;
                    ReorderHiddenPrograms(previousProgram, program.Order);

                    program.Order = actualProgramOrder;
                    ReorderHiddenPrograms(program, actualProgramOrder);
                }
                else
                {
                    var actualPositionInVisibleList = observableProgramList.IndexOf(previousProgram);
                    program.Order = actualPositionInVisibleList;
                    ReorderHiddenPrograms(program, actualPositionInVisibleList);
                }
            }
            else if (direction == Direction.Down)
            {
                if (actualPosition == observableProgramList.Count - 1)
                {
                    return;
                }

                var nextProgram = observableProgramList[actualPosition + 1];
                if (nextProgram.IsDesignable)
                {
                    int actualProgramOrder = nextProgram.Order;
                    nextProgram.Order = program.Order;
                    ReorderHiddenPrograms(nextProgram, program.Order);

                    program.Order = actualProgramOrder;
                    ReorderHiddenPrograms(program, actualProgramOrder);
                }
                else
                {
                    var actualPositionInVisibleList = observableProgramList.IndexOf(nextProgram);
                    program.Order = actualPositionInVisibleList;
                    ReorderHiddenPrograms(program, actualPositionInVisibleList);
                }
            }

            ProgramList =
                new ObservableCollection<MenuItemProgramUIModel>(
                    MenuDesignHelper.LoadProgramsList(SelectedTreeNodeElement, WorkingTreeElementRootTreeNode.Data));
        }

        /// <summary>
        /// Tree version of ReorderPrograms among the siblings of node, so the node needs a parent.
        /// It swaps Order with a designable neighbour, or takes the neighbour's index as its Order
        /// when the neighbour is not designable. Each change goes to the MenuItemChildren link
        /// keyed by parent, child and the node's MainId, which must have a value. The tree is then
        /// rebuilt with the parent selected.
        /// </summary>
        private void ReorderTreeNodeAfterButtonOrdenation(TreeNodeViewModel node, Direction direction)
        {
            var parent = node.Parent;
            var childrenList = parent.ItemSource;
            int actualPosition = GetIndexOfChild(childrenList, node);
            if (direction == Direction.Up)
            {
                if (actualPosition != 0)
                {
                    var previousNode = childrenList[actualPosition - 1];
                    if (previousNode.IsDesignable)
                    {
                        int actualNodeOrder = previousNode.Node.Order;
                        previousNode.Node.Order = node.Node.Order;
                        UpdateMenuItemChildrenOrder(parent.Node.MenuItemID, previousNode.Node.MenuItemID, previousNode.Node.MainId.Value, previousNode.Node.Order);

                        node.Node.Order = actualNodeOrder;
                        UpdateMenuItemChildrenOrder(parent.Node.MenuItemID, node.Node.MenuItemID, node.Node.MainId.Value, node.Node.Order);
                    }
                    else
                    {
                        int actualPositionInVisibleList = childrenList.IndexOf(previousNode);
                        node.Node.Order = actualPositionInVisibleList;
                        UpdateMenuItemChildrenOrder(parent.Node.MenuItemID, node.Node.MenuItemID, node.Node.MainId.Value, node.Node.Order);
                    }
                }
            }
            else if (actualPosition != childrenList.Count - 1)
            {
                var nextNode = childrenList[actualPosition + 1];
                if (nextNode.IsDesignable)
                {
                    int actualNodeOrder = nextNode.Node.Order;
                    nextNode.Node.Order = node.Node.Order;
                    UpdateMenuItemChildrenOrder(parent.Node.MenuItemID, nextNode.Node.MenuItemID, nextNode.Node.MainId.Value, nextNode.Node.Order);

                    node.Node.Order = actualNodeOrder;
                    UpdateMenuItemChildrenOrder(parent.Node.MenuItemID, node.Node.MenuItemID, node.Node.MainId.Value, node.Node.Order);
                }
                else
                {
                    var actualPositionInVisibleList = childrenList.IndexOf(nextNode);
                    node.Node.Order = actualPositionInVisibleList;
                    UpdateMenuItemChildrenOrder(parent.Node.MenuItemID, node.Node.MenuItemID, node.Node.MainId.Value, node.Node.Order);
                }
            }

            LoadInformationOfWorkingSpace(node.Parent);
        }

        /// <summary>
        /// Returns the position of the first entry whose Node equals child.Node.
        /// </summary>
        private int GetIndexOfChild(IList<TreeNodeViewModel> childrenList, TreeNodeViewModel child)
        {
            for (int i = 0; i <= childrenList.Count; i++)
            {
                TreeNodeViewModel itemInList = childrenList[i];
                if (itemInList.Node.Equals(child.Node))
                {
                    return i;
                }
            }

            return -1;
        }

        #endregion

        #region swap nodes by drag and drop private methods

        /// <summary>
        /// Applies a drop of sourceNode at insertIndex in the program list. The argument order
        /// makes the local indexOfDestination hold the dragged entry's position and indexOfSource
        /// the target's, so moveDown is true when the dragged entry sits above the target. When
        /// both values are equal, including both still -1 for an empty list, nothing changes.
        /// </summary>
        private void SwapListNodesByDragNDrop(MenuItemProgramUIModel sourceNode, MenuItemProgramUIModel targetNode, int insertIndex)
        {
            var indexOfSource = -1;
            var indexOfDestination = -1;
            GetIndexesOfItemsInList(sourceNode, targetNode, ProgramList, ref indexOfDestination,
                                    ref indexOfSource);

            if (indexOfSource == indexOfDestination)
            {
                return;
            }

            bool moveDown = indexOfDestination < indexOfSource;
            var orderInDb = insertIndex;
            // Moving down, the dragged entry leaves a gap above the drop point, so its stored
            // order is insertIndex - 1. Example: dragging index 1 to insertIndex 4 stores Order 3,
            // and the entries at indexes 2 and 3 drop to Orders 1 and 2.
            if (moveDown)
            {
                orderInDb--;
            }

            UpdateModifiedProgramsOrder(sourceNode, orderInDb);
            ReorderDragDropListNodes(indexOfDestination, sourceNode, moveDown, ProgramList, insertIndex);
            ProgramList = new ObservableCollection<MenuItemProgramUIModel>(MenuDesignHelper.LoadProgramsList(SelectedTreeNodeElement, WorkingTreeElementRootTreeNode.Data));
        }

        /// <summary>
        /// Writes order onto the program's own link, matched on menu item, main menu and program,
        /// and onto every hide row for the same menu item and program whatever their main menu. A
        /// missing link leaves everything unchanged.
        /// </summary>
        private void UpdateModifiedProgramsOrder(MenuItemProgramUIModel sourceNode, int order)
        {
            var program = ModelRepository.GetModel<MenuItemProgram>(ch => ch.MenuItemID == sourceNode.MenuItemID && ch.MainMenuItemID == sourceNode.MainMenuItemID && ch.ProgramID == sourceNode.ProgramID);
            if (program == null)
            {
                return;
            }

            program.Order = order;
            var hidedProgram = ModelRepository.GetList<MenuItemProgram>(ch => ch.MenuItemID == sourceNode.MenuItemID && ch.ProgramID == sourceNode.ProgramID && ch.Hide);
            foreach (var hidedChild in hidedProgram)
            {
                hidedChild.Order = order;
            }
        }

        /// <summary>
        /// Shifts the entries between the dragged item's old position and the drop point by one
        /// place; indexOfSource receives the dragged item's position. Moving down, indexes
        /// indexOfSource+1 to insertIndex-1 move up a place: programs get Order-1, tree links get
        /// itemIndex-1. Moving up, indexes insertIndex to indexOfSource-1 move down: Order+1 or
        /// itemIndex+1. Example: dragging index 3 up to insertIndex 1 gives indexes 1 and 2 the
        /// values 2 and 3. Only designable entries change.
        /// </summary>
        private void ReorderDragDropListNodes(int indexOfSource, object sourceNode, bool isMovingDown, IList list, int insertIndex)
        {
            var type = sourceNode.GetType();
            if (isMovingDown)
            {
                int startIndex = indexOfSource + 1;
                int endIndex = insertIndex - 1;
                for (int itemIndex = startIndex; itemIndex <= endIndex; itemIndex++)
                {
                    if (type == typeof(MenuItemProgramUIModel))
                    {
                        var programInList = list[itemIndex] as MenuItemProgramUIModel;
                        if (programInList != null && programInList.IsDesignable)
                        {
                            programInList.Order = programInList.Order - 1;
                        }
                    }
                    else if (type == typeof(TreeNodeViewModel))
                    {
                        // For tree drags the list holds DesignMenuItemModel entries, and each
                        // entry needs a Parent and a MainId value for its link to be found.
                        var nodeInList = (DesignMenuItemModel)list[itemIndex];

                        if (nodeInList.IsDesignable)
                        {
                            var order = itemIndex - 1;
                            UpdateMenuItemChildrenOrder(nodeInList.Parent.MenuItemID, nodeInList.MenuItemID,
                                                             nodeInList.MainId.Value, order);
                        }
                    }
                }
            }
            else
            {
                int startIndex = insertIndex;
                int endIndex = indexOfSource - 1;
                for (int itemIndex = startIndex; itemIndex <= endIndex; itemIndex++)
                {
                    if (type == typeof(MenuItemProgramUIModel))
                    {
                        var program = list[itemIndex] as MenuItemProgramUIModel;
                        if (program != null && program.IsDesignable)
                        {
                            program.Order = program.Order + 1;
                        }
                    }
                    else if (type == typeof(TreeNodeViewModel))
                    {
                        var node = (DesignMenuItemModel)list[itemIndex];
                        if (node.IsDesignable)
                        {
                            var order = itemIndex + 1;
                            UpdateMenuItemChildrenOrder(node.Parent.MenuItemID, node.MenuItemID,
                                                             node.MainId.Value, order);
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Tree version of SwapListNodesByDragNDrop over the parent's Children list. The same index
        /// swap and insertIndex - 1 rule decide the order written to the dragged node's link, and
        /// then the siblings are shifted. It does not reload anything; Drop rebuilds the tree
        /// afterwards.
        /// </summary>
        private void SwapTreeNodesByDragNDrop(TreeNodeViewModel sourceNode, TreeNodeViewModel destinationNode, List<DesignMenuItemModel> childrenList, int insertIndex)
        {
            var indexOfSource = -1;
            var indexOfDestination = -1;
            GetIndexesOfItemsInList(sourceNode, destinationNode, childrenList, ref indexOfDestination, ref indexOfSource);
            if (indexOfSource == indexOfDestination)
            {
                return;
            }

            bool moveDown = indexOfDestination < indexOfSource;
            var orderInDb = insertIndex;
            if (moveDown)
            {
                orderInDb--;
            }

            UpdateMenuItemChildrenOrder(sourceNode.Node.Parent.MenuItemID, sourceNode.Node.MenuItemID, sourceNode.Node.MainId.Value, orderInDb);
            ReorderDragDropListNodes(indexOfDestination, sourceNode, moveDown, childrenList, insertIndex);    
        }

        /// <summary>
        /// Linear scan that records the indexes of the entries equal to sourceNode and to
        /// destinationNode. Tree nodes are compared through their Node, which matches a list of
        /// DesignMenuItemModel. Because of the else-if, an entry equal to both counts only as the
        /// source. An index stays as passed in when the list is empty or its item is not found.
        /// </summary>
        private void GetIndexesOfItemsInList(object sourceNode, object destinationNode, IList list,
                                            ref int indexOfSource, ref int indexOfDestination)
        {
            if (list.Count == 0)
            {
                return;
            }

            if (sourceNode is MenuItemProgramUIModel)
            {
                MenuItemProgramUIModel sourceChild = sourceNode as MenuItemProgramUIModel;
                MenuItemProgramUIModel destinationChild = destinationNode as MenuItemProgramUIModel;
                for (int i = 0; i < list.Count; i++)
                {
                    if (list[i].Equals(sourceChild))
                    {
                        indexOfSource = i;
                    }
                    else if (list[i].Equals(destinationChild))
                    {
                        indexOfDestination = i;
                    }
                }
            }
            else if (sourceNode is TreeNodeViewModel)
            {
                TreeNodeViewModel sourceChildNode = sourceNode as TreeNodeViewModel;
                TreeNodeViewModel destinationChildNode = destinationNode as TreeNodeViewModel;
                for (int i = 0; i < list.Count; i++)
                {
                    if (list[i].Equals(sourceChildNode.Node))
                    {
                        indexOfSource = i;
                    }
                    else if (list[i].Equals(destinationChildNode.Node))
                    {
                        indexOfDestination = i;
                    }
                }
            }
        }
        #endregion

        #region other private methods
        /// <summary>
        /// Creates the MenuItemChildren link that places sourceElement under targetElement as a
        /// visible link, and returns it. In an inheriting working menu the working root owns the
        /// link, and hidden ancestors of the target are unhidden so the child shows; otherwise the
        /// target is the main menu. Order is one past the highest Order among the target's
        /// children, or 0 with none; children with Orders 0, 2 and 5 give 6.
        /// </summary>
        private MenuItemChildren AddChildToTheTree(TreeNodeViewModel targetElement, MenuItem sourceElement)
        {
            var child = ModelRepository.GetNewModel<MenuItemChildren>();
            child.ChildMenuItemID = sourceElement.MenuItemID;
            child.MenuItemID = targetElement.Node.MenuItemID;
            child.Hide = false;
            if (isInheritingOtherNode)
            {
                child.MainMenuItemID = WorkingTreeElementRootTreeNode.MenuItemID;
                SetVisibilityToParents(targetElement);
            }
            else
            {
                child.MainMenuItemID = targetElement.Node.MenuItemID;
            }
            int order = 0;
            if (targetElement.ItemSource.Count > 0)
            {
                order = targetElement.ItemSource.Select(item => item.Node.Order).Max() + 1;
            }

            child.Order = order;
            return child;

        }

        /// <summary>
        /// Sets order on the visible link of ownID under parentID within rootNodeID, then mirrors
        /// it onto the matching hide rows. When the visible link does not exist, it returns without
        /// changing anything.
        /// </summary>
        private void UpdateMenuItemChildrenOrder(Guid parentID, Guid ownID, Guid rootNodeID, int order)
        {
            var child = ModelRepository.GetModel<MenuItemChildren>(ch => ch.MenuItemID == parentID && ch.MainMenuItemID == rootNodeID && ch.ChildMenuItemID == ownID);
            if (child == null)
            {
                return;
            }

            child.Order = order;
            // Hidden override rows for the same child must carry the same order as the visible
            // link, otherwise a hidden item would reappear at a different position when unhidden.
            // Only hidden rows for this child under the same parent, in the working menu or in
            // menus inheriting it, are updated.
            var menuIds = GetInheritedMenus(WorkingTreeElementRootTreeNode.MenuItemID);
            menuIds.Add(WorkingTreeElementRootTreeNode.MenuItemID);
            var hidedChild = ModelRepository.GetList<MenuItemChildren>(ch => ch.ChildMenuItemID == ownID && ch.MenuItemID == parentID && ch.Hide && menuIds.Contains(ch.MainMenuItemID));
            foreach (var hidedChildren in hidedChild)
            {
                hidedChildren.Order = order;
            }
        }

        /// <summary>
        /// Rebuilds the working tree from the repository. It clears the tree, builds the working
        /// root's menu with MenuBuilder, refreshes isInheritingOtherNode, adds the root and selects
        /// itemToShowInMenu. A MenuItemChildren is resolved to its node in the new tree, and a
        /// TreeNodeViewModel from the old tree is found again by id; null selects the root. Without
        /// a working root the tree stays empty.
        /// </summary>
        private void AddAndShowElementsInWorkingSpace(object itemToShowInMenu)
        {
            this.ClearWorkingTree();
            if (WorkingTreeElementRootTreeNode == null)
            {
                return;
            }

            DesignMenuItemModel menu = MenuBuilder.GetMenu(WorkingTreeElementRootTreeNode);
            if (menu.BaseMenuItemId != null)
            {
                isInheritingOtherNode = true;
            }
            else
            {
                isInheritingOtherNode = false;
            }

            TreeNodeViewModel treeNodeViewModel = new TreeNodeViewModel(menu);
            WorkingSpaceTreeSource.Add(treeNodeViewModel);
            TreeNodeViewModel node;
            if (itemToShowInMenu is MenuItemChildren)
            {
                node = MenuDesignHelper.LookForChildInTree(treeNodeViewModel, (MenuItemChildren)itemToShowInMenu);
            }
            else
            {
                node = (TreeNodeViewModel)itemToShowInMenu;
            }

            SelectAndExpandChild(node);
        }

        /// <summary>
        /// Builds the chosen source menu, expanded, and selects its root. When called from the
        /// setter after AddExistingMenuType, the detail space is active. The
        /// SelectedTreeNodeElement setter therefore stores the root as detail selection and leaves
        /// the add target in SelectedWorkingTreeNodeElement untouched.
        /// </summary>
        private void AddAndShowElementsInDetailSpace()
        {
            if (WorkingTreeElementRootTreeNode == null)
            {
                return;
            }

            TreeNodeViewModel treeNodeViewModel = new TreeNodeViewModel(MenuBuilder.GetMenu(SelectedMenuToViewInDetail)) { IsExpanded = true };
            DetailSpaceTreeSource.Add(treeNodeViewModel);
            if (DetailSpaceTreeSource.Count() >= 0)
            {
                _selectedDetailTreeNodeElement = DetailSpaceTreeSource.First();
                this.SelectedTreeNodeElement = DetailSpaceTreeSource.First();
            }
        }

        /// <summary>
        /// Builds the caption from the ModifyingThe text, the translated type and the menu
        /// description; it is left unchanged when there is no working root.
        /// </summary>
        private void ShowWorkingElementPath()
        {
            if (WorkingTreeElementRootTreeNode != null)
            {
                string typeTranslated = GetTranslatedMenuItemType(WorkingTreeElementRootTreeNode.Type);
                WorkingElementPath = TextResources.ModifyingThe + typeTranslated + " " + WorkingTreeElementRootTreeNode.MenuItemDesc;
            }
        }

        /// <summary>
        /// Looks up the translated name for the type value in MenuItemTypesList; First throws when
        /// no entry has that value.
        /// </summary>
        private string GetTranslatedMenuItemType(int type)
        {
            var enumList = new List<EnumUIModel>((IEnumerable<EnumUIModel>)MenuItemTypesList);
            return enumList.Where(en => en.Value == type).Select(en => en.TranslatedName).First();
        }

        /// <summary>
        /// Builds the caption naming the type being added, the source menu and the working target;
        /// SelectedMenuToViewInDetail and SelectedWorkingTreeNodeElement must both be set.
        /// </summary>
        private void ShowDetailElementPath()
        {
            if (WorkingTreeElementRootTreeNode != null)
            {
                string typeTranslated = GetTranslatedMenuItemType((int)_itemTypeToAdd);
                DetailElementPath = TextResources.AddA + typeTranslated + TextResources.OfMenu + SelectedMenuToViewInDetail.MenuItemDesc + TextResources.To + SelectedWorkingTreeNodeElement.Name;
            }
        }

        private void ClearWorkingTree()
        {
            this.WorkingSpaceTreeSource.Clear();
        }

        /// <summary>
        /// True when the main menu that MenuDesignHelper.GetMainNodeId gives for the selection is
        /// the working root; adding programs is only allowed there.
        /// </summary>
        private bool IsWorkingTreeElement()
        {
            return MenuDesignHelper.GetMainNodeId(this.SelectedTreeNodeElement).Equals(this.WorkingTreeElementRootTreeNode.MenuItemID);
        }

        /// <summary>
        /// Skips the assignment when the list is already null, so no redundant change notification
        /// is raised.
        /// </summary>
        private void ClearProgramList()
        {
            if (ProgramList == null)
            {
                return;
            }

            ProgramList = null;

        }

        /// <summary>
        /// Collects every menu that inherits from id, directly or through a chain, depth-first.
        /// Example: if B and D inherit from A and C from B, the result for A holds B, C and D, with
        /// each menu followed by its own heirs. The id itself is not included, so callers add it.
        /// </summary>
        public List<Guid> GetInheritedMenus(Guid id)
        {
            var list = new List<Guid>();
          
            var inherits = ModelRepository.GetList<MenuItem>(item => item.BaseMenuItemId == id);
            var idList = inherits.Select(mi => mi.MenuItemID).ToList();
            if (idList.Count > 0)
            {
                foreach (Guid itemId in idList)
                {
                    list.Add(itemId);
                    list.AddRange(GetInheritedMenus(itemId));
                }
            }

            return list;
        }
        #endregion

        /// <summary>
        /// Routes the command parameter, compared by its ToString text, to its handler; unknown
        /// texts do nothing. OnCanExecuteCommand holds the matching enable rules.
        /// </summary>
        public override void OnExecuteCommand(object obj)
        {
            switch (obj.ToString())
            {
                case "AddNewArea":
                    this.OnAddNewAreaExecuted();
                    break;
                case "AddExistingArea":
                    this.OnAddExistingAreaExecuted();
                    break;
                case "AddNewGroup":
                    this.OnAddNewGroupExecuted();
                    break;
                case "AddExistingGroup":
                    this.OnAddExistingGroupExecuted();
                    break;
                case "AddNewNode":
                    this.OnAddNewNodeExecuted();
                    break;
                case "AddExistingNode":
                    this.OnAddExistingNodeExecuted();
                    break;
                case "DeleteNode":
                    this.OnDeleteNodeExecuted();
                    break;
                case "AddProgram":
                    this.OnAddProgramExecuted();
                    break;
                case "AddSeperator":
                    this.OnAddSeperatorExecuted();
                    break;
                case "DeleteProgram":
                    this.OnDeleteProgramExecuted();
                    break;
            }
		}

        public bool CanExecute
        {
          
              get { return true; }
        }
        /// <summary>
        /// Nothing is enabled without a selected node that has Data. Adding follows the hierarchy
        /// Menu, Area, Group, Node, where nodes may also go under nodes, and is off for hidden
        /// items; adding existing items is also off when the working menu inherits. Programs can be
        /// added only to visible groups or nodes of the working menu and deleted only when a
        /// designable program is selected. Unknown texts are allowed.
        /// </summary>
        public override bool OnCanExecuteCommand(object obj)
        {
            if (obj == null || SelectedTreeNodeElement == null)
            {
                return false;
            }

            MenuItem presentedItem = SelectedTreeNodeElement.Node.Data;
            if (presentedItem == null)
            {
                return false;
            }
            switch (obj.ToString())
            {
                case "EditMenuItem":
                    return SelectedTreeNodeElement.IsDesignable;
                case "AddNewArea":
                    return presentedItem.Type == (int)MenuItemTypes.Menu && !SelectedTreeNodeElement.Node.IsHidden;
                case "AddNewGroup":
                    return presentedItem.Type == (int)MenuItemTypes.Area && !SelectedTreeNodeElement.Node.IsHidden;
                case "AddNewNode":
                    if (presentedItem.Type == (int)MenuItemTypes.Node && !SelectedTreeNodeElement.Node.IsHidden)
                    {
                        return true;
                    }

                    return presentedItem.Type == (int)MenuItemTypes.Group && !SelectedTreeNodeElement.Node.IsHidden;
                case "AddExistingArea":
                    return this.isInheritingOtherNode == false && presentedItem.Type == (int)MenuItemTypes.Menu && !SelectedTreeNodeElement.Node.IsHidden;
                case "AddExistingGroup":
                    return this.isInheritingOtherNode == false && presentedItem.Type == (int)MenuItemTypes.Area && !SelectedTreeNodeElement.Node.IsHidden;
                case "AddExistingNode":
                    if (this.isInheritingOtherNode == false)
                    {
                        if (presentedItem.Type == (int)MenuItemTypes.Node && !SelectedTreeNodeElement.Node.IsHidden)
                        {
                            return true;
                        }
                        return (presentedItem.Type == (int)MenuItemTypes.Group && !SelectedTreeNodeElement.Node.IsHidden);
                    }
                
                    return false;
                case "DeleteNode":
                    return SelectedTreeNodeElement.Node.IsDesignable && !SelectedTreeNodeElement.Node.IsHidden;
                case "AddProgram":
                    return this.IsHasPrograms && this.IsWorkingTreeElement();
                case "AddSeperator":
                    return this.IsHasPrograms && this.IsWorkingTreeElement();
                case "DeleteProgram":
                    return this.IsHasPrograms && this.ProgramList != null && this.ProgramList.Count != 0 && (this.SelectedProgram != null) && this.SelectedProgram.IsDesignable;
                case "Refresh":
                    return true;
                
                default:
                    return true;
            }
        }

        /// <summary>
        /// Tree nodes can be toggled unless they are the root or not hideable; ManageHiddenChild
        /// relies on the parent check. Any other argument, including null and program entries, is
        /// allowed.
        /// </summary>
        private bool CanExecuteHide(object arg)
        {
            if (arg is TreeNodeViewModel)
            {
                TreeNodeViewModel treeNode = (TreeNodeViewModel)arg;
                if (treeNode.Parent == null)
                {
                    return false;
                }
                if (!treeNode.IsHideable)
                {
                    return false;
                }
            }

            return true;
        }

        /// <summary>
        /// Decides whether the detail selection can be copied under the working selection, and as a
        /// side effect writes the message shown for it. The message is an add prompt when allowed,
        /// an impossible-type message when the types don't fit, and an already-exists message
        /// otherwise. Needs a non-empty detail tree and a selection; both selections are
        /// dereferenced after that check.
        /// </summary>
        private bool CanExecuteAddDetailItem(object arg)
        {
            bool canAdd = false;
            if (DetailSpaceTreeSource.Count == 0 || SelectedTreeNodeElement == null)
            {
                return false;
            }

            MenuItemTypes dropTypeElement = _selectedDetailTreeNodeElement.Node.MenuItemType;
            var targetElement = this.SelectedWorkingTreeNodeElement;
            canAdd = CanTreeAcceptAddedChildren(_selectedDetailTreeNodeElement, targetElement);
            if (canAdd)
            {
                if (dropTypeElement == AllowedDropType(targetElement.Node.MenuItemType))
                {
                    canAdd = true;
                }
                else
                {
                    canAdd = false;
                }
            }

            if (canAdd)
            {
                TextVisibility = Visibility.Visible;
                if (this.SelectedWorkingTreeNodeElement != null && this._selectedDetailTreeNodeElement != null)
                {
                    AddItemText = TextResources.Add + this._selectedDetailTreeNodeElement.Name + TextResources.To + this.SelectedWorkingTreeNodeElement.Node.DisplayName;
                }
            }
            else if (dropTypeElement != AllowedDropType(targetElement.Node.MenuItemType))
            {
                AddItemText = TextResources.ImpossibleToAdd + dropTypeElement + TextResources.ToA +
                               targetElement.Node.MenuItemType;
            }
            else
            {
                AddItemText = TextResources.ItExists + this._selectedDetailTreeNodeElement.Name + TextResources.InsideOf + targetElement.Name;
            }

            return canAdd;
        }

        /// <summary>
        /// Links the picked detail item under the working selection, returns to the working space
        /// and rebuilds it with the working selection shown. The detail tree is cleared the next
        /// time a source menu is chosen.
        /// </summary>
        private void AddDetailItem(object obj)
        {
            AddChildToTheTree(SelectedWorkingTreeNodeElement, _selectedDetailTreeNodeElement.Node.Data);
            AppManager.NotifyDataChanged();
            IsWorkingSpaceEnabled = true;
            LoadInformationOfWorkingSpace(SelectedWorkingTreeNodeElement);
        }

        private bool CanExecuteCancel(object arg)
        {
            return !IsWorkingSpaceEnabled;
        }

        /// <summary>
        /// Leaves the detail space without adding anything. IsWorkingSpaceEnabled is set first so
        /// the reselection goes to the working field. ListOfMenusAvailable is not null here,
        /// because only AddExistingMenuType disables the working space and it always assigns a
        /// list.
        /// </summary>
        private void Cancel(object obj)
        {
            IsWorkingSpaceEnabled = true;
            DetailSpaceTreeSource.Clear();
            this.SelectedTreeNodeElement = SelectedWorkingTreeNodeElement;
            DetailElementPath = "";
            ListOfMenusAvailable.Clear();
        }

        /// <summary>
        /// Up and down are allowed for tree nodes and program entries that are not hidden; null and
        /// other types are refused. End-of-list positions are handled inside the reorder methods.
        /// </summary>
        private bool CanExecuteDownCommand(object arg)
        {
            if (arg != null)
            {
                var treeItem = arg as TreeNodeViewModel;
                if (treeItem != null)
                {
                    if (treeItem.Node.IsHidden)
                    {
                        return false;
                    }

                    return true;
                }

                var programItem = arg as MenuItemProgramUIModel;
                if (programItem != null)
                {
                    if (programItem.Hide)
                    {
                        return false;
                    }

                    return true;
                }
            }

            return false;
        }

        /// <summary>
        /// Same rules as CanExecuteDownCommand.
        /// </summary>
        private bool CanExecuteUpCommand(object arg)
        {
            if (arg != null)
            {
                var treeItem = arg as TreeNodeViewModel;
                if (treeItem != null)
                {
                    if (treeItem.Node.IsHidden)
                    {
                        return false;
                    }

                    return true;
                }

                var programItem = arg as MenuItemProgramUIModel;
                if (programItem != null)
                {
                    if (programItem.Hide)
                    {
                        return false;
                    }

                    return true;
                }
            }

            return false;
        }

        /// <summary>
        /// Toggles the hidden state of a tree node or program in the working menu.
        /// ManageHiddenChild leaves IsHidden unchanged, so the test afterwards reads the state
        /// before the toggle. A node that was hidden is shown again and the tree reloads on its
        /// parent; otherwise it reloads on the node itself.
        /// </summary>
        private void Hide(object item)
        {
            if (item is TreeNodeViewModel)
            {
                var node = item as TreeNodeViewModel;
                this.ManageHiddenChild(node);
                if (node.Node.IsHidden)
                {
                    this.LoadInformationOfWorkingSpace(node.Parent);
                }
                else
                {
                    LoadInformationOfWorkingSpace(node);
                }
            }
            else if (item is MenuItemProgramUIModel)
            {
                var program = item as MenuItemProgramUIModel;
                ManageHiddenProgram(program);
            }

            AppManager.NotifyDataChanged();
        }

        /// <summary>
        /// Entry point for the view's tree selection; sender must be a TreeNodeViewModel or null,
        /// or the cast throws.
        /// </summary>
        public void OnDesignNodeSelected(object sender)
        {
            SelectedTreeNodeElement = (TreeNodeViewModel)sender;
        }

        /// <summary>
        /// Reloads the program side for the current selection. Menus and areas hold no programs, so
        /// the list is dropped. Groups and nodes load their programs and allow editing them only
        /// when not hidden. A selection without Node or Data, or of an unknown type, leaves the
        /// state as it was.
        /// </summary>
        public void OnDesignNodeChanged()
        {
            if (SelectedTreeNodeElement == null)
            {
                return;
            }

            if (SelectedTreeNodeElement.Node == null || SelectedTreeNodeElement.Node.Data == null)
            {
                return;
            }

            switch (SelectedTreeNodeElement.Node.Type)
            {
                case (int)MenuItemTypes.Menu:
                    IsHasPrograms = false;
                    ClearProgramList();
                    break;
                case (int)MenuItemTypes.Area:
                    IsHasPrograms = false;
                    ClearProgramList();
                    break;
                case (int)MenuItemTypes.Group:
                    IsHasPrograms = !SelectedTreeNodeElement.Node.IsHidden;
                    ProgramList =
                        new ObservableCollection<MenuItemProgramUIModel>(
                            MenuDesignHelper.LoadProgramsList(SelectedTreeNodeElement, WorkingTreeElementRootTreeNode.Data));
                    break;
                case (int)MenuItemTypes.Node:
                    IsHasPrograms = !SelectedTreeNodeElement.Node.IsHidden;
                    ProgramList =
                        new ObservableCollection<MenuItemProgramUIModel>(
                            MenuDesignHelper.LoadProgramsList(SelectedTreeNodeElement, WorkingTreeElementRootTreeNode.Data));
                    break;
            }
        }

        #region IDropTarget Members

        /// <summary>
        /// Turns on a move with an insert adorner only for allowed drags; for anything else
        /// dropInfo is left unchanged.
        /// </summary>
        public void DragOver(DropInfo dropInfo)
        {
            var sourceItem = dropInfo.Data;
           

            if (IsAProgram(sourceItem))
            {
                var sourceProgram = dropInfo.Data as MenuItemProgramUIModel;
                var targetProgram = dropInfo.TargetItem as MenuItemProgramUIModel;
                if (CanProgramBeDragged(sourceProgram, targetProgram))
                {
                    ApplyMoveEffect(dropInfo);
                }
            }
            else if (IsATreeNode(sourceItem))
            {
                var sourceNode = dropInfo.Data as TreeNodeViewModel;
                var targetNode = dropInfo.TargetItem as TreeNodeViewModel;

                if (sourceNode == null || targetNode == null)
                {
                    return;
                }

                if (CanBeMovedInTree(sourceNode, targetNode))
                {
                    ApplyMoveEffect(dropInfo);
                }
            }
        }

        /// <summary>
        /// Only siblings with the same Parent instance can be reordered by dragging. The dragged
        /// node must be designable, and the parent must have at least two children.
        /// </summary>
        private bool CanBeMovedInTree(TreeNodeViewModel sourceItem, TreeNodeViewModel targetItem)
        {
            if (sourceItem.Parent == targetItem.Parent)
            {
                if (sourceItem.IsDesignable)
                {
                    if (sourceItem.Parent.ItemSource.Count > 1)
                    {
                        return true;
                    }
                }
            }

            return false;
        }

        /// <summary>
        /// Both ends must be program entries, the dragged one must be designable, and it cannot be
        /// dropped on itself.
        /// </summary>
        private bool CanProgramBeDragged(MenuItemProgramUIModel sourceItem, MenuItemProgramUIModel targetItem)
        {
           return (null != sourceItem && null != targetItem && sourceItem.IsDesignable && sourceItem != targetItem);
        }

        private void ApplyMoveEffect(DropInfo dropInfo)
        {
            dropInfo.DropTargetAdorner = DropTargetAdorners.Insert;
            dropInfo.Effects = DragDropEffects.Move;
        }

        private bool IsATreeNode(object sourceType)
        {
            return sourceType is TreeNodeViewModel;
        }

        private bool IsAProgram(object sourceType)
        {
            return sourceType is MenuItemProgramUIModel;
        }

        /// <summary>
        /// The source type must be the one AllowedDropType gives for the target, the source cannot
        /// be the target, and it must not already be present. Under a group or node, the whole
        /// subtree of the nearest group ancestor is searched; under a menu or area, only the direct
        /// children. Example: adding node N under node M inside group G fails if N appears anywhere
        /// below G.
        /// </summary>
        private bool CanTreeAcceptAddedChildren(TreeNodeViewModel sourceItem, TreeNodeViewModel targetItem)
        {
            bool canAdd = false;
            if (sourceItem.Node.MenuItemType == AllowedDropType(targetItem.Node.MenuItemType))
            {
                bool existsChild;
                if ((targetItem.Node.MenuItemType == MenuItemTypes.Node) || (targetItem.Node.MenuItemType == MenuItemTypes.Group))
                {
                    var groupParent = GetNodeGroupParent(targetItem);
                    existsChild = ExistsChildInside(sourceItem, groupParent);
                }
                else
                {
                    existsChild = targetItem.Node.Children.Any(item => item.MenuItemID == sourceItem.Node.MenuItemID);
                }

                bool autoCicle = targetItem.Node.MenuItemID == sourceItem.Node.MenuItemID;
                canAdd = (!existsChild) && (!autoCicle);
            }

            return canAdd;
        }

        /// <summary>
        /// Walks up from targetItem to the first Group and returns the top-most node when there is
        /// none; null input returns null.
        /// </summary>
        private TreeNodeViewModel GetNodeGroupParent(TreeNodeViewModel targetItem)
        {
            TreeNodeViewModel nodeToVerify = targetItem;
            if (nodeToVerify != null)
            {
                for (; nodeToVerify.Node.MenuItemType != (MenuItemTypes.Group); nodeToVerify = nodeToVerify.Parent)
                {
                    if (nodeToVerify.Parent == null)
                    {
                        break;
                    }
                }
            }

            return nodeToVerify;
        }

        /// <summary>
        /// Depth-first search of treeToVerify's descendants, excluding treeToVerify itself, for a
        /// node with childToVerify's MenuItemID.
        /// </summary>
        private bool ExistsChildInside(TreeNodeViewModel childToVerify, TreeNodeViewModel treeToVerify)
        {
            bool existsChild = false;
            foreach (TreeNodeViewModel child in treeToVerify.ItemSource)
            {
                if (child.Node.MenuItemID.Equals(childToVerify.Node.MenuItemID))
                {
                    existsChild = true;
                }
                else if (child.ItemSource.Count > 0)
                {
                    existsChild = ExistsChildInside(childToVerify, child);
                }
                else
                {
                    existsChild = false;
                }

                if (existsChild)
                {
                    break;
                }
            }

            return existsChild;
        }

        /// <summary>
        /// Gives the child type accepted under each parent type; nodes accept nodes, so nodes can
        /// nest. Any other value throws.
        /// </summary>
        private MenuItemTypes AllowedDropType(MenuItemTypes parentType)
        {
            switch (parentType)
            {
                case MenuItemTypes.Menu:
                    return MenuItemTypes.Area;
                case MenuItemTypes.Area:
                    return MenuItemTypes.Group;
                case MenuItemTypes.Group:
                    return MenuItemTypes.Node;
                case MenuItemTypes.Node:
                    return MenuItemTypes.Node;
            }

            throw new Exception("Menu Item Type is not known");
        }

        /// <summary>
        /// Performs the reorder and raises the data-changed notification. For tree nodes the
        /// working tree is then rebuilt showing the dragged node, found again by id. A drop on a
        /// target of another type does nothing.
        /// </summary>
        public void Drop(DropInfo dropInfo)
        {
            var sourceItem = dropInfo.Data;

            if (IsAProgram(sourceItem))
            {
                var targetProgram = dropInfo.TargetItem as MenuItemProgramUIModel;
                if (targetProgram != null)
                {
                    SwapListNodesByDragNDrop((MenuItemProgramUIModel)dropInfo.Data, targetProgram, dropInfo.InsertIndex);
                    AppManager.NotifyDataChanged();
                }
            }
            else if (IsATreeNode(sourceItem))
            {
                var sourceNode = dropInfo.Data as TreeNodeViewModel;
                var targetNode = dropInfo.TargetItem as TreeNodeViewModel;
                if (targetNode != null && sourceNode != null)
                {
                    // Siblings come from the dragged node's model parent, the list of Node objects
                    // that GetIndexesOfItemsInList compares against.
                    SwapTreeNodesByDragNDrop(sourceNode, targetNode, sourceNode.Node.Parent.Children, dropInfo.InsertIndex);
                    AppManager.NotifyDataChanged();
                    LoadInformationOfWorkingSpace(sourceNode);
                }
            }
        }
        #endregion

        #region hide/unhide items

        /// <summary>
        /// Toggles a program's visibility in the working menu. Hiding adds a hide row that copies
        /// the program and its Order, with the working root as main menu, and leaves the original
        /// link in place. Unhiding deletes the row behind the entry. The list is reloaded
        /// afterwards.
        /// </summary>
        private void ManageHiddenProgram(MenuItemProgramUIModel programHidedUnhided)
        {
            if (!programHidedUnhided.Hide)
            {
                var hidedProgram = ModelRepository.GetNewModel<MenuItemProgram>();
                hidedProgram.MenuItemID = SelectedTreeNodeElement.Node.MenuItemID;
                hidedProgram.MainMenuItemID = WorkingTreeElementRootTreeNode.MenuItemID;
                hidedProgram.ProgramID = programHidedUnhided.ProgramID;
                hidedProgram.Order = programHidedUnhided.Order;
                hidedProgram.Hide = true;
            }
            else
            {
                ModelRepository.DeleteModel(programHidedUnhided.Data);
            }

            ProgramList =
                 new ObservableCollection<MenuItemProgramUIModel>(MenuDesignHelper.LoadProgramsList(SelectedTreeNodeElement, WorkingTreeElementRootTreeNode.Data));
        }

        /// <summary>
        /// Tree version of ManageHiddenProgram; it needs a parent and leaves Node.IsHidden
        /// unchanged. Hiding adds a hide row for the child under its parent, owned by the working
        /// root and carrying the current Order; Hide is the negation of IsHidden, which is true in
        /// this branch. Unhiding deletes the hide row that GetModel returns for this child within
        /// the working root, matched without the parent id.
        /// </summary>
        private void ManageHiddenChild(TreeNodeViewModel itemHidedUnhided)
        {
            Guid parentId = itemHidedUnhided.Parent.Node.MenuItemID;
            if (!itemHidedUnhided.Node.IsHidden)
            {
                var hidedMenu = ModelRepository.GetNewModel<MenuItemChildren>();
                hidedMenu.ChildMenuItemID = itemHidedUnhided.Node.MenuItemID;
                hidedMenu.MenuItemID = parentId;
                hidedMenu.MainMenuItemID = WorkingTreeElementRootTreeNode.MenuItemID;
                hidedMenu.Hide = !(itemHidedUnhided.Node.IsHidden);
                hidedMenu.Order = itemHidedUnhided.Node.Order;
            }
            else
            {
                var child = ModelRepository.GetModel<MenuItemChildren>(ch =>
                    ch.MainMenuItemID == WorkingTreeElementRootTreeNode.MenuItemID &&
                    ch.ChildMenuItemID == itemHidedUnhided.Node.MenuItemID && ch.Hide);
                if (child != null)
                {
                    ModelRepository.DeleteModel(child);
                }
            }
        }

        /// <summary>
        /// Clears the hidden state of every hidden ancestor, up to the root, so that an item added
        /// under it becomes visible. The hide row is removed while IsHidden is still true, and the
        /// flag is cleared afterwards.
        /// </summary>
        private void SetVisibilityToParents(TreeNodeViewModel parent)
        {
            if (parent != null)
            {
                if (parent.Node.IsHidden)
                {
                    ManageHiddenChild(parent);
                    parent.Node.IsHidden = false;
                }

                SetVisibilityToParents(parent.Parent);
            }
        }
        #endregion

        #region impelemntation of abstract WorkspaceBaseViewModel methods
        /// <summary>
        /// Rebuilds Translations for the working selection. Existing MenuItemTraslation rows become
        /// entries, and each language without a row, matched by LanguageID against IDIdioma, gets a
        /// new empty entry from FillTranslations. The combined entries are sorted by
        /// LanguageDisplay.
        /// </summary>
        public virtual void UpdateTranslations()
        {
            if (SelectedWorkingTreeNodeElement == null)
            {
                return;
            }

            var translations = ModelRepository.GetList<MenuItemTraslation>(mi => mi.MenuItemID.Equals(SelectedWorkingTreeNodeElement.Node.MenuItemID));
            var trans = translations.Select(itemTrans => new MenuItemTranslationUIModel((IDataObject)itemTrans));

            var langList = ModelRepository.GetList<Language>(language =>
                    !translations.Any(translation => translation.LanguageID == language.IDIdioma));
            var newTrans = FillTranslations(SelectedWorkingTreeNodeElement.Node.MenuItemID, langList);

            var orderedTranslations = trans.Concat(newTrans)
                                        .OrderBy(item => item.LanguageDisplay);

            Translations = new ObservableCollection<TranslationUIModel>(orderedTranslations.Cast<TranslationUIModel>());
        }

        /// <summary>
        /// Lazy iterator: entries are only created when the sorted sequence is enumerated, which
        /// happens in the ObservableCollection constructor.
        /// </summary>
        private IEnumerable<MenuItemTranslationUIModel> FillTranslations(Guid menuItemId, IEnumerable<Language> langList)
        {
            foreach (var lang in langList)
            {
                yield return new MenuItemTranslationUIModel(lang.IDIdioma, menuItemId);
            }
        }

        protected override void InitialiseHeader()
        {
            this.Header = LocalisationProvider.GetLocalisedText(TextResources.Menus);
        }

        #region command methods

        /// <summary>
        /// Creates a new top-level menu from a dialog that allows choosing a base menu to inherit
        /// from. It copies the id, description, image, type, base and design description. The
        /// working tree is not changed; only the data-changed notification is raised.
        /// </summary>
        public override void ExecuteAddCommand()
        {
            var advd = new AddMenuItemDialogViewModel(typeof(AddMenuItemDialogView))
            {
                ItemType = MenuItemTypes.Menu,
                Title = Manager.Properties.TextResources.AddNewMenu,
                InheritPossibility = Visibility.Visible
            };

            var dialogResult = advd.ShowDialog();
            if (dialogResult == null || dialogResult.Value == false)
            {
                return;
            }

            var itemToAdd = ModelRepository.GetNewModel<MenuItem>();
            itemToAdd.MenuItemID = advd.MenuItem.MenuItemID;
            itemToAdd.MenuItemDesc = advd.MenuItem.MenuItemDesc;
            itemToAdd.Image = advd.MenuItem.Image;
            itemToAdd.Type = advd.MenuItem.Type;
            itemToAdd.BaseMenuItemId = advd.MenuItem.BaseMenuItemId;
            itemToAdd.DesignDescription = advd.MenuItem.DesignDescription;
            AppManager.NotifyDataChanged();
        }

        /// <summary>
        /// Menus can always reach delete, other items only when designable. OnDeleteNodeExecuted
        /// still asks for confirmation and refuses a menu that others inherit from.
        /// </summary>
        public override bool CanExecuteDeleteCommand()
        {
            if (SelectedTreeNodeElement == null)
            {
                return false;
            }

            if (SelectedTreeNodeElement.Node.MenuItemType.Equals(MenuItemTypes.Menu))
            {
                return true;
            }

            return SelectedTreeNodeElement.IsDesignable;
        }

        public override bool CanExecuteAddCommand()
        {
            return true;
        }

        public override void ExecuteDeleteCommand()
        {
            OnDeleteNodeExecuted();
        }

        /// <summary>
        /// Rebuilds after the base refresh and keeps the working selection, which is found again by
        /// id in the new tree.
        /// </summary>
        public override void RefreshView()
        {
            base.RefreshView();
            this.LoadInformationOfWorkingSpace(SelectedWorkingTreeNodeElement);
        }
        #endregion

        #region Detail properties
        /// <summary>
        /// A null selection gives false; menus count as designable whatever the node reports.
        /// </summary>
        public bool IsDesignable
        {
            get
            {
                if (SelectedWorkingTreeNodeElement == null)
                {
                    return false;
                }

                return SelectedWorkingTreeNodeElement.Node.MenuItemType.Equals(MenuItemTypes.Menu)
                       || SelectedWorkingTreeNodeElement.IsDesignable;
            }

        }
        /// <summary>
        /// Passes through to the working selection. The setter needs a selection and raises no
        /// change notification of its own.
        /// </summary>
        public string MenuItemDesc
        {
            get
            {
                if (SelectedWorkingTreeNodeElement == null)
                {
                    return null;
                }

                return SelectedWorkingTreeNodeElement.MenuItemDesc;
            }

            set 
            {
                SelectedWorkingTreeNodeElement.MenuItemDesc = value;
            }
        }

        public string DesignDescription
        {
            get
            {
                if (SelectedWorkingTreeNodeElement == null)
                {
                    return null;
                }

                return SelectedWorkingTreeNodeElement.DesignDescription;
            }

            set
            {
                SelectedWorkingTreeNodeElement.DesignDescription = value;
            }
        }



        /// <summary>
        /// Setting the path also raises a change for Image, which is derived from it.
        /// </summary>
        public string ImagePath
        {
            get
            {
                if (SelectedWorkingTreeNodeElement == null)
                {
                    return null;
                }

                return SelectedWorkingTreeNodeElement.ImagePath;
            }

            set
            {
                SelectedWorkingTreeNodeElement.ImagePath = value;
                OnPropertyChanged(() => Image);
            }

        }

        /// <summary>
        /// Loaded through Util.GetImage from ImagePath on each read; null when there is no
        /// selection or no path.
        /// </summary>
        public BitmapImage Image
        {
            get 
            {
                if (SelectedWorkingTreeNodeElement == null || SelectedWorkingTreeNodeElement.ImagePath == null)
                {
                    return null;
                }

                return Util.GetImage(this.ImagePath);
            }
        }


        #endregion
        #endregion
    }
}

/*
 * Base for list screens with a master list and detail tabs. DataList holds the master rows in a
 * ListCollectionView; assigning it selects the first row before listeners hear of the new list,
 * and that selection fires OnSelectedItemChanged and the LazyLoadInternal hook. When the selected
 * tab's Tag is a Type, add and delete become detail operations handled by the
 * DeleteCurrentDetailSelectedItem, GetTypeRelatedElements and AddNewEntityDetail hooks. Otherwise
 * they act on the master row. Add and delete are disabled while Translations is set.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using Manager.Models;
using Manager.Properties;
using Manager.UIModels;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Manager.ViewModels
{
    public class MasterDetailViewModel : WorkspaceViewModel
    {
        int _selectedIndex;
        object _selectedItem;
        TabItem _selectedTabItem;
        ListCollectionView _dataList;

        public MasterDetailViewModel()
        {
            InitialiseHeader();
        }

        public int SelectedIndex
        {
            get { return _selectedIndex; }
            set
            {
                // A negative value due to term deselecting DataList, fake stateful behaviour. Uses last selected index.
                _selectedIndex = value != -1 ? value : _selectedIndex;
                OnPropertyChanged(() => SelectedIndex);
            }
        }

        public object SelectedItem
        {
            get { return _selectedItem; }
            set
            {
                // Runs before the null check, so subclasses see the changing hook even when the
                // assignment is ignored.
                OnSelectedItemChanging();
                // Null is ignored, so once a row is chosen the selection cannot be cleared through
                // this setter and IsVisible stays Visible.
                if (value == null) return;
                _selectedItem = value;
                OnPropertyChanged(() => SelectedItem);
                OnSelectedItemChanged();
            }
        }

        protected virtual void OnSelectedItemChanged()
        {
            LazyLoadInternal();
            OnPropertyChanged(() => IsVisible);
        }

        protected virtual void OnSelectedItemChanging()
        {
        }

        public virtual Visibility IsVisible
        {
            // Hidden, unlike Collapsed, keeps the detail area's layout space.
            get { return SelectedItem != null ? Visibility.Visible : Visibility.Hidden; }
        }

        public TabItem SelectedTabItem
        {
            get { return _selectedTabItem; }
            set
            {
                _selectedTabItem = value;
                OnPropertyChanged(() => SelectedTabItem);
                OnSelectedTabChanged();
            }
        }

        protected virtual void OnSelectedTabChanged()
        {
            // Switching tabs leaves translation mode, which re-enables add and delete.
            _isTranslation = false;
            LazyLoadInternal();
        }

        protected virtual void LazyLoadInternal()
        {
        }

        public virtual Type CurrentDetailType
        {
            // Null when no tab is selected or its Tag is not a Type; callers then treat the action
            // as a master-level one.
            get { return SelectedTabItem == null ? null : SelectedTabItem.Tag as Type; }
        }

        public ListCollectionView DataList
        {
            get { return _dataList; }
            set
            {
                _dataList = value;
                // An empty or null list keeps the previous SelectedItem, because the first row is
                // only selected when one exists.
                if (_dataList != null && _dataList.Count > 0)
                {
                    SelectedItem = _dataList.GetItemAt(0);
                }
                OnPropertyChanged(() => DataList);
                OnDataListChanged();
            }
        }

        protected virtual void OnDataListChanged()
        {
            UpdateRowCount();
        }

        protected virtual void LoadDataList()
        {}

        protected virtual void UpdateRowCount()
        {
            // DataList.Count counts the rows that pass the current filter, so 12 matching rows
            // give "12 " followed by the localised elements word; no rows give an empty string.
            if (DataList != null && DataList.Count > 0)
            {
                RowCountText = string.Format("{0} {1}",
                    DataList.Count.ToString(), LocalisationProvider.GetLocalisedText(TextResources.Elements));
            }
            else
            {
                RowCountText = string.Empty;
            }
        }

        public override void RefreshView()
        {
            base.RefreshView();
            LoadDataList();
        }

        public override bool CanExecuteDeleteCommand()
        {
            var canExecute = base.CanExecuteDeleteCommand();
            // While translations are shown, the base result is overridden to false.
            canExecute &= !_isTranslation;

            return canExecute;
        }

        public override bool CanExecuteAddCommand()
        {
            var canExecute = base.CanExecuteAddCommand();
            canExecute &= !_isTranslation;
            return canExecute;
        }

        public override void ExecuteDeleteCommand()
        {
            // This override replaces the workspace delegation to ContentViewModel; without a
            // selected row nothing happens.
            if (SelectedItem == null) return;

            if (CurrentDetailType == null)
            {
                DeleteCurrentSelectedItem();
            }
            else
            {
                var type = CurrentDetailType;
                // If DebugNullAssert returns true for the type, nothing is deleted.
                if (Extensions.DebugNullAssert(type, "Tag is not of type 'Type'"))
                    return;
                DeleteCurrentDetailSelectedItem();
            }
        }

        protected virtual void DeleteCurrentDetailSelectedItem()
        {
        }

        protected virtual void DeleteCurrentSelectedItem()
        {
            // Only UIModelBase rows can be deleted here; the dialog title is the localised delete
            // text plus the row's Name.
            var uiModel = SelectedItem as UIModelBase;
            if (uiModel == null) return;

            // ask for confirmation
            if (DataList == null ||
                MessageBox.Show(LocalisationProvider.GetLocalisedMessage(
                    Properties.MessageResources.ConfirmDeleteElement), LocalisationProvider.GetLocalisedText(
                        TextResources.Delete) + " " + uiModel.Name, MessageBoxButton.YesNo) != MessageBoxResult.Yes)
                return;

            // The row leaves the view first, then its Data is deleted through ModelRepository and
            // the application is told its data changed.
            DataList.Remove(uiModel);
            ModelRepository.DeleteModel(uiModel.Data);
            AppManager.NotifyDataChanged();
        }

        public override void ExecuteAddCommand()
        {
            base.ExecuteAddCommand();

            var dataType = CurrentDetailType;

            // uncategorized detail, first master, then detail
            if (dataType == null)
            {
                AddNewEntityBase();
                return;
            }

            // Detail items can only be added under a selected master row.
            if (SelectedItem == null)
                return;

            var itemsToShow = GetTypeRelatedElements(dataType);
            ShowNewDetailItems(dataType, itemsToShow);
        }

        /// <summary>
        /// show add dialog
        /// </summary>
        protected virtual void ShowNewDetailItems(Type dataType, IList itemsToShow)
        {
            var selector = WorkspaceHelper.LoadSelector(dataType, itemsToShow);
            if (selector == null)
                return;
            // LoadSelector turns a null or empty candidate list into an empty collection, so
            // having no candidates ends here without a dialog.
            if (selector.ItemCollection.Count == 0)
                return;

            var dialogResult = selector.ShowDialog();
            // Only an explicit true result continues; false, or a dialog closed without a result
            // (null), aborts.
            if ((!dialogResult.GetValueOrDefault()) || (!dialogResult.HasValue))
                return;
            if ((selector.SelectedItems == null) || (selector.SelectedItems.Count == 0))
                return;

            AddNewEntityDetail(selector.SelectedItems);
        }

        protected virtual void AddNewEntityBase()
        { }

        protected virtual void AddNewEntityDetail(IList iList)
        { }

        protected virtual IList GetTypeRelatedElements(Type type)
        {
            // Returning null means no candidates; subclasses supply the items the selector offers
            // for a detail type.
            return null;
        }

        protected virtual void AddItemToList<T>(IList<T> list, T item)
        {
            list.Add(item);
            // Adds to the given list and raises the application-wide change notice, like
            // WorkspaceHelper.AddItemToList.
            AppManager.NotifyDataChanged();
        }

        public override bool IsValid
        {
            get
            {
                if (DataList != null && DataList.Count > 0)
                {
                    // Same check as in FilterableWorkspaceViewModel: only new or modified
                    // UIModelBase rows are validated.
                    var type = DataList.SourceCollection.GetType().GetGenericArguments()[0];
                    if (type.BaseType != typeof(UIModelBase))
                        return true;

                    var uiModelList = DataList.SourceCollection.Cast<UIModelBase>();
                    var list = uiModelList
                        .Where(item =>
                            item.Data.State == DataObjectState.Modified ||
                            item.Data.State == DataObjectState.New);

                    foreach (var item in list)
                    {
                        if (!item.IsValid)
                            return false;
                    }
                }
                return true;
            }
        }
    }
}

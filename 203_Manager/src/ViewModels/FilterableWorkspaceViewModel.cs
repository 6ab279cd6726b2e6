/*
 * Adds text search on top of the master/detail list. The header builds a
 * HeaderDetailFilterViewModel, and its SearchTextChanged event runs ApplyFilter, as do a DataList
 * replacement and a delete. ApplyFilter creates the IFilterMachine on first use through the
 * SetFilterMachine hook and gives it the lowercased search text. It then installs a predicate on
 * the ListCollectionView and refreshes the row count.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Manager.UIModels;
using Cyrinex.Expertis.Engine.BE;

namespace Manager.ViewModels
{
    public class FilterableWorkspaceViewModel : MasterDetailViewModel
    {
        HeaderDetailFilterViewModel _filterContent;

        public FilterableWorkspaceViewModel()
        {
            InitialiseHeader();
        }

        public HeaderDetailFilterViewModel FilterContent
        {
            get { return _filterContent; }
            set
            {
                _filterContent = value;
                OnPropertyChanged(() => FilterContent);
            }
        }

        public IFilterMachine Filter { get; protected set; }

        protected override void InitialiseHeader()
        {
            // Each call replaces FilterContent and subscribes to the new instance; the base
            // constructors each call this method, so it runs once per constructor in the chain.
            FilterContent = new HeaderDetailFilterViewModel();
            FilterContent.SearchTextChanged += OnSearchTextChanged;
        }

        protected virtual void OnSearchTextChanged(object sender, EventArgs e)
        {
            ApplyFilter();
        }

        protected override void OnDataListChanged()
        {
            ApplyFilter();
            UpdateRowCount();
        }

        protected virtual List<string> GetFilterableProperties()
        {
            return new List<string>();
        }

        public override void ExecuteDeleteCommand()
        {
            base.ExecuteDeleteCommand();
            // interactive error checks get lost, so recreate them
            ApplyFilter();
        }

        public override bool IsValid
        {
            get
            {
                if (DataList != null && DataList.Count > 0)
                {
                    // Takes the element type of the source, e.g. ActiveSessionModel for a
                    // List<ActiveSessionModel>; a non-generic source makes the index throw, and
                    // types not deriving directly from UIModelBase count as valid.
                    var type = DataList.SourceCollection.GetType().GetGenericArguments()[0];
                    if (type.BaseType != typeof(UIModelBase))
                        return true;

                    var uiModelList = DataList.SourceCollection.Cast<UIModelBase>();
                    // Only new or modified items are checked; unchanged items never make the list
                    // invalid.
                    var list = uiModelList
                        .Where(item =>
                            item.Data.State == Cyrinex.Expertis.Engine.DataObjects.DataObjectState.Modified ||
                            item.Data.State == Cyrinex.Expertis.Engine.DataObjects.DataObjectState.New);

                    foreach (var item in list)
                    {
                        if (!item.IsValid)
                            return false;
                    }
                }
                return true;
            }
        }

        protected virtual void SetFilterMachine()
        {
        }

        protected virtual void ApplyFilter(string filterText = null)
        {
            if (DataList == null)
                return;
            // The filter is created lazily because subclasses supply it through SetFilterMachine,
            // which may leave it null.
            if (Filter == null)
                SetFilterMachine();
            if (Filter == null) //really really couldn't set it
                return;

            if (FilterContent != null && FilterContent.SearchText != null)
                Filter.FilterText = FilterContent.SearchText.ToLower();

            // if the list is adding a new item (interactive),
            // commit it before modifying the filter
            if (DataList.IsAddingNew)
                DataList.CommitNew();

            try
            {
                filterText = FilterContent != null ? FilterContent.SearchText : Filter.FilterText;
                // An empty search admits every non-null item; otherwise each item goes through
                // Filter.FilterResult, which was given the lowercased text, e.g. "ABC" becomes
                // "abc".
                DataList.Filter = string.IsNullOrEmpty(filterText) ? new Predicate<object>(item => item != null) : item => Filter.FilterResult(item);
            }
            catch (Exception exception)
            { MessageBox.Show(exception.Message); }
            
            UpdateRowCount();
        }
    }
}

/*
 * Static helpers that build the candidate list for a detail selector, wrap it in a
 * GenericListViewModel and add items with an application-wide change notice.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using Cyrinex.Expertis.Engine.DataObjects;
using Manager.ViewModels;
using Manager.Models;
using Manager.UIModels;

namespace Manager
{
    static class WorkspaceHelper
    {
        public static IList GetTypeRelatedElements<TModel, TDataObject>(IList<TModel> list)
            where TModel : UIModelBase, new()
            where TDataObject : IDataObject
        {
            // Loads every TDataObject from ModelRepository and wraps each in a new TModel, so the
            // candidates are fresh model instances compared to the list by Equals.
            var dataObjectList = ModelRepository.GetList<TDataObject>();
            if (dataObjectList == null)
                return null; //no point in continuing

            var uiModelList = dataObjectList
                .Select(model => new TModel { Data = model })
                .ToList();

            return GetNonExistingItems(list, new List<TModel>(uiModelList)) as IList;
        }

        private static IList<T> GetNonExistingItems<T>(IList<T> existingItems, IList<T> allItems)
            where T : UIModelBase
        {
            if (existingItems == null)
                return allItems;

            if (allItems == null)
                return null;

            // Keeps items that equal none of the existing ones, e.g. all of A, B, C with existing
            // B gives A and C; each item scans the whole existing list.
            var nonExistingItems = allItems
                .Where(item => existingItems
                    .Where(existingItem => item.Equals(existingItem))
                    .Count() == 0)
                .ToList();

            return nonExistingItems;
        }

        public static GenericListViewModel LoadSelector(Type dataType, IList itemsToShow)
        {
            // Null or empty input becomes an empty list; every item must be a UIModelBase for the
            // cast, and the selector lists them ordered by Name.
            if (itemsToShow == null || itemsToShow.Count == 0) { itemsToShow = new List<UIModelBase>(); }

            var itemsToSelect = new GenericListViewModel(typeof(Views.GenericListView), dataType, "Name")
            {
                ItemCollection = new System.Collections.ObjectModel.ObservableCollection<UIModelBase>(itemsToShow.Cast<UIModelBase>().OrderBy(m => m.Name)),
                Title = LocalisationProvider.GetLocalisedText(Properties.TextResources.Select)
            };

            return itemsToSelect;
        }

        public static void AddItemToList<T>(IList<T> list, T item)
        {
            list.Add(item);
            AppManager.NotifyDataChanged();
        }
    }
}

/*
 * Keeps a process-wide, in-memory list of data objects per type, loaded from ManagerService the
 * first time that type is requested. Later queries, additions, replacements and deletions act only
 * on these cached lists. Deleted objects that existed before are tracked separately, because they
 * leave their lists. GetChanges returns the changed items plus those deletions. AcceptChanges
 * marks every item unmodified and forgets the deletions. Clear or RemoveList make the next access
 * reload from the server.
 */
using System;
using System.CodeDom;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using Manager.Models;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.DataObjects;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using MenuItem = Cyrinex.Expertis.Engine.SystemDataObjects.MenuItem;

namespace Manager.Models
{
    /// <summary>
    /// Clase que actúa de intermediario entre la base de datos y el objeto de negocio
    /// </summary>
    internal static class ModelRepository
    {
        /// <summary>
        /// Keyed by exact runtime type, so a derived type gets a list of its own.
        /// </summary>
        private readonly static Dictionary<Type, IEnumerable> _repository = new Dictionary<Type, IEnumerable>();
        /// <summary>
        /// Keeps removed objects that were not newly added, so their deletion is still reported
        /// after they leave their list.
        /// </summary>
        private readonly static List<object> _deletedObjects = new List<object>();

        public static IEnumerable<TModel> GetRelationalModels<TModel, TRelDataObject>(Predicate<TRelDataObject> filter,
            Func<TRelDataObject, object> linkRelProperty, Func<TModel, object> linkProperty)
            where TRelDataObject : IDataObject
            where TModel : IDataObject
        {
            // This is a two-step join: gather link values from the related objects that pass the
            // filter, then keep the models whose link value is among them. Contains uses
            // object.Equals, so boxed values such as Guid match by value. The query is deferred
            // and runs again for each model checked.
            IEnumerable<object> idList = GetList<TRelDataObject>(filter).Select(dat => linkRelProperty(dat));

            return GetList<TModel>(modelData => idList.Contains(linkProperty(modelData)));
        }

        public static IEnumerable<TModel> GetList<TModel>()
        {
            // The as cast gives null if the stored list is not an IEnumerable of TModel.
            return GetList(typeof(TModel)) as IEnumerable<TModel>;
        }

        public static IEnumerable<TModel> GetList<TModel>(Predicate<TModel> predicate)
        {
            // A null predicate returns the whole list.
            if (predicate == null)
            {
                return GetList<TModel>();
            }

            return GetList<TModel>().Where(model => predicate(model));
        }

        public static IEnumerable GetList(Type type)
        {
            // Only the first access per type calls the server. Later calls return the cached list
            // until RemoveList or Clear drops it.
            if (!_repository.ContainsKey(type))
            {
                ManagerService serverProcedures = new ManagerService();
                _repository.Add(type, serverProcedures.GetSystemList(type));
            }

            return _repository[type];
        }

        public static TModel GetModel<TModel>(Predicate<TModel> predicate)
        {
            // Throws when more than one item matches. Returns the default value when none does.
            return GetList(predicate).SingleOrDefault();
        }

        public static void AddModel(IDataObject newModel)
        {
            // Only objects in the Added state are accepted. They go into the list for their
            // runtime type, which is loaded first if needed.
            if (newModel.State != DataObjectState.Added)
            {
                throw new ArgumentException();
            }

            IList modelList = GetList(newModel.GetType()) as IList;
            modelList.Add(newModel);
        }

        public static TModel GetNewModel<TModel>() where TModel : new()
        {
            TModel newModel = new TModel();
            // Loads the list if needed. The new object is appended with whatever state its
            // constructor gives it.
            IList modelList = GetList<TModel>() as IList;

            if (modelList == null)
            {
                throw new Exception("No se pudo agregar a la lista porque no es un lista");
            }

            modelList.Add(newModel);
            return newModel;
        }

        public static void DeleteModel(object model)
        {
            if (model == null)
            {
                throw new ArgumentNullException("model");
            }

            // Throws KeyNotFoundException if this type's list was never loaded.
            IList list = _repository[model.GetType()] as IList;
            list.Remove(model);

            IDataObject data = (IDataObject)model;
            // A newly added object is only dropped from its list. Any other object is marked
            // Deleted, unless it already is, and tracked for GetChanges.
            if (data.State != DataObjectState.Added)
            {
                if (data.State != DataObjectState.Deleted)
                {
                    ((IDataObject)model).Delete();
                }

                _deletedObjects.Add(model);
            }
        }

        public static void DeleteAllModels<T>() where T : IDataObject
        {
            // Guarda una copia de la lista primero y luego itera en la copia
            List<T> list = GetList<T>().ToList();
            foreach (T model in list)
            {
                DeleteModel(model);
            }
        }

        public static bool IsAnyChangePending()
        {
            if (_repository == null)
                return false;

            // A pending deletion alone counts as a change.
            if (_deletedObjects.Count > 0)
            {
                return true;
            }

            foreach (var collection in _repository.Values)
            {
                foreach (var item in collection)
                {
                    var dataItem = item as IDataObject;
                    // Items that are not IDataObject are skipped here, whereas GetChanges would
                    // throw on them.
                    if (dataItem != null && dataItem.State != DataObjectState.Unmodified)
                    {
                        return true;
                    }
                }
            }


            return false;
        }

        /// <summary>
        /// Devuelve una lista de dataobjects, que contiene los cambios a realizar sobre la base de datos,
        /// acordes a lo que contiene el repositorio. Solo los cambios al repositorio.
        /// </summary>
        public static List<IDataObject> GetChanges()
        {
            List<IDataObject> changes = new List<IDataObject>();

            // Added and modified items come first, followed by the tracked deletions. Deleted
            // objects no longer sit in their lists, so none is listed twice.
            foreach (IDataObject data in _repository.Values.SelectMany(collection => collection.Cast<IDataObject>(), (collection, item) => new { collection, item }).Where(a => a.item.State != DataObjectState.Unmodified).Select(a => a.item))
            {
                changes.Add(data);
            }

            foreach (IDataObject deletedObject in _deletedObjects)
            {
                changes.Add(deletedObject);
            }

            return changes;
        }

        public static void Clear()
        {
            _repository.Clear();
            _deletedObjects.Clear();
        }

        public static void AcceptChanges()
        {
            // The changed items are collected before their states are reset.
            var changes = _repository.Values.SelectMany(collection => collection.Cast<IDataObject>(), (collection, item) => new { collection, item }).Where(a => a.item.State != DataObjectState.Unmodified).Select(a => a.item).ToList();

            changes.ForEach(dat => dat.SetState(DataObjectState.Unmodified));

            _deletedObjects.Clear();
        }

        public static void RemoveList<TModel>()
        {
            // Dropping the list makes the next GetList fetch it from the server again.
            Type type = typeof(TModel);
            if (_repository.ContainsKey(type))
            {
                _repository.Remove(type);
            }
        }

        public static void UpdateModel<TModel>(TModel currentModel, TModel newModel)
        {
            // A null on either side makes this a no-op.
            if (currentModel == null || newModel == null) return;

            Type type = typeof(TModel);

            // The list is chosen by TModel, not by runtime type as in AddModel and DeleteModel,
            // and it must already be loaded. The new model goes to the end of the list, not to the
            // old one's position.
            IList list = _repository[type] as IList;
            list.Remove(currentModel);
            list.Add(newModel);
            _repository[type] = list as IEnumerable;
        }
    }
}

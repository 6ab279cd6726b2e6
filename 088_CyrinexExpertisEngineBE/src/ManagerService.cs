/*
 * ManagerService reads and saves system-database objects and finds business processes and tasks in
 * assemblies by reflection. Reads go straight to AdminData. A save through SetSystemData runs in
 * one transaction on the system connection. Deleted ProcessTaskChange and EntityBusinessRule
 * objects are written first, then every ProcessData, then the remaining changed objects sorted
 * into dependency tiers by OrderSystemUpdates. Each object passes through SetSystemDataInternal,
 * which applies the business rules before AdminData.SetData. After the commit, caches are reset
 * according to the types present. The reflection methods share the _businessHelperType and
 * _processType fields for their IsSubclassOf checks.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Reflection;
using System.IO;
using Cyrinex.Expertis.Engine.DAL;
using Cyrinex.Expertis.Engine.DataObjects;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;
using System.Linq;


namespace Cyrinex.Expertis.Engine.BE
{
    // The system table Program, not the client-side Engine.Program of the same name.
    using Program = Cyrinex.Expertis.Engine.SystemDataObjects.Program;

    [Transactional(UpdateSessionLastUse = false)]
    public class ManagerService : ContextBoundObject
    {
        /// <summary>
        /// Runs the SystemInfoUpdater on the named database, then resets every cache type so no
        /// cached system data from before the update remains.
        /// </summary>
        public void UpdateSystemDataBase(string dataBaseName)
        {
            SystemInfoUpdater updater = new SystemInfoUpdater();
            updater.Update(dataBaseName);

            CacheManager cacheMgr = new CacheManager();
            cacheMgr.ResetCache(CacheType.All);
        }

        /// <summary>
        /// Retrieves all the SystemDataObjects for one type
        /// </summary>
        /// <param name="type"></param>
        /// <returns></returns>
        public IEnumerable GetSystemList(Type type)
        {
            // Delegates with no filter and no order.
            return GetSystemList(type, null, null);
        }

        public IEnumerable GetSystemList(Type type, IFilter filter, string order)
        {
            return AdminData.GetListOf(type, filter, order, true);
        }

        /// <summary>
        /// Returns the first matching object, or null when the list is empty; any further matches
        /// are ignored.
        /// </summary>
        public object GetSystemDataObject(Type type, IFilter filter)
        {
            object dataObject = null;
            IList list = AdminData.GetListOf(type, filter, null, true);
            if (list.Count != 0)
                dataObject = list[0];
            return dataObject;
        }

        /// <summary>
        /// Entry point for saving a batch: the whole list, including unmodified objects, is handed
        /// to the ordered update so it is written inside one transaction.
        /// </summary>
        public void SetSystemData(IList<IDataObject> data)
        {
            ExecuteOrderedManagerUpdates(data);
        }

        public List<AppSession> GetSessions()
        {
            return AdminData.GetSessions();
        }
        /// <summary>
        /// The order matters: the group-field and translation rules can call Delete, so the Deleted
        /// check runs afterwards and also sees objects those rules have just deleted. The cascade
        /// only acts for Group and Program, so a GroupField deleted here triggers nothing more.
        /// </summary>
        private void ApplySystemBusinessRules(IDataObject data)
        {
            if (data is Cyrinex.Expertis.Engine.SystemDataObjects.GroupField)
            {
                this.ApplyGroupFieldBusinessRules(data);
            }
            ApplyTranslationBusinessRules(data);
            if (data.State == DataObjectState.Deleted)
            {
                this.ApplyDeleteSystemBusinessRules(data);
            }
        }
        /// <summary>
        /// Dispatches on the concrete translation type and passes the current text together with
        /// the original text, which is null when there is no Original. ProgramTraslation has its
        /// own rule because it has two text fields.
        /// </summary>
        private void ApplyTranslationBusinessRules(IDataObject data)
        {
            if (data is ActionTraslation)
            {
                this.GenericTranslationBusinessRules(((ActionTraslation) data).Traduccion, (data.Original == null) ? null : ((ActionTraslation) data.Original).Traduccion, data);
            }
            else if (data is EnumerateTraslation)
            {
                this.GenericTranslationBusinessRules(((EnumerateTraslation) data).Traduccion, (data.Original == null) ? null : ((EnumerateTraslation) data.Original).Traduccion, data);
            }
            else if (data is ManagerLayoutTraslation)
            {
                this.GenericTranslationBusinessRules(((ManagerLayoutTraslation) data).Traduccion, (data.Original == null) ? null : ((ManagerLayoutTraslation) data.Original).Traduccion, data);
            }
            else if (data is Messages)
            {
                this.GenericTranslationBusinessRules(((Messages) data).Traduccion, (data.Original == null) ? null : ((Messages) data.Original).Traduccion, data);
            }
            else if (data is ProgramTraslation)
            {
                this.ProgramTranslationBusinessRules((ProgramTraslation) data);
            }
            else if (data is ReportTraslation)
            {
                this.GenericTranslationBusinessRules(((ReportTraslation) data).Traduccion, (data.Original == null) ? null : ((ReportTraslation) data.Original).Traduccion, data);
            }
            else if (data is TextTraslation)
            {
                this.GenericTranslationBusinessRules(((TextTraslation) data).Traduccion, (data.Original == null) ? null : ((TextTraslation) data.Original).Traduccion, data);
            }
            else if (data is MenuItemTraslation)
            {
                this.GenericTranslationBusinessRules(((MenuItemTraslation) data).Traslation, (data.Original == null) ? null : ((MenuItemTraslation) data.Original).Traslation, data);
            }
        }
        /// <summary>
        /// An empty text means the translation row should not exist. A Modified row is deleted, and
        /// a New row is set back to Unmodified so it is never inserted. A non-empty text on a
        /// Modified row whose original text was empty becomes New, because rows with empty text are
        /// never kept by this rule. For example, changing a translation from "" to "Hola" turns the
        /// save into an insert, and changing "Hola" to "" turns it into a delete.
        /// </summary>
        private void GenericTranslationBusinessRules(string text, string textOriginal, IDataObject data)
        {
            if (string.IsNullOrEmpty(text))
            {
                if (data.State == DataObjectState.Modified)
                {
                    data.Delete();
                }
                if (data.State == DataObjectState.New)
                {
                    data.SetState(DataObjectState.Unmodified);
                }
            }
            else if ((data.State == DataObjectState.Modified) && (string.IsNullOrEmpty(textOriginal)))
            {
                data.SetState(DataObjectState.New);
            }
        }
        /// <summary>
        /// Same rule as the generic one, but the row counts as empty only when both Traduccion and
        /// TraduccionForm are empty. A row stays if either field has text.
        /// </summary>
        private void ProgramTranslationBusinessRules(ProgramTraslation data)
        {
            if (string.IsNullOrEmpty(data.Traduccion) && (string.IsNullOrEmpty(data.TraduccionForm)))
            {
                if (data.State == DataObjectState.Modified)
                {
                    data.Delete();
                }
                if (data.State == DataObjectState.New)
                {
                    ((IDataObject) data).SetState(DataObjectState.Unmodified);
                }
            }
            else if ((data.State == DataObjectState.Modified) && (string.IsNullOrEmpty(data.Original.Traduccion)) && (string.IsNullOrEmpty(data.Original.TraduccionForm)))
            {
                ((IDataObject) data).SetState(DataObjectState.New);
            }
        }
        /// <summary>
        /// A GroupField with IDSeguridad 0 is deleted whatever its state. A Modified row whose
        /// original IDSeguridad was 0 becomes New.
        /// </summary>
        private void ApplyGroupFieldBusinessRules(IDataObject data)
        {
            GroupField gf = (GroupField) data;
            if (gf.IDSeguridad == 0)
            {
                data.Delete();
            }
            else if (((gf.State == DataObjectState.Modified) && (gf.Original != null)) && (gf.Original.IDSeguridad == 0))
            {
                data.SetState(DataObjectState.New);
            }
        }
        /// <summary>
        /// Cascades a Group deletion to its GroupEntity and GroupField rows and a Program deletion
        /// to its MenuItemProgram rows. Each dependent is marked deleted and saved at once through
        /// SetSystemDataInternal. Because the parent is saved only after its rules return, the
        /// dependents are written before the parent row.
        /// </summary>
        private void ApplyDeleteSystemBusinessRules(IDataObject data)
        {
            List<IDataObject> toDelete = new List<IDataObject>();
            GuidFilterItem item;

            if (data is Group)
            {
                item = new GuidFilterItem("IDGrupo", ((Group) data).IDGrupo);
                toDelete.AddRange(AdminData.GetListOf<GroupEntity>(item, null, false).ToArray());

                item = new GuidFilterItem("IDGrupo", ((Group) data).IDGrupo);
                toDelete.AddRange(AdminData.GetListOf<GroupField>(item, null, false).ToArray());
            }
            else if (data is Program)
            {
                item = new GuidFilterItem("ProgramId", ((Program) data).IDPrograma);                
                toDelete.AddRange(AdminData.GetListOf<MenuItemProgram>(item, null, false).ToArray());
            }
            toDelete.ForEach((x) => x.Delete());
            foreach (IDataObject item1 in toDelete)
            {
                // Each dependent goes through the full rules again. For example, a cascaded
                // GroupField hits the IDSeguridad rule and the Deleted check, but it is neither a
                // Group nor a Program, so the recursion ends there.
                SetSystemDataInternal(item1);        
            }
        }

        void ExecuteOrderedManagerUpdates(IList<IDataObject> data)
        {
            // Hay que enviarle al AdminData que utilice el contecto del systemdb
            AdminData.SetSystemDbAsCurrentConnection();

            // Every write below, cascades included, happens between this BeginTx and the CommitTx.
            // An exception before the commit leaves it unreached.
            AdminData.BeginTx();

            // Runs first, so deleted and merged ProcessData objects are already set to Unmodified
            // before the Where below is evaluated.
            ExecuteExtensibilityElements(data);

            // Where and OrderBy are lazy, so object states are read when ExecuteElements starts
            // enumerating, after the extensibility step. OrderBy is stable, so objects with the
            // same tier keep their order from the list.
            IOrderedEnumerable<IDataObject> orderedElements
                = data.Where(element => element.State != DataObjectState.Unmodified).OrderBy(
                    element => OrderSystemUpdates(element));

            ExecuteElements(orderedElements);

            AdminData.CommitTx(true);

            // Called after the commit with the full list, so the cache reset depends on which
            // types are in the batch, not on whether they actually changed.
            RefreshCache(data);
        }

        /// <summary>
        /// Deleted ProcessTaskChange objects go first, then deleted EntityBusinessRule objects.
        /// After that, all ProcessData objects are written in any state, sorted by
        /// ProcessDataComparer. The trailing OfType&lt;IDataObject&gt;() only converts each
        /// sequence back to the type ExecuteElements accepts.
        /// </summary>
        void ExecuteExtensibilityElements(IList<IDataObject> data)
        {
            ExecuteElements(data.Where(d => d.State == DataObjectState.Deleted).OfType<ProcessTaskChange>().OfType<IDataObject>());
            ExecuteElements(data.Where(d => d.State == DataObjectState.Deleted).OfType<EntityBusinessRule>().OfType<IDataObject>());

            var processes = data.OfType<ProcessData>().ToList();
            ConvertDeleteInsertToUpdate(processes);
            ProcessDataComparer comparer = new ProcessDataComparer(processes);

            ExecuteElements(processes.OrderBy(p => p, comparer).OfType<IDataObject>());
        }

        /// <summary>
        /// Pairs each deleted process with a new process that has the same ProcessID, compared
        /// ignoring case under the current culture. The new one takes over the deleted one's
        /// Original, and the deleted one is removed from the list and set to Unmodified so it is
        /// neither saved nor picked up by the ordered pass. For example, deleting "Approve" and
        /// adding "APPROVE" leaves one New object that carries the stored original values.
        /// </summary>
        void ConvertDeleteInsertToUpdate(List<ProcessData> processes)
        {
            // The loop runs over an array snapshot, so removing items from processes inside the
            // loop does not affect the iteration.
            var deletedProcesses = processes.Where(pd => pd.State == DataObjectState.Deleted).ToArray();
            for (int i = 0; i < deletedProcesses.Length; i++)
            {
                var deletedProcess = deletedProcesses[i];
                ProcessData insertedProcess = processes.FirstOrDefault(pd => pd.State == DataObjectState.New && deletedProcess.ProcessID.Equals(pd.ProcessID, StringComparison.CurrentCultureIgnoreCase));
                if (insertedProcess != null)
                {
                    insertedProcess.SetOriginal(deletedProcess.Original);
                    processes.Remove(deletedProcess);
                    ((IDataObject) deletedProcess).SetState(DataObjectState.Unmodified);
                }
            }
        }

        /// <summary>
        /// Builds a flag set with one check per cache type. For example, a batch holding an Entity
        /// and a ProcessData resets Entities | FlowControlTypes. The CacheManager is used only when
        /// at least one flag is set.
        /// </summary>
        static void RefreshCache(IList<IDataObject> data)
        {
            CacheType reset = CacheType.None;
            // Control cache aplicaciones
            if (data.Any(item => item is Application))
                reset |= CacheType.Applications;

            // Control cache entities
            if (data.Any(item => item is Entity))
                reset |= CacheType.Entities;

            // Cache Alerts
            if (data.Any(item => item is Alert))
                reset |= CacheType.Alert;

            if (data.Any(item => item is DataBase))
                reset |= CacheType.DataBases;

            if (data.Any(item => item is FlowControlType || item is ProcessData || item is ProcessTaskChange))
                reset |= CacheType.FlowControlTypes;

            if (data.Any(item => item is EntityBusinessRule))
                reset |= CacheType.BusinessRules;

            if (reset != CacheType.None)
            {
                CacheManager cm = new CacheManager();
                cm.ResetCache(reset);
            }
        }

        /// <summary>
        /// Tiers 0 to 4 put referenced objects before the objects that point to them. For example,
        /// a new Group (2) is written before a new GroupUser (4). A type not listed gets tier 0.
        /// </summary>
        static int OrderSystemUpdates(IDataObject dataObject)
        {
            // New and Modified
            int order = 0;

            if (dataObject is Cyrinex.Expertis.Engine.SystemDataObjects.Action
                || dataObject is Program
                || dataObject is Language
                || dataObject is MenuItem
                || dataObject is Enumerate
                || dataObject is Table
                || dataObject is LicenseCounter
                || dataObject is ProcessData
                || dataObject is Text)
            {
                order = 0;
            }
            else if (
            dataObject is ActionProgram
            || dataObject is ActionTraslation
            || dataObject is Entity
            || dataObject is Enterprise
            || dataObject is EnumerateTraslation
            || dataObject is Cyrinex.Expertis.Engine.SystemDataObjects.Field
            || dataObject is MenuItemChildren
            || dataObject is MenuItemProgram
            || dataObject is MenuItemTraslation
            || dataObject is Messages
            || dataObject is ProcessTaskChange
            || dataObject is ProgramTraslation
            || dataObject is Relation
            || dataObject is ReportTraslation
            || dataObject is Satelite
            || dataObject is TextTraslation
            )
            {
                order = 1;
            }
            else if (dataObject is Group || dataObject is DataBase || dataObject is EntityBusinessRule || dataObject is FieldTraslation || dataObject is Cyrinex.Expertis.Engine.SystemDataObjects.Report)
            {
                order = 2;
            }
            else if (dataObject is ActionGroup || dataObject is User || dataObject is GroupEntity ||
                    dataObject is GroupField || dataObject is GroupProgram ||
                    dataObject is GroupReport || dataObject is ProgramReport)
            {
                order = 3;
            }
            else if (dataObject is Alert || dataObject is GroupUser ||
                    dataObject is Machine || dataObject is UserDb || dataObject is UserPassword)
            {
                order = 4;
            }

            if (dataObject.State == DataObjectState.Deleted)
            {
                // Deleted objects reverse the tiers and sort after every new or modified object. A
                // deleted GroupUser gets int.MaxValue - 4 and is deleted before a deleted Group at
                // int.MaxValue - 2, so dependents go before their parents.
                order = int.MaxValue - order;
            }

            return order;
        }

        void ExecuteElements(IEnumerable<IDataObject> data)
        {
            foreach (IDataObject dataObject in data)
            {
                SetSystemDataInternal(dataObject);
            }
        }

        /// <summary>
        /// Null is returned unchanged. Otherwise the business rules may change the state, for
        /// example from New to Unmodified, before AdminData.SetData receives the object.
        /// </summary>
        IDataObject SetSystemDataInternal(IDataObject data)
        {
            if (data == null)
                return null;

            this.ApplySystemBusinessRules(data);

            AdminData.SetData(data, true);

            return data;
        }

        /// <summary>
        /// Looks in the current directory for assemblies with "Business" in its name and that contain
        /// business processes or entities inheriting BusinessHelper.
        /// </summary>
        /// <returns></returns>
        public List<String> GetAssembliesWithProcess()
        {
            // Scans the *.dll files in the process's current working directory, which is not
            // necessarily the application base. Names starting with "Expertis.Engine" are skipped.
            List<String> result = new List<string>();            
            string directory = System.IO.Directory.GetCurrentDirectory();
            foreach (string file in System.IO.Directory.GetFiles(directory, "*.dll"))
            {
                string assemblyName = Path.GetFileNameWithoutExtension(file);
                if (!assemblyName.StartsWith("Expertis.Engine") && assemblyName.Contains("Business"))
                {
                    try
                    {
                        // Loads the assembly by its file name. Any load or GetTypes failure is
                        // swallowed by the empty catch, and the assembly is left out. The break
                        // after the first matching type makes sure each assembly is added only
                        // once.
                        foreach (Type type in Assembly.Load(assemblyName).GetTypes())
                        {
                            if (type.IsSubclassOf(_businessHelperType) || type.IsSubclassOf(_processType))
                            {
                                result.Add(assemblyName);
                                break;
                            }
                        }
                    }
                    catch
                    {
                    }
                }
            }

            return result;
        }

        /// <summary>
        /// Name comes from ProcessServer.GetProcessID and AssemblyName from
        /// ProcessServer.GetAssemblyName. GetType below later joins FullName and AssemblyName back
        /// together to resolve the type.
        /// </summary>
        ProcessDefinitionInfo GetProcessInfo(Type type, ProcessType processType)
        {
            return new ProcessDefinitionInfo()
            {
                Name = ProcessServer.GetProcessID(type),
                FullName = type.FullName,
                AssemblyName = ProcessServer.GetAssemblyName(type),
                ProcessType = processType
            };
        }

        /// <summary>
        /// Rebuilds a type name from FullName, ProcessServer.TypeNameDelimiter and AssemblyName.
        /// Type.GetType ignores case and throws, instead of returning null, when the type cannot be
        /// resolved.
        /// </summary>
        static Type GetType(ProcessDefinitionInfo processInfo)
        {
            string typeName = processInfo.FullName + ProcessServer.TypeNameDelimiter + processInfo.AssemblyName;
            return Type.GetType(typeName, true, ignoreCase: true);
        }

        /// <summary>
        /// Retrieves the types in a given assembly that are business processes
        /// </summary>
        /// <returns></returns>
        public List<ProcessDefinitionInfo> GetAssemblyProcesses(string assemblyName, bool alsoEntities)
        {
            // An empty or null name yields an empty list without loading anything.
            List<ProcessDefinitionInfo> result = new List<ProcessDefinitionInfo>();
            if (string.IsNullOrEmpty(assemblyName))
                return result;

            Assembly assembly = Assembly.Load(assemblyName);
            if (assembly != null)
            {
                foreach (Type t in assembly.GetTypes())
                {
                    // A Process subclass gives one Process entry. When alsoEntities is true, a
                    // BusinessHelper subclass gives four entries, one each for addnew, validate,
                    // update and delete, all sharing the same name and type.
                    if (t.IsSubclassOf(_processType))
                        result.Add(GetProcessInfo(t, ProcessType.Process));
                    else if (alsoEntities && t.IsSubclassOf(_businessHelperType))
                    {
                        result.Add(GetProcessInfo(t, ProcessType.EntityAddnew));
                        result.Add(GetProcessInfo(t, ProcessType.EntityValidate));
                        result.Add(GetProcessInfo(t, ProcessType.EntityUpdate));
                        result.Add(GetProcessInfo(t, ProcessType.EntityDelete));
                    }
                }
            }

            return result;
        }

        /// <summary>
        /// Creates the helper through its parameterless constructor, builds the object-typed
        /// process that matches processInfo.ProcessType, and lets the helper register its tasks on
        /// it. Any other ProcessType returns null.
        /// </summary>
        static Process GetEntityProcess(ProcessDefinitionInfo processInfo)
        {
            Process p = null;
            Type t = GetType(processInfo);

            BusinessHelper bh = Activator.CreateInstance(t) as BusinessHelper;
            switch (processInfo.ProcessType)
            {
                case ProcessType.EntityAddnew:
                    p = new AddnewProcess<object>();
                    bh.RegisterAddnewTasks(p);
                    break;
                case ProcessType.EntityValidate:
                    p = new ValidateProcess<object>();
                    bh.RegisterValidateTasks(p);
                    break;
                case ProcessType.EntityUpdate:
                    p = new UpdateProcess<object>();
                    bh.RegisterUpdateTasks(p);
                    break;
                case ProcessType.EntityDelete:
                    p = new DeleteProcess<object>();
                    bh.RegisterDeleteTasks(p);
                    break;
            }
            return p;
        }

        /// <summary>
        /// Retrieves all the tasks of a given process
        /// </summary>
        /// <param name="processInfo"></param>
        /// <returns></returns>
        public List<TaskInfo> GetProcessTasks(ProcessDefinitionInfo processInfo)
        {
            // A null processInfo gives an empty list. A type that is neither a BusinessHelper
            // subclass nor a Process also gives an empty list, because the as cast yields null.
            List<TaskInfo> result = new List<TaskInfo>();
            if (processInfo == null)
                return result;

            Type t = GetType(processInfo);
            Process p = null;
            if (t.IsSubclassOf(_businessHelperType))
                p = GetEntityProcess(processInfo);
            else
                p = Activator.CreateInstance(t) as Process;

            if (p != null)
            {
                // Order is the zero-based position of the task in p.Tasks. Only IFlowControlTask
                // tasks get FlowControlName, set to the short class name without the namespace.
                int i = 0;
                foreach (ITask task in p.Tasks)
                {
                    TaskInfo ti = new TaskInfo()
                    {
                        Order = i,
                        TaskID = ProcessServer.GetTaskId(task)
                    };
                    if (task is IFlowControlTask)
                    {
                        ti.FlowControlName = task.GetType().Name;
                    }
                    result.Add(ti);
                    i++;
                }
            }

            return result;
        }

        /// <summary>
        /// Retrieves all the tasks defined in an assembly
        /// </summary>
        /// <param name="assemblyName"></param>
        /// <returns></returns>
        public List<ProcessData> GetAssemblyTasks(string assemblyName, Type dataType)
        {
            // Collects every method, found with ProcessServer.TaskMethodFlags, that carries
            // TaskAttribute, inherited attributes included. When dataType is given, only methods
            // whose first parameter is exactly dataType or a subclass of it are kept, so
            // parameterless methods are left out.
            List<ProcessData> result = new List<ProcessData>();
            if (string.IsNullOrEmpty(assemblyName))
                return result;

            Assembly assembly = Assembly.Load(assemblyName);
            if (assembly != null)
            {
                Type attributeType = typeof(TaskAttribute);
                foreach (Type t in assembly.GetTypes())
                {
                    foreach (MethodInfo mi in t.GetMethods(ProcessServer.TaskMethodFlags))
                    {
                        if (mi.GetCustomAttributes(attributeType, true).Length > 0)
                        {
                            if (dataType != null)
                            {
                                ParameterInfo[] pi = mi.GetParameters();
                                if (pi.Length > 0 && (pi[0].ParameterType == dataType || pi[0].ParameterType.IsSubclassOf(dataType)))
                                {
                                    result.Add(ProcessServer.ProcessDataFromMethod(mi));
                                }
                            }
                            else
                            {
                                result.Add(ProcessServer.ProcessDataFromMethod(mi));
                            }
                        }
                    }
                }
            }

            return result;
        }

        /// <summary>
        /// IsSubclassOf is false for the type itself, so BusinessHelper and Process themselves
        /// never count as matches in the reflection scans.
        /// </summary>
        Type _businessHelperType = typeof(BusinessHelper);
        Type _processType = typeof(Process);

    }
}

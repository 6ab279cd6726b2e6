/*
 * Builds, caches and runs processes and their tasks, and can rewrite them from configuration
 * loaded through AdminData. GetProcess and GetEntityProcess create one Process per type under a
 * lock on s_Processes. When Overriding is on, they pick a configured replacement class and pass
 * the instance through ConfigureProcessTasks, which first applies ProcessTaskChange rows (inserts,
 * disables) and then swaps or removes single tasks according to their ProcessData. Tasks and
 * processes are matched to configuration by string IDs built by GetProcessID and GetTaskId. Method
 * tasks are bound by reflection to methods taking (input, ServiceProvider), with instance targets
 * taken from the shared s_services, and ResetCache drops every cache so the next access reloads.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;

using Cyrinex.Expertis.Engine.DAL;

using Cyrinex.Expertis.Engine.SystemDataObjects;
using Cyrinex.Expertis;

namespace Cyrinex.Expertis.Engine.BE.BusinessProcesses {
    public static class ProcessServer {
        /// <summary>
        /// Configuration rows keyed case-insensitively by ProcessID; ProcessesData builds this
        /// lazily and ResetCache sets it back to null so the next read reloads it.
        /// </summary>
        static Dictionary<string, ProcessData> s_ProcessesData;
        /// <summary>
        /// Flow-control type definitions keyed by FlowControlTypeID, filled lazily by
        /// FlowControlTaskTypesData.
        /// </summary>
        static Dictionary<Guid, FlowControlType> s_FlowControlTypesData;
        /// <summary>
        /// Lets task lookups find methods of any accessibility, whether static or instance.
        /// </summary>
        internal static BindingFlags TaskMethodFlags = BindingFlags.Instance | BindingFlags.Static | BindingFlags.Public | BindingFlags.NonPublic;

        /// <summary>
        /// Rejects a null provider and any type that does not derive from Process (IsSubclassOf is
        /// false for Process itself), then runs the cached instance that GetProcess returns.
        /// </summary>
        public static object RunProcess(Type processType, object data, ServiceProvider services) {
            if (services == null)
                throw new ArgumentNullException("services", "El argumento de tipo ServiceProvider no puede ser nulo.");

            if (!processType.IsSubclassOf(typeof(Process)))
                throw new ArgumentException("El argumento debe especificar un tipo derivado de Process.", "processType");
            Process process = GetProcess(processType);
            return process.Run(data, services);
        }

        /// <summary>
        /// Each call gets a newly created ServiceProvider.
        /// </summary>
        public static object RunProcess(Type processType, object data) {
            return RunProcess(processType, data, new ServiceProvider());
        }

        /// <summary>
        /// The generic constraint takes the place of the runtime subclass check in the Type
        /// overload.
        /// </summary>
        public static object RunProcess<T>(object data, ServiceProvider services) where T : Process {
            if (services == null)
                throw new ArgumentNullException("services", "El argumento de tipo ServiceProvider no puede ser nulo.");
            return GetProcess<T>().Run(data, services);
        }
        public static object RunProcess<T>(object data) where T : Process {
            return RunProcess<T>(data, new ServiceProvider());
        }

        public static void RunEntityProcess<TEntity>(EntityProcess entityProcess, object data) where TEntity : BusinessHelper {
            RunEntityProcess<TEntity>(entityProcess, data, new ServiceProvider());
        }
        /// <summary>
        /// Resolves the closed entity process, for example ValidateProcess&lt;TEntity&gt;, from the
        /// cache or builds it, then runs it.
        /// </summary>
        public static void RunEntityProcess<TEntity>(EntityProcess entityProcess, object data, ServiceProvider services) where TEntity : BusinessHelper {
            GetEntityProcess(typeof(TEntity), entityProcess).Run(data, services);
        }
        
        /// <summary>
        /// When Overriding is on and a configuration row exists for the delegate method's task ID,
        /// the configured task runs instead of the delegate, and a disabled row puts a NullTask in
        /// its place. Otherwise the delegate is called directly.
        /// </summary>
        public static TOut ExecuteTask<TIn, TOut>(Task<TIn, TOut> task, TIn data, ServiceProvider services) {
            if (Overriding) {
                MethodInvokeTask methodInvokeTask = GetMethodInvokeTask(task.Method);
                if (methodInvokeTask != null)
                    return (TOut)methodInvokeTask.Execute(data, services);
            }
            return task(data, services);
        }

        /// <summary>
        /// Same replacement rule as the overload that returns a value, for tasks without a result.
        /// </summary>
        public static void ExecuteTask<TIn>(Task<TIn> task, TIn data, ServiceProvider services) {
            if (Overriding) {
                MethodInvokeTask methodInvokeTask = GetMethodInvokeTask(task.Method);
                if (methodInvokeTask != null) {
                    methodInvokeTask.Execute(data, services);
                    return;
                }
            }
            task(data, services);
        }

        /// <summary>
        /// Identifies the task by type and method name. Without a configured replacement, it builds
        /// a MethodInvokeTask by reflection on every call, with no before or after tasks, and runs
        /// it with a new ServiceProvider.
        /// </summary>
        public static object ExecuteTask(Type type, string methodName, object data) {
            if (Overriding) {
                string taskID = GetTaskId(type, methodName);
                MethodInvokeTask methodInvokeTask = GetMethodInvokeTask(taskID);
                if (methodInvokeTask != null)
                    return methodInvokeTask.Execute(data, new ServiceProvider());
            }
            return CreateMethodInvokeTask(type, methodName, null, null).Execute(data, new ServiceProvider());
        }
        
        /// <summary>
        /// The rows are ordered by RelativeOrder, and that order is the order in which
        /// ApplyTaskChanges applies them.
        /// </summary>
        private static List<ProcessTaskChange> GetTaskChanges(string processId) {
            IFilter filter = new StringFilterItem("ProcessID", processId);
            return AdminData.GetListOf<ProcessTaskChange>(filter, "RelativeOrder", true);
        }

        /// <summary>
        /// Edits the process's Tasks list in place. Rows anchored on the process ID itself are
        /// applied first; the rest are anchored on a task ID and applied in repeated passes.
        /// </summary>
        private static void ApplyTaskChanges(Process processInstance) {
            string processId = GetProcessID(processInstance.GetType());
            List<ProcessTaskChange> taskChanges = GetTaskChanges(processId);
            List<ITask> processTasks = processInstance.Tasks;
            List<ITask> tasksToRemove = new List<ITask>();

            // Aplicar los cambios que tengan como tarea relativa la propia definición del proceso.
            foreach (ProcessTaskChange change in taskChanges.ToArray()) {
                if (change.RelativeTaskID == processId) {
                    if ((TaskChangeType)change.ChangeType == TaskChangeType.InsertFirst)
                        processTasks.Insert(0, CreateTask(change));
                    else if ((TaskChangeType)change.ChangeType == TaskChangeType.InsertLast)
                        processTasks.Add(CreateTask(change));
                    // Quitar el procesado para evitar problemas de reevaluación después.
                    taskChanges.Remove(change);
                }
            }
                    
            // Encontrar la tarea en el orden de aplicación.
            int changesCount; // Para evitar loops infinitos cuando no se puedan aplicar todos los cambios.
            // Each pass applies every row whose anchor task is now present, so a row anchored on a
            // task that another row inserts succeeds in a later pass. The loop ends after a pass
            // that applies nothing, and rows whose anchor never appears stay unapplied.
            do {
                changesCount = taskChanges.Count;
                ProcessTaskChange[] changes = taskChanges.ToArray();
                foreach (ProcessTaskChange change in changes) {
                    // Anchors are matched through GetTaskId, taking the first task in the list
                    // with that ID.
                    ITask task = processTasks.Where(t => GetTaskId(t) == change.RelativeTaskID).FirstOrDefault();
                    if (task != null) {
                        // Disabled tasks are only collected here, so they stay in the list as
                        // anchors for rows handled in later passes.
                        if ((TaskChangeType)change.ChangeType == TaskChangeType.Disable)
                            tasksToRemove.Add(task);
                        else if ((TaskChangeType)change.ChangeType == TaskChangeType.InsertBefore)
                            processTasks.Insert(processTasks.IndexOf(task), CreateTask(change));
                        else if ((TaskChangeType)change.ChangeType == TaskChangeType.InsertAfter)
                            processTasks.Insert(processTasks.IndexOf(task) + 1, CreateTask(change));

                        // Removing applied rows is what shrinks taskChanges and lets the loop end.
                        taskChanges.Remove(change);
                    }
                }
            } while (changesCount > taskChanges.Count);
            // Eliminar las tareas que han sido deshabilitadas.
            tasksToRemove.ForEach(t => processTasks.Remove(t));
            // Removes the null placeholders that CreateTask returned and that were inserted above.
            processTasks.RemoveAll(t => t == null);
        }

        /// <summary>
        /// Called only when Overriding is on. Structural changes come first, so tasks inserted by
        /// ApplyTaskChanges are also checked for overrides below.
        /// </summary>
        private static void ConfigureProcessTasks(Process processInstance) {
            // Aplicar los cambios que afecten a la definición del proceso.
            ApplyTaskChanges(processInstance);
                    
            // Sustituir las tareas que se deban sobreescribir
            foreach (ITask task in processInstance.Tasks.ToArray()) {
                // A task with no ProcessData row under its ID is left unchanged.
                ProcessData overrideTask = GetProcessData(GetTaskId(task));
                if (overrideTask != null) {
                    if (overrideTask.Disabled)
                        processInstance.Tasks.Remove(task);
                    else if (!string.IsNullOrEmpty(overrideTask.OverrideAssemblyName) || 
                        !string.IsNullOrEmpty(overrideTask.OverrideClassFullName) || 
                        !string.IsNullOrEmpty(overrideTask.OverrideMethodName) ||
                        !string.IsNullOrEmpty(overrideTask.BeforeTask) ||
                        !string.IsNullOrEmpty(overrideTask.AfterTask)) {

                        ITask newTask;
                        // Flow-control tasks other than FlowControlTaskOfTask are kept unchanged
                        // even when an override row exists.
                        if (task is IFlowControlTask) {
                            // No sustituir la tarea, sino la tarea interna.
                            if (task is FlowControlTaskOfTask)
                                ((FlowControlTaskOfTask)task).Task = (IMethodInvokeTask)CreateSimpleTask(overrideTask);
                        } else {
                            // The replacement takes the old task's index through the Replace
                            // extension at the end of this class.
                            newTask = CreateSimpleTask(overrideTask);
                            processInstance.Tasks.Replace(task, newTask);
                        }
                    }
                }
            }
        }

        public static Process GetProcess<T>() where T : Process {
            return GetProcess(typeof(T));
        }

        /// <summary>
        /// The lock covers lookup, construction, configuration and registration, so concurrent
        /// first calls for one type build a single instance. The instance is cached under the
        /// requested type even when an override class was instantiated, so later calls with the
        /// original type hit the cache.
        /// </summary>
        public static Process GetProcess(Type processType) {
            Process processInstance;
            lock (s_Processes) {
                if (!s_Processes.TryGetValue(processType, out processInstance)) {
                    if (Overriding) {
                        string processID = GetProcessID(processType);
                        ProcessData processData = GetProcessData(processID);
                        // With no row, the requested type is used; with a row, GetProcessType
                        // picks the override class only when both the override class and assembly
                        // names are set.
                        Type processTypeOverride = processData == null ? processType : GetProcessType(processData);
                        processInstance = (Process)Activator.CreateInstance(processTypeOverride);
                        ConfigureProcessTasks(processInstance);
                    } else
                        processInstance = (Process)Activator.CreateInstance(processType);
                    RegisterProcess(processInstance, processType);
                }
            }
            return processInstance;
        }

        /// <summary>
        /// Maps the enum to an open generic process and closes it over the entity type; for
        /// example, Update with Customer gives UpdateProcess&lt;Customer&gt;. Any other enum value
        /// leaves the type null, and the final call then throws NullReferenceException.
        /// </summary>
        private static Type GetEntityProcessType(Type entityType, EntityProcess entityProcess) {
            Type entityProcessType = null;
            switch (entityProcess) {
                case EntityProcess.Addnew:
                    entityProcessType = typeof(AddnewProcess<>);
                    break;
                case EntityProcess.Validate:
                    entityProcessType = typeof(ValidateProcess<>);
                    break;
                case EntityProcess.Update:
                    entityProcessType = typeof(UpdateProcess<>);
                    break;
                case EntityProcess.Delete:
                    entityProcessType = typeof(DeleteProcess<>);
                    break;
            }
            return entityProcessType.MakeGenericType(new[] { entityType });
        }

        /// <summary>
        /// Open generic definitions that GetProcessID compares against to recognise entity
        /// processes.
        /// </summary>
        private static Type addnewEntityProcessType = typeof(AddnewProcess<>);
        private static Type validateEntityProcessType = typeof(ValidateProcess<>);
        private static Type updateEntityProcessType = typeof(UpdateProcess<>);
        private static Type deleteEntityProcessType = typeof(DeleteProcess<>);
        /// <summary>
        /// Separator between the entity ID and the process kind, as in "Sales.Customer+Update".
        /// </summary>
        private static char entityProcessNameChar = '+';

        /// <summary>
        /// Cached per closed generic type. With Overriding on and a row whose resolved type differs
        /// from entityType, that configured class is instantiated and also cached under its own
        /// type; otherwise the closed generic is created and the entity's business object registers
        /// its tasks on it. Task overrides apply on both paths, and the result is cached under the
        /// closed generic type.
        /// </summary>
        internal static Process GetEntityProcess(Type entityType, EntityProcess entityProcess) {
            Type entityProcessType = GetEntityProcessType(entityType, entityProcess);
            Process process;
            lock (s_Processes) {
                if (!s_Processes.TryGetValue(entityProcessType, out process)) {
                    // Example: entity type Cyrinex.Expertis.Business.Sales.Customer with Addnew
                    // gives "Sales.Customer+Addnew", the same ID GetProcessID builds for
                    // AddnewProcess<Customer>.
                    string definitionProcessId = GetProcessID(entityType) + entityProcessNameChar + entityProcess.ToString();
                    if (Overriding) {
                        ProcessData processData = GetProcessData(definitionProcessId);
                        if (processData != null) {
                            Type overrideProcessType = GetProcessType(processData);
                            if (overrideProcessType != entityType) {
                                process = (Process)Activator.CreateInstance(overrideProcessType);
                                RegisterProcess(process, overrideProcessType);
                            }
                        }
                    }
                    
                    if (process == null) {
                        process = (Process)Activator.CreateInstance(entityProcessType);
                        // Only the default generic process receives tasks from the business
                        // object; a configured override class keeps the tasks it defines itself.
                        RegisterTasksHandler registerHandler = GetRegisterTasksHandler(entityType, entityProcess);
                        if (registerHandler != null)
                            registerHandler(process);
                    }

                    if (Overriding)
                        ConfigureProcessTasks(process);
                    RegisterProcess(process, entityProcessType);
                }
            }
            return process;
        }

        /// <summary>
        /// Creates an entityType instance through its parameterless constructor only to read
        /// Entity. It then builds the business object for that entity name and returns the matching
        /// Register method bound to that object.
        /// </summary>
        private static RegisterTasksHandler GetRegisterTasksHandler(Type entityType, EntityProcess entityProcess) {
            string entity = ((BusinessHelper)Activator.CreateInstance(entityType)).Entity;
            BusinessHelper entityBusinessObject = BusinessHelper.CreateBusinessObject(entity);
            switch (entityProcess) {
                case EntityProcess.Addnew:
                    return entityBusinessObject.RegisterAddnewTasks;
                case EntityProcess.Validate:
                    return entityBusinessObject.RegisterValidateTasks;
                case EntityProcess.Update:
                    return entityBusinessObject.RegisterUpdateTasks;
                case EntityProcess.Delete:
                    return entityBusinessObject.RegisterDeleteTasks;
                default:
                    throw new ArgumentOutOfRangeException("entityProcess");
            }
        }

        /// <summary>
        /// Read from AdminData.GetAppConfig() on every access; it controls every replacement of
        /// processes and tasks in this class.
        /// </summary>
        public static bool Overriding {
            get {
                return (AdminData.GetAppConfig().OverrideProcesses);
            }
        }

        /// <summary>
        /// Prefix that GetProcessID strips, so IDs are relative to the business namespace.
        /// </summary>
        private static string ExpertisNamespace = "Cyrinex.Expertis.Business";

        /// <summary>
        /// Process cache keyed by type; it is also the lock object for building processes.
        /// </summary>
        private static Dictionary<Type, Process> s_Processes = new Dictionary<Type, Process>();
        /// <summary>
        /// Supplies the target objects for delegates bound to instance task methods.
        /// </summary>
        private static ServiceProvider s_services = new ServiceProvider(true);

        /// <summary>
        /// Caches an instance built elsewhere under its own type and its base type, replacing any
        /// existing entries.
        /// </summary>
        public static void RegisterProcess(Process processInstance) {
            RegisterProcess(processInstance, processInstance.GetType());
        }

        /// <summary>
        /// Storing under the base type means a lookup by that base type returns the most recently
        /// registered derived instance. For a direct subclass of Process, that key is Process
        /// itself.
        /// </summary>
        private static void RegisterProcess(Process processInstance, Type processType) {
            s_Processes[processType] = processInstance;
            s_Processes[processType.BaseType] = processInstance;
        }

        /// <summary>
        /// Reads the field once into a local, so the caller gets the dictionary found or built
        /// during this call.
        /// </summary>
        internal static Dictionary<string, ProcessData> ProcessesData {
            get {
                Dictionary<string, ProcessData> processesData = s_ProcessesData;
                if (processesData == null) {
                    processesData = new Dictionary<string, ProcessData>(StringComparer.InvariantCultureIgnoreCase);
                    // Duplicate ProcessIDs, including ones that differ only in case, make
                    // Dictionary.Add throw before the cache is published.
                    AdminData.GetListOf<ProcessData>(true).ForEach(process => processesData.Add(process.ProcessID, process));
                    s_ProcessesData = processesData;
                }
                return processesData;
            }
        }
        /// <summary>
        /// Loaded once from AdminData and reused until ResetCache; a duplicate FlowControlTypeID
        /// makes Add throw.
        /// </summary>
        internal static Dictionary<Guid, FlowControlType> FlowControlTaskTypesData {
            get {
                if (s_FlowControlTypesData == null) {
                    s_FlowControlTypesData = new Dictionary<Guid, FlowControlType>();
                    AdminData.GetListOf<FlowControlType>(true).ForEach(flwCT => s_FlowControlTypesData.Add(flwCT.FlowControlTypeID, flwCT));
                }
                return s_FlowControlTypesData;
            }
        }
        /// <summary>
        /// Returns null when no row has that ID; the match ignores case.
        /// </summary>
        internal static ProcessData GetProcessData(string processID) {
            ProcessData processData;
            ProcessesData.TryGetValue(processID, out processData);
            return processData;
        }

        /// <summary>
        /// Builds the task that a ProcessTaskChange inserts. Rows without FlowControlTypeID give a
        /// plain task. Otherwise the flow-control type is looked up by ID, which throws
        /// KeyNotFoundException when it is absent, and built around the task's configuration and
        /// the optional FlowControlTaskID configuration.
        /// </summary>
        private static ITask CreateTask(ProcessTaskChange processTask) {
            ITask task = null;
            ProcessData processData = GetProcessData(processTask.TaskID);
            if (processData != null && !processData.Disabled) {
                // A missing or disabled task configuration yields null, which is dropped from
                // the task list once the changes are applied.
                if (processTask.FlowControlTypeID == null)
                    task = CreateSimpleTask(processData);
                else {
                    FlowControlType flowcontrolType = FlowControlTaskTypesData[processTask.FlowControlTypeID.Value];
                    Type flowcontrolTaskType = GetProcessType(flowcontrolType.ClassFullName, flowcontrolType.AssemblyName);

                    IFlowControlTaskConstructor constructor = GetFlowControlTaskConstructor(flowcontrolTaskType);
                    ProcessData flowcontrolTask = null;
                    if (processTask.FlowControlTaskID != null)
                        flowcontrolTask = GetProcessData(processTask.FlowControlTaskID);

                    IFlowControlTask flowcontrolTaskInstance;
                    // Without a constructor class from FlowControlAttribute, the type needs a
                    // parameterless constructor and is initialized afterwards with the same three
                    // arguments.
                    if (constructor == null) {
                        flowcontrolTaskInstance = (IFlowControlTask)Activator.CreateInstance(flowcontrolTaskType);
                        flowcontrolTaskInstance.Initialize(processData, flowcontrolTask, processTask.ExtraData);
                    } else
                        flowcontrolTaskInstance = constructor.CreateFlowControlTask(processData, flowcontrolTask, processTask.ExtraData);
                    // When set, the row's exception behaviour overrides whatever construction left
                    // in place.
                    if (processTask.FlowControlExceptionBehaviour != null)
                        flowcontrolTaskInstance.FlowControlExceptionBehaviour = (OnExceptionBehaviour)processTask.FlowControlExceptionBehaviour;
                    task = flowcontrolTaskInstance;
                }
            }
            return task;
        }
        /// <summary>
        /// An empty method name means the configuration points at a whole process, which
        /// RunProcessTask runs; otherwise the named method is wrapped with its configured before
        /// and after tasks.
        /// </summary>
        private static ITask CreateSimpleTask(ProcessData processData) {
            ITask task;
            Type processType = GetProcessType(processData);
            if (string.IsNullOrEmpty(GetMethodName(processData)))
                task = new RunProcessTask(processType);
            else
                task = CreateMethodInvokeTask(processType, GetMethodName(processData), processData.BeforeTask, processData.AfterTask);
            return task;
        }

        /// <summary>
        /// Uses the first FlowControlAttribute found, including inherited ones; returns null when
        /// there is none or it names no ConstructorType.
        /// </summary>
        private static IFlowControlTaskConstructor GetFlowControlTaskConstructor(Type flowcontrolType) {
            object[] attributes = flowcontrolType.GetCustomAttributes(typeof(FlowControlAttribute), true);
            if (attributes.Length > 0) {
                FlowControlAttribute attribute = (FlowControlAttribute)attributes[0];
                if (attribute.ConstructorType != null)
                    return (IFlowControlTaskConstructor)Activator.CreateInstance(attribute.ConstructorType);
            }
            return null;
        }

        /// <summary>
        /// Example: OverrideClassFullName set but OverrideAssemblyName empty resolves the original
        /// ClassFullName and AssemblyName.
        /// </summary>
        internal static Type GetProcessType(ProcessData processData) {
            if (string.IsNullOrEmpty(processData.OverrideClassFullName) || string.IsNullOrEmpty(processData.OverrideAssemblyName))
                return GetProcessType(processData.ClassFullName, processData.AssemblyName);
            else
                return GetProcessType(processData.OverrideClassFullName, processData.OverrideAssemblyName);
        }

        /// <summary>
        /// Type.GetType is called with throwOnError and ignoreCase both true, so an unknown name
        /// throws instead of returning null, and case differences are accepted.
        /// </summary>
        internal static Type GetProcessType(string classFullName, string assemblyName) {
            return Type.GetType(classFullName + ", " + assemblyName, true, true);
        }

        /// <summary>
        /// Closed entity-process generics get "&lt;entity ID&gt;+&lt;kind&gt;"; every other type
        /// falls back to its FullName with the business prefix removed.
        /// </summary>
        public static string GetProcessID(Type processType) {
            if (processType.IsGenericType && !processType.IsGenericTypeDefinition) {
                Type processTypeDefinition = processType.GetGenericTypeDefinition();
                Type entityProcessType = processType.GetGenericArguments()[0];
                if (processTypeDefinition == addnewEntityProcessType)
                    return GetProcessID(entityProcessType) + entityProcessNameChar + EntityProcess.Addnew.ToString();
                else if (processTypeDefinition == validateEntityProcessType)
                    return GetProcessID(entityProcessType) + entityProcessNameChar + EntityProcess.Validate.ToString();
                else if (processTypeDefinition == updateEntityProcessType)
                    return GetProcessID(entityProcessType) + entityProcessNameChar + EntityProcess.Update.ToString();
                else if (processTypeDefinition == deleteEntityProcessType)
                    return GetProcessID(entityProcessType) + entityProcessNameChar + EntityProcess.Delete.ToString();
            }
            return GetProcessID(processType.FullName);
        }
        public static string GetProcessID(string processFullName) {
            // Example: "Cyrinex.Expertis.Business.Sales.Order" becomes "Sales.Order"; the +1
            // drops the dot after the namespace.
            if (processFullName.StartsWith(ExpertisNamespace))
                return processFullName.Substring(ExpertisNamespace.Length + 1);
            else
                return processFullName;
        }

        /// <summary>
        /// A task ID appends the method name to the declaring type's process ID; for example,
        /// "Sales.Order" and Validate give "Sales.Order.Validate". Overloads with the same name
        /// share an ID.
        /// </summary>
        public static string GetTaskId(MethodInfo task)
        {
            return GetTaskId(task.DeclaringType, task.Name);
        }
        private static string GetTaskId(Type type, string methodName) {
            return GetProcessID(type) + "." + methodName;
        }

        /// <summary>
        /// Any task type not handled here yields null, so it never matches a change anchor or an
        /// override row.
        /// </summary>
        internal static string GetTaskId(ITask task) {
            if (task is IMethodInvokeTask)
                return GetTaskId(((IMethodInvokeTask)task).GetDelegate().Method);
            else if (task is RunProcessTask)
                return GetProcessID(((RunProcessTask)task).GetProcessType());
            else if (task is IFlowControlTask) {
                IFlowControlTask flowcontrolTask = (IFlowControlTask)task;
                return flowcontrolTask.GetProcessData().ProcessID;
            }
            return null;
        }

        /// <summary>
        /// Void methods map to Task&lt;TIn&gt; and others to Task&lt;TIn, TOut&gt;, the delegate
        /// types that ExecuteTask accepts.
        /// </summary>
        private static Type GetGenericTaskType(Type firstArgType, Type returnType) {
            if (returnType == typeof(void))
                return typeof(Task<>).MakeGenericType(new Type[] { firstArgType });
            else
                return typeof(Task<,>).MakeGenericType(new Type[] { firstArgType, returnType });
        }

        /// <summary>
        /// Finds the (input, ServiceProvider) method and binds a delegate to it. The delegate is
        /// wrapped in the generic invoke task whose type arguments are the first parameter type
        /// and, for non-void methods, the return type. Before and after IDs are resolved through
        /// configuration, so an ID without a row leaves that slot null.
        /// </summary>
        private static MethodInvokeTask CreateMethodInvokeTask(Type type, string methodName, string beforeTaskID, string afterTaskID) {
            MethodInfo taskMethodInfo = GetTaskMethodInfo(type, methodName);
            ParameterInfo argParameterInfo = taskMethodInfo.GetParameters()[0];
            Delegate taskDelegate = CreateTaskDelegate(taskMethodInfo);

            MethodInvokeTask methodInvokeTask;
            if (taskMethodInfo.ReturnType == typeof(void)) {
                Type methodInvokeTaskType = typeof(VoidMethodInvokeTask<>).MakeGenericType(new Type[] { argParameterInfo.ParameterType });
                methodInvokeTask = (MethodInvokeTask)Activator.CreateInstance(methodInvokeTaskType, taskDelegate);
            } else {
                Type methodInvokeTaskType = typeof(NonVoidMethodInvokeTask<,>).MakeGenericType(new Type[] { argParameterInfo.ParameterType, taskMethodInfo.ReturnType });
                methodInvokeTask = (MethodInvokeTask)Activator.CreateInstance(methodInvokeTaskType, taskDelegate);
            }
            if (!string.IsNullOrEmpty(beforeTaskID))
                methodInvokeTask.BeforeTask = GetMethodInvokeTask(beforeTaskID);
            if (!string.IsNullOrEmpty(afterTaskID))
                methodInvokeTask.AfterTask = GetMethodInvokeTask(afterTaskID);

            return methodInvokeTask;
        }
        internal static Delegate CreateTaskDelegate(string classFullName, string assemblyName, string methodName) {
            Type type = GetProcessType(classFullName, assemblyName);
            MethodInfo methodInfo = GetTaskMethodInfo(type, methodName);
            return CreateTaskDelegate(methodInfo);
        }

        /// <summary>
        /// Static methods bind to the declaring type; instance methods bind to the object that
        /// s_services returns for that type.
        /// </summary>
        private static Delegate CreateTaskDelegate(MethodInfo methodInfo) {
            Delegate result;
            ParameterInfo argParameterInfo = methodInfo.GetParameters()[0];
            if (methodInfo.IsStatic)
                result = Delegate.CreateDelegate(GetGenericTaskType(argParameterInfo.ParameterType, methodInfo.ReturnType), methodInfo.DeclaringType, methodInfo.Name);
            else {
                object taskInstance = s_services.GetService(methodInfo.DeclaringType);
                result = Delegate.CreateDelegate(GetGenericTaskType(argParameterInfo.ParameterType, methodInfo.ReturnType), taskInstance, methodInfo.Name);
            }
            return result;
        }

        /// <summary>
        /// Passes the custom Binder, whose SelectMethod ignores the requested types, so the first
        /// parameter may be of any type as long as the second is ServiceProvider. Returns null when
        /// no candidate qualifies.
        /// </summary>
        private static MethodInfo GetTaskMethodInfo(Type type, string methodName) {
            MethodInfo taskMethodInfo = type.GetMethod(methodName,
                TaskMethodFlags,
                ProcessServer.Binder.Default,
                new Type[] { typeof(object), typeof(ServiceProvider) },
                null);
            return taskMethodInfo;
        }
        /// <summary>
        /// A non-empty OverrideMethodName wins over MethodName.
        /// </summary>
        internal static string GetMethodName(ProcessData taskData) {
            if (!string.IsNullOrEmpty(taskData.OverrideMethodName))
                return taskData.OverrideMethodName;
            else
                return taskData.MethodName;
        }

        internal static MethodInvokeTask GetMethodInvokeTask(MethodInfo task) {
            return GetMethodInvokeTask(GetTaskId(task));
        }

        internal static MethodInvokeTask GetMethodInvokeTask(string taskID) {
            ProcessData processData = GetProcessData(taskID);
            if (processData != null)
                return GetMethodInvokeTask(processData);
            return null;
        }
        /// <summary>
        /// Builds a new task object on every call; nothing is cached here.
        /// </summary>
        internal static MethodInvokeTask GetMethodInvokeTask(ProcessData taskData) {
            if (taskData.Disabled) // Para poder deshabilitar tareas individuales.
                return new NullTask();
            Type type = GetProcessType(taskData);
            return CreateMethodInvokeTask(type, GetMethodName(taskData), taskData.BeforeTask, taskData.AfterTask);
        }

        /// <summary>
        /// Returns null when no configuration row has the ID.
        /// </summary>
        internal static Delegate GetTaskDelegate(Type taskDelegateType, string id) {
            ProcessData processData = GetProcessData(id);
            if (processData != null)
                return GetTaskDelegate(taskDelegateType, processData);
            return null;
        }

        /// <summary>
        /// taskDelegateType is an open generic with one type argument, closed here over the
        /// method's first parameter type. The lookup is by name only, so several overloads with
        /// that name make GetMethod throw AmbiguousMatchException.
        /// </summary>
        internal static Delegate GetTaskDelegate(Type taskDelegateType, Type type, string methodName) {
            MethodInfo methodInfo = type.GetMethod(methodName, TaskMethodFlags);
            ParameterInfo argParameterInfo = methodInfo.GetParameters()[0];
            if (methodInfo.IsStatic)
                return Delegate.CreateDelegate(taskDelegateType.MakeGenericType(new Type[] { argParameterInfo.ParameterType }), type, methodName);
            else {
                object taskInstance = s_services.GetService(type);
                return Delegate.CreateDelegate(taskDelegateType.MakeGenericType(new Type[] { argParameterInfo.ParameterType }), taskInstance, methodName);
            }
        }

        internal static Delegate GetTaskDelegate(Type taskDelegateType, ProcessData taskData) {
            Type type = GetProcessType(taskData);
            return GetTaskDelegate(taskDelegateType, type, GetMethodName(taskData));
        }


        internal static char TypeNameDelimiter = ',';
        /// <summary>
        /// Follows the first task: a method task gives its first parameter type, and a
        /// RunProcessTask recurses into that process, which GetProcess builds and caches if needed.
        /// An empty process, a flow-control first task or any other task gives null.
        /// </summary>
        internal static Type GetProcessInputType(Process process) {
            if (process != null && process.Tasks.Count > 0) {
                MethodInvokeTask firstTask = process.Tasks[0] as MethodInvokeTask;
                if (firstTask != null) {
                    Delegate methodInvokeDelegate = firstTask.GetDelegate();
                    return methodInvokeDelegate.Method.GetParameters()[0].ParameterType;
                } else {
                    RunProcessTask runProcessTask = process.Tasks[0] as RunProcessTask;
                    if (runProcessTask != null)
                        return GetProcessInputType(GetProcess(runProcessTask.GetProcessType()));
                }
            }
            return null;
        }

        /// <summary>
        /// An assembly FullName has the form "Name, Version=..., Culture=..., PublicKeyToken=...",
        /// and only the simple name before the first comma is kept.
        /// </summary>
        internal static string GetAssemblyName(Type type) {
            return type.Assembly.FullName.Split(TypeNameDelimiter)[0].Trim();
        }

        /// <summary>
        /// Builds a ProcessData describing a type, with the same ProcessID that the configuration
        /// lookups use.
        /// </summary>
        internal static ProcessData ProcessDataFromType(Type processType) {
            ProcessData result = new ProcessData() {
                AssemblyName = GetAssemblyName(processType),
                ClassFullName = processType.FullName,
                ProcessID = GetProcessID(processType)
            };
            return result;
        }
        /// <summary>
        /// Same as for a type, with the method name added and ProcessID replaced by the task ID.
        /// </summary>
        internal static ProcessData ProcessDataFromMethod(MethodInfo methodInfo) {
            ProcessData result = ProcessDataFromType(methodInfo.DeclaringType);
            result.MethodName = methodInfo.Name;
            result.ProcessID = GetTaskId(methodInfo);
            return result;
        }

        /// <summary>
        /// Used only by GetTaskMethodInfo; only SelectMethod is implemented, and the other members
        /// throw NotSupportedException.
        /// </summary>
        class Binder : System.Reflection.Binder {
            private static Binder _default;
            private Binder() {
            }
            /// <summary>
            /// Created lazily on first use, without locking.
            /// </summary>
            public static Binder Default {
                get {
                    if (_default == null)
                        _default = new Binder();
                    return _default;
                }
            }
            public override FieldInfo BindToField(BindingFlags bindingAttr, FieldInfo[] match, object value, System.Globalization.CultureInfo culture) {
                throw new NotSupportedException();
            }
            public override MethodBase BindToMethod(BindingFlags bindingAttr, MethodBase[] match, ref object[] args, ParameterModifier[] modifiers, System.Globalization.CultureInfo culture, string[] names, out object state) {
                throw new NotSupportedException();
            }
            public override object ChangeType(object value, Type type, System.Globalization.CultureInfo culture) {
                throw new NotSupportedException();
            }
            public override void ReorderArgumentArray(ref object[] args, object state) {
                throw new NotSupportedException();
            }
            /// <summary>
            /// Returns the first candidate whose second parameter is ServiceProvider and ignores
            /// the types argument.
            /// </summary>
            public override MethodBase SelectMethod(BindingFlags bindingAttr, MethodBase[] match, Type[] types, ParameterModifier[] modifiers) {
                foreach (MethodBase methodBase in match)
                    if (methodBase.GetParameters()[1].ParameterType == typeof(ServiceProvider))
                        return methodBase;
                return null;
            }
            public override PropertyInfo SelectProperty(BindingFlags bindingAttr, PropertyInfo[] match, Type returnType, Type[] indexes, ParameterModifier[] modifiers) {
                throw new NotSupportedException();
            }
        }

        /// <summary>
        /// Empties the process cache and drops both configuration dictionaries. The next
        /// ProcessesData or FlowControlTaskTypesData access then reloads from AdminData, and the
        /// next GetProcess rebuilds from that data.
        /// </summary>
        internal static void ResetCache() {
            if (s_Processes != null)
                lock (s_Processes)
                    s_Processes.Clear();
            if (s_ProcessesData != null)
                lock (s_ProcessesData) {
                    s_ProcessesData.Clear();
                    s_ProcessesData = null;
                }
            if (s_FlowControlTypesData != null)
                lock (s_FlowControlTypesData) {
                    s_FlowControlTypesData.Clear();
                    s_FlowControlTypesData = null;
                }
        }



        /// <summary>
        /// Swaps the first occurrence in place; for example, A, B, C with B replaced by X gives A,
        /// X, C. Does nothing when the value is absent.
        /// </summary>
        public static void Replace(this System.Collections.IList list, object valueToReplace, object newValue) {
            int oldValueIndex = list.IndexOf(valueToReplace);
            if (oldValueIndex >= 0) {
                list.Remove(valueToReplace);
                list.Insert(oldValueIndex, newValue);
            }
        }

    }
}

/*
 * Defines a process as an ordered list of tasks that a single input flows through. Subclasses fill
 * the list in RegisterTasks, which the base constructor calls, usually with the Add helpers; these
 * wrap delegates in task objects and give flow controls a back reference to the process. Run feeds
 * each task's output to the next task and routes every failure through OnException, which chooses
 * to rethrow, to stop with null or to continue. The generic subclasses add typed hooks and casts
 * around the same loop.
 */
using System;
using System.Collections.Generic;
using System.Collections;

namespace Cyrinex.Expertis.Engine.BE.BusinessProcesses
{
    public abstract class Process
    {
        /// <summary>
        /// Not assigned in this class, so it keeps the enum's default value unless a subclass sets
        /// it; OnException returns it for every failure.
        /// </summary>
        protected OnExceptionBehaviour OnExceptionBehaviour;

        private List<ITask> m_Tasks = new List<ITask>();
        /// <summary>
        /// Returns the live list, so tasks added or removed through it change what Run executes.
        /// </summary>
        public List<ITask> Tasks
        {
            get { return m_Tasks; }
        }

        public abstract void RegisterTasks();

        protected internal Process()
        {
            // Called from the base constructor, so an override runs before the derived
            // constructor's body and cannot rely on fields that the body assigns.
            this.RegisterTasks();
        }

        public void AddTask(ITask task)
        {
            this.Tasks.Add(task);
        }

        public void AddTask(Task task)
        {
            this.Tasks.Add(new NonVoidMethodInvokeTask(task));
        }

        public void AddTask<TIn, TOut>(Task<TIn, TOut> task)
        {
            this.Tasks.Add(new NonVoidMethodInvokeTask<TIn, TOut>(task));
        }

        public void AddTask<TIn>(Task<TIn> task)
        {
            this.Tasks.Add(new VoidMethodInvokeTask<TIn>(task));
        }

        public void AddProcess<T>() where T : Process
        {
            this.Tasks.Add(new RunProcessTask<T>());
        }

        public void AddProcess(System.Type processType)
        {
            // IsSubclassOf excludes Process itself, so only derived process types pass; anything
            // else gets an ArgumentException.
            if (processType.IsSubclassOf(typeof(Process)))
            {
                this.Tasks.Add(new RunProcessTask(processType));
                return;
            }
            throw new ArgumentException();
        }

        public void AddIfThenTask<T, TIn>(BooleanTaskDelegate<TIn> ifthenTask) where T : Process
        {
            // Setting Process lets a flow control report failures back to this instance.
            this.Tasks.Add(new IfThenTask<T, TIn>(ifthenTask) { Process = this });
        }

        public void AddIfThenTask<T>(BooleanTaskDelegate<object> ifthenTask) where T : Process
        {
            this.Tasks.Add(new IfThenTask<T>(ifthenTask) { Process = this });
        }

        public void AddIfThenTask<TIn>(BooleanTaskDelegate<TIn> ifthenTask, Task<TIn> task)
        {
            this.Tasks.Add(new IfThenTask2<TIn>(ifthenTask, new VoidMethodInvokeTask<TIn>(task)) { Process = this });
        }

        public void AddIfThenTask<TIn, TOut>(BooleanTaskDelegate<TIn> ifthenTask, Task<TIn, TOut> task)
        {
            this.Tasks.Add(new IfThenTask2<TIn, TOut>(ifthenTask, new NonVoidMethodInvokeTask<TIn, TOut>(task)) { Process = this });
        }        

        public void AddForEachTask<T, TIn>(EnumerateTaskDelegate<TIn> forEachTask) where T : Process
        {
            this.Tasks.Add(new ForEachTask<T, TIn>(forEachTask) { Process = this });
        }        

        public void AddForEachTask<T>(EnumerateTaskDelegate<object> forEachTask) where T : Process
        {
            this.Tasks.Add(new ForEachTask<T>(forEachTask) { Process = this });
        }
        
        public void AddForEachTask<T>() where T : Process
        {
            this.Tasks.Add(new ForEachTask<T>() { Process = this });
        }

        public void AddForEachTask<T, TIn>(EnumerateTaskDelegate<TIn> forEachTask, OnExceptionBehaviour flowControlExceptionBehaviour) where T : Process
        {
            this.Tasks.Add(new ForEachTask<T, TIn>(forEachTask) { Process = this ,FlowControlExceptionBehaviour = flowControlExceptionBehaviour});
        }

        public void AddForEachTask<T>(EnumerateTaskDelegate<object> forEachTask, OnExceptionBehaviour flowControlExceptionBehaviour) where T : Process
        {
            this.Tasks.Add(new ForEachTask<T>(forEachTask) { Process = this, FlowControlExceptionBehaviour = flowControlExceptionBehaviour });
        }

        public void AddForEachTask<T>(OnExceptionBehaviour flowControlExceptionBehaviour) where T : Process
        {
            this.Tasks.Add(new ForEachTask<T>() { Process = this, FlowControlExceptionBehaviour = flowControlExceptionBehaviour });
        }

        /// <summary>
        /// Runs the void task on each item the enumerate delegate produces; the flow control
        /// returns the items themselves in an ArrayList.
        /// </summary>
        public void AddForEachTask<TIn, TChild>(EnumerateTaskDelegate<TIn> enumerateTask, Task<TChild> task)
        {
            this.Tasks.Add(new ForEachTask2<TIn, TChild>(enumerateTask, new VoidMethodInvokeTask<TChild>(task)) { Process = this });
        }

        /// <summary>
        /// No enumerate delegate: the input itself is enumerated and each item is cast to TChild.
        /// </summary>
        public void AddForEachTask<TIn, TChild>(Task<TChild> task) where TIn : System.Collections.IEnumerable
        {
            this.Tasks.Add(new ForEachTask2<TIn, TChild>(new VoidMethodInvokeTask<TChild>(task)) { Process = this });
        }

        public void AddForEachTask<TChild>(Task<TChild> task)
        {
            this.Tasks.Add(new ForEachTask2<IEnumerable, TChild>(new VoidMethodInvokeTask<TChild>(task)) { Process = this });
        }

        public void AddForEachTask<TIn, TChild>(EnumerateTaskDelegate<TIn> enumerateTask, Task<TChild> task, OnExceptionBehaviour flowControlExceptionBehaviour)
        {
            this.Tasks.Add(new ForEachTask2<TIn, TChild>(enumerateTask, new VoidMethodInvokeTask<TChild>(task)) { Process = this, FlowControlExceptionBehaviour = flowControlExceptionBehaviour });
        }

        public void AddForEachTask<TIn, TChild>(Task<TChild> task, OnExceptionBehaviour flowControlExceptionBehaviour) where TIn : System.Collections.IEnumerable
        {
            this.Tasks.Add(new ForEachTask2<TIn, TChild>(new VoidMethodInvokeTask<TChild>(task)) { Process = this, FlowControlExceptionBehaviour = flowControlExceptionBehaviour });
        }

        public void AddForEachTask<TChild>(Task<TChild> task, OnExceptionBehaviour flowControlExceptionBehaviour)
        {
            this.Tasks.Add(new ForEachTask2<IEnumerable, TChild>(new VoidMethodInvokeTask<TChild>(task)) { Process = this, FlowControlExceptionBehaviour = flowControlExceptionBehaviour });
        }

        /// <summary>
        /// Each top-level call starts with an empty ServiceProvider, which nested processes and
        /// tasks then share.
        /// </summary>
        public object Run(object data)
        {
            return Run(data, new ServiceProvider());
        }

        protected virtual void BeforeRun(object data, ServiceProvider services) { }

        protected virtual void AfterRun(object initData, object currentData, ServiceProvider services) { }

        /// <summary>
        /// initData keeps the original input for exception reports and AfterRun, while data is
        /// replaced by each task's result. On failure, ThrowException rethrows and Exit returns
        /// null without running AfterRun. A value matched by neither case goes on to the next task
        /// with the data from before the failing task, so with tasks A, B and C where B fails that
        /// way, C receives A's output.
        /// </summary>
        protected internal virtual object Run(object data, ServiceProvider services)
        {
            BeforeRun(data, services);
            object initData = data;
            foreach (ITask task in this.Tasks)
            {
                try
                {
                    data = task.Execute(data, services);
                }
                catch (Exception ex)
                {
                    // The args carry the original input as ProcessData and the failing task's
                    // input as TaskData.
                    switch (this.OnException(new ProcessExceptionArgs(ex, task, initData, data, services)))
                    {
                        case OnExceptionBehaviour.ThrowException:
                            throw;
                        case OnExceptionBehaviour.Exit:
                            return null;
                    }
                }
            }
            AfterRun(initData, data, services);
            return data;
        }

        /// <summary>
        /// Override to decide per exception; ForEachTask2 also calls this for item failures but
        /// ignores the returned value.
        /// </summary>
        protected internal virtual OnExceptionBehaviour OnException(ProcessExceptionArgs exceptionArgs)
        {
            return this.OnExceptionBehaviour;
        }
    }

    public abstract class Process<TIn,TOut> : Process
    {
        protected virtual void BeforeRun(TIn data, ServiceProvider services) { }
        protected virtual void AfterRun(TIn initData, TOut currentData, ServiceProvider services) { }

        /// <summary>
        /// Goes through Run(object), so a fresh ServiceProvider is created and the typed hooks in
        /// the override still run.
        /// </summary>
        public TOut Run(TIn data)
        {
            return (TOut)base.Run(data);
        }

        /// <summary>
        /// The hooks run in this order: typed BeforeRun, then the object BeforeRun and the tasks
        /// inside base.Run, then the object AfterRun, then typed AfterRun. When base.Run exits with
        /// null, typed AfterRun still runs, and for a value-type TOut the cast of null throws.
        /// </summary>
        protected internal override object Run(object data, ServiceProvider services)
        {
            BeforeRun((TIn)data, services);
            TOut result = (TOut)base.Run(data, services);
            AfterRun((TIn)data, result, services);
            return result;
        }
    }

    public abstract class Process<TIn> : Process
    {        

        protected virtual void BeforeRun(TIn data, ServiceProvider services) { }

        protected virtual void AfterRun(TIn initData, object currentData, ServiceProvider services) { }

        public void Run(TIn data)
        {
            base.Run(data);
        }

        /// <summary>
        /// Returns the original input, not the tasks' result; only the typed AfterRun sees the
        /// result.
        /// </summary>
        protected internal override object Run(object data, ServiceProvider services)
        {
            BeforeRun((TIn)data, services);
            object result = base.Run(data, services);
            AfterRun((TIn)data, result, services);
            return data;
        }
    }

    /// <summary>
    /// A struct, so each receiver gets its own copy, and changes made inside OnException do not
    /// reach the caller.
    /// </summary>
    public struct ProcessExceptionArgs
    {
        public Exception Exception;
        public object ProcessData;
        public object TaskData;
        public ServiceProvider Services;
        public ITask Task;

        public ProcessExceptionArgs(Exception exception, ITask task, object processData, object taskData, ServiceProvider services)
        {
            this.Exception = exception;
            this.ProcessData = processData;
            this.TaskData = taskData;
            this.Services = services;
            this.Task = task;
        }
    }
}

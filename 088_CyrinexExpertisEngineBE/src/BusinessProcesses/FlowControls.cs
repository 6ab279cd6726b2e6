/*
 * Builds and runs the loop and conditional steps that a process can hold. Constructor classes,
 * each named in a FlowControl attribute, use reflection on stored process data to close the
 * generic task types over the process type, the delegate's parameter type and the child task's
 * types, then create them with Activator. The ForEach kinds enumerate the input, either directly
 * or through an enumerate delegate, run a process or a task on each item, and return the results
 * in an ArrayList. The IfThen kinds run a process or a task only when a boolean delegate accepts
 * the input, and otherwise pass the input on. Kinds that wrap a task expose it through Task so it
 * can be read or replaced.
 */
using System;
using System.Collections.Generic;
using System.Collections;
using System.Reflection;

namespace Cyrinex.Expertis.Engine.BE.BusinessProcesses
{
    /// <summary>
    /// Builds a ForEachTask that runs a whole process per item; the process type comes from
    /// taskData and the optional enumerate delegate comes from flowcontrolTaskData.
    /// </summary>
    class ForEachTaskOfProcessConstructor : IFlowControlTaskConstructor
    {
        public IFlowControlTask CreateFlowControlTask(SystemDataObjects.ProcessData taskData, SystemDataObjects.ProcessData flowcontrolTaskData, string extraData)
        {
            System.Type tData = ProcessServer.GetProcessType(taskData);
            if (flowcontrolTaskData == null)
            {
                // No enumerate delegate: the one-parameter form fixes TIn to object, and its
                // parameterless constructor leaves the input to be enumerated directly.
                Type constantType = typeof(ForEachTask<>).MakeGenericType(tData);
                return (IFlowControlTask)Activator.CreateInstance(constantType);
            }
            else
            {
                Delegate enumerateTask = ProcessServer.GetTaskDelegate(typeof(EnumerateTaskDelegate<>), flowcontrolTaskData);
                // TIn is taken from the first parameter of the delegate's method, so the cast of
                // the input in Enumerate matches what the delegate expects.
                ParameterInfo parameter = enumerateTask.Method.GetParameters()[0];
                Type constantType = typeof(ForEachTask<,>).MakeGenericType(tData, parameter.ParameterType);
                return (IFlowControlTask)Activator.CreateInstance(constantType, enumerateTask);
            }
        }
    }
    /// <summary>
    /// Links the class to the constructor class that builds it from stored process data.
    /// </summary>
    [FlowControl("00000000-0000-0000-0000-000000000000",typeof(ForEachTaskOfProcessConstructor))]
    class ForEachTask<TProcess, TIn> : FlowControlTaskOfProcess<TProcess> where TProcess : Process
    {
        /// <summary>
        /// Null when the items come from the input itself rather than from a delegate.
        /// </summary>
        private EnumerateTaskDelegate<TIn> m_enumerateTask;
        public ForEachTask(EnumerateTaskDelegate<TIn> enumerateTask)
        {
            m_enumerateTask = enumerateTask;
        }

        /// <summary>
        /// Without an enumerate delegate the input is looped over directly and must implement
        /// IEnumerable. A non-enumerable input throws ArgumentException. A null input with no
        /// delegate gives back an empty collection.
        /// </summary>
        private System.Collections.IEnumerable Enumerate(object data, ServiceProvider services)
        {
            if (m_enumerateTask == null)
            {
                if (data != null)
                {
                    if (data is System.Collections.IEnumerable)
                    {
                        return (System.Collections.IEnumerable)data;
                    }
                    else
                    {
                        throw new ArgumentException("El parámetro no implementa IEnumerable.", "data");
                    }
                }
            }
            else
            {
                // With a delegate, the null and IEnumerable checks are skipped: the input is cast
                // to TIn and the delegate supplies the sequence.
                return (System.Collections.IEnumerable)m_enumerateTask((TIn)data, services);
            }
            return new object[0];
        }

        /// <summary>
        /// Runs the process once for each item with the shared services and collects every result
        /// in order, so input [a, b, c] gives an ArrayList of three results. An exception from
        /// Enumerate happens before the loop and is not caught here.
        /// </summary>
        public override object Execute(object data, ServiceProvider services)
        {
            ArrayList currentData = new ArrayList();         
            // The process instance is fetched once and reused for every item.
            TProcess process = (TProcess)ProcessServer.GetProcess<TProcess>();
            foreach (object childData in this.Enumerate(data, services))
            {
                try
                {
                    currentData.Add(process.Run(childData, services));
                }
                catch
                {
                    // A failed item is not reported to the owning process; only
                    // FlowControlExceptionBehaviour decides. NextTask stops the loop and returns
                    // the results gathered so far, so a failure on the third of five items gives
                    // two results. Exit returns null, and a value matched by none of these cases
                    // moves on to the next item.
                    switch (FlowControlExceptionBehaviour)
                    {
                        case OnExceptionBehaviour.ThrowException:
                            throw;
                        case OnExceptionBehaviour.NextTask:
                            return currentData;
                        case OnExceptionBehaviour.Exit:
                            return null;
                    }
                }
            }
            return currentData;
        }

        /// <summary>
        /// Describes the enumerate delegate's method, or returns null when there is no delegate,
        /// which is the same case the constructor builds from a null flowcontrolTaskData.
        /// </summary>
        public override SystemDataObjects.ProcessData GetFlowControlProcessData()
        {
            if (m_enumerateTask != null)
            {
                return ProcessServer.ProcessDataFromMethod(m_enumerateTask.Method);
            }
            return null;
        }

        /// <summary>
        /// Nothing to set up here: all state arrives through the constructor.
        /// </summary>
        public override void Initialize(Cyrinex.Expertis.Engine.SystemDataObjects.ProcessData process, Cyrinex.Expertis.Engine.SystemDataObjects.ProcessData flowcontrolTask, string extraData)
        {
        }
    }
    /// <summary>
    /// Shortcut with TIn fixed to object; the parameterless constructor means there is no enumerate
    /// delegate.
    /// </summary>
    class ForEachTask<TProcess> : ForEachTask<TProcess,object> where TProcess : Process
    {
        public ForEachTask(EnumerateTaskDelegate<object> enumerateTask) : base(enumerateTask) { }
        public ForEachTask() : base(null) { }
    }

    /// <summary>
    /// Builds a ForEachTask2 that runs one method task per item; TChild is the first parameter type
    /// of that task's delegate, so every item is cast to it.
    /// </summary>
    class ForEachTaskOfTaskConstructor : IFlowControlTaskConstructor
    {
        IFlowControlTask IFlowControlTaskConstructor.CreateFlowControlTask(SystemDataObjects.ProcessData taskData, SystemDataObjects.ProcessData flowcontrolTaskData, string extraData)
        {
            MethodInvokeTask task = ProcessServer.GetMethodInvokeTask(taskData);
            System.Type outData = task.GetDelegate().Method.GetParameters()[0].ParameterType;
            if (flowcontrolTaskData == null)
            {
                // Without a delegate, TIn is object and the input itself must be enumerable.
                Type constantType = typeof(ForEachTask2<,>).MakeGenericType(typeof(object), outData);
                return (IFlowControlTask)Activator.CreateInstance(constantType, task);
            }
            else
            {
                Delegate enumerateTask = ProcessServer.GetTaskDelegate(typeof(EnumerateTaskDelegate<>), flowcontrolTaskData);
                ParameterInfo parameter = enumerateTask.Method.GetParameters()[0];
                Type constantType = typeof(ForEachTask2<,>).MakeGenericType(parameter.ParameterType, outData);
                // Passes both the delegate and the task, which selects the two-argument
                // constructor.
                return (IFlowControlTask)Activator.CreateInstance(constantType, enumerateTask, task);
            }
        }
    }
    [FlowControl("00000000-0000-0000-0000-000000000001", typeof(ForEachTaskOfTaskConstructor))]
    class ForEachTask2<TIn, TChild> : FlowControlTaskOfTask
    {
        private EnumerateTaskDelegate<TIn> m_enumerateTask;
        /// <summary>
        /// The per-item task, which can be replaced through Task.
        /// </summary>
        private VoidMethodInvokeTask<TChild> m_task;
        public ForEachTask2(EnumerateTaskDelegate<TIn> enumerateTask, VoidMethodInvokeTask<TChild> task)
        {
            m_enumerateTask = enumerateTask;
            m_task = task;
        }

        public ForEachTask2(VoidMethodInvokeTask<TChild> task)
        {
            m_task = task;
        }

        /// <summary>
        /// Follows the same rules as ForEachTask.Enumerate: without a delegate the input must be
        /// IEnumerable or null, and null gives no items; with a delegate, the delegate supplies the
        /// items.
        /// </summary>
        private System.Collections.IEnumerable Enumerate(TIn data, ServiceProvider services)
        {
            if (m_enumerateTask == null)
            {
                if (data != null)
                {
                    if (data is System.Collections.IEnumerable)
                    {
                        return (System.Collections.IEnumerable)data;
                    }
                    else
                    {
                        throw new ArgumentException("El parámetro no implementa IEnumerable.", "data");
                    }
                }
            }
            else
            {
                return (System.Collections.IEnumerable)m_enumerateTask(data, services);
            }
            return new object[0];
        }

        public override object Execute(object data, ServiceProvider services)
        {
            ArrayList currentData = new ArrayList();
            // The foreach casts each item to TChild outside the try, so an item of the wrong type
            // throws InvalidCastException whatever FlowControlExceptionBehaviour is.
            foreach (TChild childData in this.Enumerate((TIn)data, services))
            {
                try
                {
                    // With a void task the recorded result is the item itself, so input [a, b, c]
                    // gives the ArrayList [a, b, c] after the task, with its BeforeTask and
                    // AfterTask, has run on each item.
                    currentData.Add(m_task.Execute(childData, services));
                }
                catch(Exception ex)
                {
                    // Unlike ForEachTask, the failure is first passed to the owning process, with
                    // the whole input as ProcessData and the item as TaskData. The process's
                    // returned choice is ignored, and FlowControlExceptionBehaviour decides as in
                    // ForEachTask.
                    ProcessExceptionArgs args = new ProcessExceptionArgs(ex, m_task, data, childData, services);
                    if (this.Process != null)
                    {
                        this.Process.OnException(args);
                    }
                    switch (FlowControlExceptionBehaviour)
                    {
                        case OnExceptionBehaviour.ThrowException:
                            throw;
                        case OnExceptionBehaviour.NextTask:
                            return currentData;
                        case OnExceptionBehaviour.Exit:
                            return null;
                    }
                }
            }
            return currentData;
        }

        public override SystemDataObjects.ProcessData GetFlowControlProcessData()
        {
            if (m_enumerateTask != null)
            {
                return ProcessServer.ProcessDataFromMethod(m_enumerateTask.Method);
            }
            return null;
        }

        public override void Initialize(Cyrinex.Expertis.Engine.SystemDataObjects.ProcessData process, Cyrinex.Expertis.Engine.SystemDataObjects.ProcessData flowcontrolTask, string extraData)
        {
        }

        /// <summary>
        /// Lets the wrapped task be read or replaced; the setter casts, so a value that is not a
        /// VoidMethodInvokeTask&lt;TChild&gt; throws InvalidCastException.
        /// </summary>
        internal override IMethodInvokeTask Task
        {
            get
            {
                return m_task;
            }
            set
            {
                m_task = (VoidMethodInvokeTask<TChild>)value;
            }
        }
    }
    
    /// <summary>
    /// Builds an IfThenTask that runs a process when a condition holds; the process type comes from
    /// taskData and the condition comes from flowcontrolTaskData.
    /// </summary>
    class IfThenTaskOfProcessConstructor : IFlowControlTaskConstructor
    {
        public IFlowControlTask CreateFlowControlTask(SystemDataObjects.ProcessData taskData, SystemDataObjects.ProcessData flowcontrolTaskData, string extraData)
        {
            System.Type tData = ProcessServer.GetProcessType(taskData);
            if (flowcontrolTaskData == null)
            {
                Type constantType = typeof(IfThenTask<>).MakeGenericType(tData);
                return (IFlowControlTask)Activator.CreateInstance(constantType);
            }
            else
            {
                Delegate condition = ProcessServer.GetTaskDelegate(typeof(BooleanTaskDelegate<>), flowcontrolTaskData);
                ParameterInfo parameter = condition.Method.GetParameters()[0];
                // TIn follows the condition's first parameter type, so Execute casts the input to
                // what the condition expects.
                Type constantType = typeof(IfThenTask<,>).MakeGenericType(tData, parameter.ParameterType);
                return (IFlowControlTask)Activator.CreateInstance(constantType, condition);
            }
        }
    }
    [FlowControl("00000000-0000-0000-0000-000000000002", typeof(IfThenTaskOfProcessConstructor))]
    class IfThenTask<TProcess, TIn> : FlowControlTaskOfProcess<TProcess> where TProcess : Process
    {
        private BooleanTaskDelegate<TIn> m_booleanTask;
        public IfThenTask(BooleanTaskDelegate<TIn> ifthenTask)
        {
            m_booleanTask = ifthenTask;
        }

        /// <summary>
        /// The condition is called directly, so it must be present. If it accepts the input, a
        /// process instance from ProcessServer runs on the input and its result is returned;
        /// otherwise the input passes on unchanged.
        /// </summary>
        public override object Execute(object data, ServiceProvider services)
        {
            if (m_booleanTask((TIn)data, services))
            {
                TProcess process = (TProcess)ProcessServer.GetProcess<TProcess>();
                return process.Run(data, services);
            }
            return data;
        }

        public override SystemDataObjects.ProcessData GetFlowControlProcessData()
        {
            if (m_booleanTask != null)
            {
                return ProcessServer.ProcessDataFromMethod(m_booleanTask.Method);
            }
            return null;
        }
        public override void Initialize(Cyrinex.Expertis.Engine.SystemDataObjects.ProcessData process, Cyrinex.Expertis.Engine.SystemDataObjects.ProcessData flowcontrolTask, string extraData)
        {
        }
    }

    /// <summary>
    /// Shortcut with TIn fixed to object.
    /// </summary>
    class IfThenTask<TProcess> : IfThenTask<TProcess, object> where TProcess : Process
    {
        public IfThenTask(BooleanTaskDelegate<object> ifthenTask) : base(ifthenTask) { }
    }

    /// <summary>
    /// Picks one of the two IfThenTask2 forms by the task delegate's return type.
    /// flowcontrolTaskData is used here without a null check, so a condition is always required.
    /// </summary>
    class IfThenTaskOfTaskConstructor : IFlowControlTaskConstructor
    {
        public IFlowControlTask CreateFlowControlTask(SystemDataObjects.ProcessData taskData, SystemDataObjects.ProcessData flowcontrolTaskData, string extraData)
        {
            MethodInvokeTask task = ProcessServer.GetMethodInvokeTask(taskData);
            Delegate condition = ProcessServer.GetTaskDelegate(typeof(BooleanTaskDelegate<>), flowcontrolTaskData);
            ParameterInfo parameter = condition.Method.GetParameters()[0];
            Type returnType = task.GetDelegate().Method.ReturnType;

            // A void task gets IfThenTask2<TIn>, whose Execute passes the input on; any other
            // return type gets IfThenTask2<TIn, TOut>, whose Execute returns the task's result.
            if (returnType == typeof(void))
            {
                Type constantType = typeof(IfThenTask2<>).MakeGenericType(parameter.ParameterType);
                return (IFlowControlTask)Activator.CreateInstance(constantType, condition, task);
            }
            else
            {
                Type constantType = typeof(IfThenTask2<,>).MakeGenericType(parameter.ParameterType, returnType);
                return (IFlowControlTask)Activator.CreateInstance(constantType, condition, task);
            }
        }
    }
    [FlowControl("00000000-0000-0000-0000-000000000003", typeof(IfThenTaskOfTaskConstructor))]
    class IfThenTask2<TIn> : FlowControlTaskOfTask
    {
        private BooleanTaskDelegate<TIn> m_booleanTask;
        /// <summary>
        /// Typed to the condition's TIn so that Execute can pass the same input to both.
        /// </summary>
        private VoidMethodInvokeTask<TIn> m_task;

        public IfThenTask2(BooleanTaskDelegate<TIn> booleanTask, VoidMethodInvokeTask<TIn> task)
        {
            m_booleanTask = booleanTask;
            m_task = task;
        }

        /// <summary>
        /// Adapts a task typed to object by wrapping it in a TIn task that forwards the call. The
        /// inner task's BeforeTask and AfterTask still run, and the wrapper starts with none of its
        /// own.
        /// </summary>
        public IfThenTask2(BooleanTaskDelegate<TIn> booleanTask, VoidMethodInvokeTask<object> task)
        {
            m_booleanTask = booleanTask;
            m_task = new VoidMethodInvokeTask<TIn>((data,services) => { task.Execute(data, services); });
        }

        /// <summary>
        /// Returns the input whether or not the task ran; the void task's own result is not used.
        /// </summary>
        public override object Execute(object data, ServiceProvider services)
        {
            if (m_booleanTask((TIn)data, services))
            {
                m_task.Execute(data, services);
            }
            return data;
        }

        public override SystemDataObjects.ProcessData GetFlowControlProcessData()
        {
            if (m_booleanTask != null)
            {
                return ProcessServer.ProcessDataFromMethod(m_booleanTask.Method);
            }
            return null;
        }

        public override void Initialize(Cyrinex.Expertis.Engine.SystemDataObjects.ProcessData process, Cyrinex.Expertis.Engine.SystemDataObjects.ProcessData flowcontrolTask, string extraData)
        {
        }

        internal override IMethodInvokeTask Task
        {
            get
            {
                return m_task;
            }
            set
            {
                m_task = (VoidMethodInvokeTask<TIn>)value;
            }
        }
    }

    /// <summary>
    /// Shares its constructor class with IfThenTask2&lt;TIn&gt;; that class picks this form when
    /// the task returns a value.
    /// </summary>
    [FlowControl("00000000-0000-0000-0000-000000000004", typeof(IfThenTaskOfTaskConstructor))]
    class IfThenTask2<TIn, TOut> : FlowControlTaskOfTask
    {
        private BooleanTaskDelegate<TIn> m_booleanTask;
        private NonVoidMethodInvokeTask<TIn, TOut> m_task;
        public IfThenTask2(BooleanTaskDelegate<TIn> booleanTask, NonVoidMethodInvokeTask<TIn, TOut> task)
        {
            m_booleanTask = booleanTask;
            m_task = task;
        }

        /// <summary>
        /// When the condition holds, the task's result is returned; otherwise the input is, so the
        /// next step may receive a TOut or the unchanged TIn. For example, a condition that is
        /// false for 5 passes 5 on; if it is true, the task's output goes on instead.
        /// </summary>
        public override object Execute(object data, ServiceProvider services)
        {
            if (m_booleanTask((TIn)data, services))
            {
                return m_task.Execute(data, services);
            }
            return data;
        }

        public override SystemDataObjects.ProcessData GetFlowControlProcessData()
        {
            if (m_booleanTask != null)
            {
                return ProcessServer.ProcessDataFromMethod(m_booleanTask.Method);
            }
            return null;
        }

        public override void Initialize(Cyrinex.Expertis.Engine.SystemDataObjects.ProcessData process, Cyrinex.Expertis.Engine.SystemDataObjects.ProcessData flowcontrolTask, string extraData)
        {
        }

        internal override IMethodInvokeTask Task
        {
            get
            {
                return m_task;
            }
            set
            {
                m_task = (NonVoidMethodInvokeTask<TIn, TOut>)value;
            }
        }
    }
}

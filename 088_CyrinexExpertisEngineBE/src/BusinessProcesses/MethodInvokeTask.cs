/*
 * Wraps the delegates of process steps as ITask objects. Execute runs the optional BeforeTask,
 * then the subclass's ExcuteInternal, then the optional AfterTask, and returns only the middle
 * result. The subclasses differ in delegate shape: typed input and output, untyped, or typed with
 * no result, which passes its input on. GetDelegate exposes the wrapped delegate so the flow
 * control constructors can read its parameter and return types.
 */
using System;

namespace Cyrinex.Expertis.Engine.BE.BusinessProcesses
{
    public abstract class MethodInvokeTask : IMethodInvokeTask, ITask
    {
        protected abstract object ExcuteInternal(object data, ServiceProvider services);

        /// <summary>
        /// BeforeTask and AfterTask both receive the original input, not the result, and their own
        /// return values are dropped. If BeforeTask throws, the main delegate never runs.
        /// </summary>
        public object Execute(object data, ServiceProvider services)
        {
            if (this.BeforeTask != null)
            {
                this.BeforeTask.Execute(data, services);
            }
            object result = ExcuteInternal(data, services);
            if (AfterTask != null)
            {
                AfterTask.Execute(data, services);
            }
            return result;
        }

        public ITask BeforeTask
        {
            get;
            set;
        }

        public ITask AfterTask
        {
            get;
            set;
        }

        public abstract Delegate GetDelegate();
    }

    public class NonVoidMethodInvokeTask<TIn,TOut> : MethodInvokeTask
    {
        Task<TIn,TOut> m_task;
        public NonVoidMethodInvokeTask(Task<TIn,TOut> task)
        {
            m_task = task;
        }

        protected override object ExcuteInternal(object data, ServiceProvider services)
        {
            return m_task((TIn)data, services);
        }

        public override Delegate GetDelegate()
        {
            return m_task;
        }
    }

    public class NonVoidMethodInvokeTask : MethodInvokeTask
    {
        Task m_task;
        public NonVoidMethodInvokeTask(Task task)
        {
            m_task = task;
        }

        protected override object ExcuteInternal(object data, ServiceProvider services)
        {
            return m_task(data, services);
        }

        public override Delegate GetDelegate()
        {
            return m_task;
        }
    }

    public class VoidMethodInvokeTask<TIn> : MethodInvokeTask
    {
        Task<TIn> m_task;
        public VoidMethodInvokeTask(Task<TIn> task)
        {
            m_task = task;
        }

        protected override object ExcuteInternal(object data, ServiceProvider services)
        {
            // Returning the input lets a void step sit in a process chain without changing the
            // data.
            m_task((TIn)data, services);
            return data;
        }

        public override Delegate GetDelegate()
        {
            return m_task;
        }
    }
}

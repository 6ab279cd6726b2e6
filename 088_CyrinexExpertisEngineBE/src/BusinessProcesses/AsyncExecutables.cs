/*
 * Runs a task or process in the background: each is wrapped in an executable with a new Guid, and
 * AsyncInvoke starts a dedicated thread that executes it inside a transactional context-bound
 * object. That object switches the worker to the caller's database connection and reports Start,
 * End or Error events, keyed by the executable's ID, to an optional logger. The ID is returned at
 * once so that callers can match later events to the job.
 */
using System;
using System.Threading;
using Cyrinex.Expertis.Engine.DAL;

namespace Cyrinex.Expertis.Engine.BE.BusinessProcesses
{
    internal abstract class AsyncExecutable : IAsyncExecutable
    {
        private readonly Guid _id;
        public abstract void Execute();

        public AsyncExecutable()
        {
            // The ID is fixed at construction, so it is known before the work starts.
            _id = Guid.NewGuid();
        }

        #region IAsyncExecutable Members

        public Guid ID
        {
            get { return _id; }
        }

        #endregion
    }

    public class AsyncEvent
    {
        public Guid ID { get; internal set; }
        public AsyncEventType EventType { get; internal set; }
        public Exception Exception { get; internal set; }
    }

    internal class InternalAsyncTask<TIn> : AsyncExecutable
    {
        private readonly Task<TIn> _task;
        private readonly TIn _data;
        public InternalAsyncTask(Task<TIn> task, TIn data)
        {
            _task = task;
            _data = data;
        }

        public override void Execute()
        {
            // Runs with a new, empty ServiceProvider, so no services from the caller reach the
            // task.
            ProcessServer.ExecuteTask(_task, _data, new ServiceProvider());
        }
    }

    internal class InternalAsyncProcess<TProcess> : AsyncExecutable
        where TProcess : Process
    {
        private readonly object _data;
        public InternalAsyncProcess(object data)
        {
            _data = data;
        }

        public override void Execute()
        {
            ProcessServer.RunProcess<TProcess>(_data);
        }
    }

    [Transactional]
    internal class AsyncTransactionalContext : ContextBoundObject
    {
        private readonly IAsyncExecutable _asyncExecutable;
        private readonly ConnectionInfo _connectionInfo;
        private readonly IAsyncLogger _asyncLogger;

        public AsyncTransactionalContext(IAsyncExecutable asyncExecutable, ConnectionInfo connectionInfo, IAsyncLogger asyncLogger)
        {
            _asyncExecutable = asyncExecutable;
            _connectionInfo = connectionInfo;
            _asyncLogger = asyncLogger;
        }

        private void LogEvent(AsyncEventType eventType, Exception ex = null)
        {
            if (_asyncLogger != null)
            {
                _asyncLogger.LogEvent(new AsyncEvent { 
                    EventType = eventType, 
                    ID = _asyncExecutable.ID,
                    Exception = ex
                });
            }
        }


        public void Execute()
        {
            try
            {
                // The connection captured on the calling thread is applied here on the worker,
                // before any logging or work.
                AdminData.SetCurrentConnection(_connectionInfo.IDDataBase);
                LogEvent(AsyncEventType.Start);
                _asyncExecutable.Execute();
                LogEvent(AsyncEventType.End);
            }
            catch (Exception ex)
            {
                try
                {
                    LogEvent(AsyncEventType.Error, ex);
                }
                catch
                {
                }
            }
        }
    }

    public class Async
    {
        public static Guid ExecuteTask<TIn>(Task<TIn> task, TIn data, IAsyncLogger asyncLogger = null)
        {
            InternalAsyncTask<TIn> asyncExecutable = new InternalAsyncTask<TIn>(task, data);
            AsyncInvoke(asyncExecutable, asyncLogger);
            // Returned as soon as the thread starts, without waiting for the work.
            return asyncExecutable.ID;
        }

        public static Guid RunProcess<TProcess>(object data, IAsyncLogger asyncLogger = null)
        where TProcess : Process
        {
            InternalAsyncProcess<TProcess> asyncExecutable = new InternalAsyncProcess<TProcess>(data);
            AsyncInvoke(asyncExecutable, asyncLogger);
            return asyncExecutable.ID;
        }

        private static void AsyncInvoke(IAsyncExecutable asyncExecutable, IAsyncLogger asyncLogger)
        {
            // Connection info is read on the calling thread, before the worker thread exists.
            AsyncTransactionalContext context = new AsyncTransactionalContext(asyncExecutable, AdminData.GetConnectionInfo(), asyncLogger);
            Thread th = new Thread(context.Execute);
            th.Start();
        }
    }
}

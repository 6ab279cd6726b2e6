using System;
using System.Threading;
using Cyrinex.Expertis;
using System.Runtime.Remoting.Messaging;
using Cyrinex.Expertis.Engine.DAL;

namespace Cyrinex.Expertis.Engine.BE
{
    [Transactional]
    public abstract class AsyncJobBase : ContextBoundObject
    {
        private Thread _th = null;
        /// <summary>
        /// When true, Start hands the job to the thread pool instead of creating a dedicated
        /// thread; an event set when the pooled job ends lets IsAlive and WaitForEnd see it.
        /// </summary>
        public bool Queued = false;
        private Guid m_Token;
        private ManualResetEvent _queuedDone = null;
        protected abstract void TheJob();

        public void Start()
        {
            // A second Start while the job is still running does nothing, so the job never runs
            // twice at once on the same instance.
            if ((_th == null || !_th.IsAlive) && (_queuedDone == null || _queuedDone.WaitOne(0, false)))
            {
                if (Queued)
                {
                    // The event is created before the job is queued, so IsAlive and WaitForEnd
                    // see the job from this point until it ends.
                    _queuedDone = new ManualResetEvent(false);
                    ThreadPool.QueueUserWorkItem(QueuePrivateStart, _queuedDone);
                    return;
                }

                _th = new Thread(PrivateStart);
                _th.Name = this.GetType().Name;
                _th.Start();
            }
        }

        public void WaitForEnd()
        {
            if (_queuedDone != null) _queuedDone.WaitOne();
            if (_th != null && _th.IsAlive)
            {
                _th.Join();
            }
        }

        /// <summary>
        /// Runs on the worker thread. Session data goes into that thread's call context, so TheJob
        /// sees m_Token as its session.
        /// </summary>
        private void PrivateStart()
        {

            // Any exception from TheJob is swallowed, so a failed job never reaches the caller;
            // the logout in finally still runs.
            try
            {
                CallContext.SetData("SessionInformation",
                    new SessionInformation(m_Token, 0));
                TheJob();
            }
            catch (Exception)
            {
                //si hubiera cualquier error que no afecte la ejecucón
                //del proceso principal solo que no quede registrado
                //como ejecutado correctamente.
            }
            finally
            {
                // Logout is attempted only for a non-empty token, and a failure there is swallowed
                // as well.
                if (!m_Token.Equals(Guid.Empty))
                {
                    try
                    {
                        AdminData.Logout(m_Token);
                    }
                    catch 
                    { }
                }
            }
        }

        private void QueuePrivateStart(object obj)
        {
            try { PrivateStart(); }
            finally { ((ManualResetEvent)obj).Set(); }
        }

        public bool IsAlive()
        {
            return (_th != null ? _th.IsAlive : false) || (_queuedDone != null && !_queuedDone.WaitOne(0, false));
        }
    }

    /// <summary>
    /// Wraps a plain delegate so it can run as an AsyncJobBase.
    /// </summary>
    public class AsyncJob : AsyncJobBase
    {
        private ThreadStart _start;

        public AsyncJob(ThreadStart start)
        {
            _start = start;
        }

        protected override void TheJob()
        {
            _start();
        }
    }
}

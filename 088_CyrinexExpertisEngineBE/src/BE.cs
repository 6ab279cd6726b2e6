/*
 * Runs each outside call on a class marked with TransactionalAttribute inside a ThreadContext
 * built from the caller's SessionInformation. The attribute adds a CtxSink to every context it
 * creates. The sink sets the thread culture, registers the context with ApplicationService,
 * commits when the call returns without an exception, and in finally rolls back and unregisters. A
 * call that arrives while the same ThreadContext is already serving a call passes straight
 * through. A thread abort is turned into a ProcessAbortException.
 */
using System;
using System.Globalization;
using System.Security;
using System.Security.Principal;
using System.Runtime.Remoting.Messaging;
using System.Runtime.Remoting.Contexts;
using Cyrinex.Expertis.Engine.BE.Alerts;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;
using Cyrinex.Expertis.Engine.DAL;
using System.Threading;

namespace Cyrinex.Expertis.Engine.BE
{
    #region TransactionalAttribute
    [AttributeUsage(AttributeTargets.Class)]
    public class TransactionalAttribute : ContextAttribute, IContributeServerContextSink
    {
        public static readonly string mAttributeName = "TransactionalAttribute";

        public TransactionalAttribute()
            : base(mAttributeName)
        {
            // Defaults to true, so every sink passes true to ThreadContext.Create unless a class
            // sets UpdateSessionLastUse = false in its attribute usage.
            this.UpdateSessionLastUse = true;
        }

        #region IContributeServerContextSink Members
        IMessageSink IContributeServerContextSink.GetServerContextSink(IMessageSink nextSink)
        {
            // Each context gets its own sink, which carries this attribute's flag to every call it
            // serves.
            return new CtxSink(nextSink, this.UpdateSessionLastUse);
        }
        #endregion

        public bool UpdateSessionLastUse
        {
            get;
            set;
        }
    }
    #endregion

    internal class CtxSink : IMessageSink
    {
        private readonly IMessageSink mNextSink;
        private readonly bool _updateSessionLastUse;
        // The ThreadContext of the call this sink is serving on the thread, if any.
        [ThreadStatic]
        private static ThreadContext s_callContext;
        
        #region IMessageSink Members
        IMessageCtrl IMessageSink.AsyncProcessMessage(IMessage msg, IMessageSink replySink)
        {
            return mNextSink.AsyncProcessMessage(msg, replySink);
        }

        IMessageSink IMessageSink.NextSink
        {
            get { return mNextSink; }
        }

        IMessage IMessageSink.SyncProcessMessage(IMessage msg)
        {
            // Construction calls and calls to MarshalByRefObject's own methods pass straight on,
            // with no ThreadContext, culture change or transaction.
            if ((msg is System.Runtime.Remoting.Activation.IConstructionCallMessage)
                || (         
                        (msg is IMethodCallMessage) 
                        && (((IMethodCallMessage)msg).MethodBase.DeclaringType == typeof(MarshalByRefObject))
                   )
                )
                return mNextSink.SyncProcessMessage(msg);

            // A business object calling another while it serves a call: .NET Framework calls it
            // directly in the caller's context, Mono sends it through this sink again. It goes on
            // in the call's ThreadContext and transaction, as on .NET Framework.
            if (s_callContext != null && s_callContext == ThreadContext.Current)
                return mNextSink.SyncProcessMessage(msg);

            IMethodMessage mm = (IMethodMessage)msg;
            SessionInformation info = mm.LogicalCallContext.GetData("SessionInformation") as SessionInformation;

            // When info is null or its CultureId is 0, the thread keeps whatever culture it
            // already had.
            SetCurrentThreadCulture(info); //Se va a setear la cultura que viene en el contexto pasado por parámetro
          
            using (ThreadContext context = ThreadContext.Create(info, _updateSessionLastUse))
            {
                context.Caption = mm.MethodBase.DeclaringType.FullName + "." + mm.MethodName;
                // Stored so that a nested call on this thread matches the check above and is not
                // wrapped a second time.
                s_callContext = context;
                ApplicationService.RegisterProcess(context);
                try
                {
                    IMethodReturnMessage mrm = (IMethodReturnMessage)mNextSink.SyncProcessMessage(msg);
                    // Remoting puts a method's exception into the return message instead of
                    // throwing it, so success is judged from mrm.Exception.
                    if (mrm.Exception == null)
                        AdminData.CommitTx(true);

                    return mrm;
                }
                catch (ThreadAbortException tae)
                {
                    string reason = "El proceso fue cancelado.";

                    // ExceptionState holds whatever object was passed to Thread.Abort, so the
                    // message names the user and machine only when that object was a TokenInfo.
                    TokenInfo tinfo = tae.ExceptionState as TokenInfo;
                    if (tinfo != null)
                    {
                        reason = string.Format("El proceso fue cancelado por el usuario {0} desde {1}.",
                                                   tinfo.UserName,
                                                   tinfo.Machine);
                    }

                    // ResetAbort cancels the pending abort so the thread survives. Without it, the
                    // abort would be raised again at the end of this catch and the
                    // ProcessAbortException would never reach the caller.
                    Thread.ResetAbort();
                    throw new ProcessAbortException(reason);
                }
                finally
                {
                    // Cleared before rollback so that a later call on this thread is treated as a
                    // new outside call.
                    s_callContext = null;
                    AdminData.RollBackTx();
                    ApplicationService.UnRegisterProcess(context);
                }
            }

        }

        private static void SetCurrentThreadCulture(SessionInformation ctx)
        {
            if (ctx != null && ctx.CultureId != 0)
            {
                System.Threading.Thread.CurrentThread.CurrentCulture = CultureInfo.GetCultureInfo(ctx.CultureId);
                System.Threading.Thread.CurrentThread.CurrentUICulture = System.Threading.Thread.CurrentThread.CurrentCulture;
            }

        }

        #endregion

        public CtxSink(IMessageSink nextSink, bool updateSessionLastUse)
        {
            this.mNextSink = nextSink;
            this._updateSessionLastUse = updateSessionLastUse;
        }


    }

}

/*
 * Passes its input through unchanged, still running any BeforeTask and AfterTask, and has no
 * delegate to report.
 */
using System;

namespace Cyrinex.Expertis.Engine.BE.BusinessProcesses
{
    class NullTask : MethodInvokeTask
    {
        protected override object ExcuteInternal(object data, ServiceProvider services)
        {
            return data;
        }

        public override Delegate GetDelegate()
        {
            return null;
        }
    }
}

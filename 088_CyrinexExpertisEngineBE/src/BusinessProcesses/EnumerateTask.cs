/*
 * Delegate for a task taking typed data and services, returning a non-generic sequence.
 */
using System.Collections.Generic;

namespace Cyrinex.Expertis.Engine.BE.BusinessProcesses
{
    public delegate System.Collections.IEnumerable EnumerateTaskDelegate<TIn>(TIn data, ServiceProvider services);
}

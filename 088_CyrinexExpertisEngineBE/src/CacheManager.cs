using System;
using System.Collections.Generic;
using Cyrinex.Expertis.Engine.BE.Alerts;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;
using Cyrinex.Expertis.Engine.DAL;
using System.Threading;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using System.Runtime.Remoting;

namespace Cyrinex.Expertis.Engine.BE
{
    /// <summary>
    /// Calls that come in through remoting pass through the transactional context sink, so peer
    /// resets also run as registered processes.
    /// </summary>
    [Transactional]
    public class CacheManager : ContextBoundObject
    {
        public void ResetCache(CacheType cacheType)
        {
            ResetCache(cacheType, ServerLocation.ServerFarm);
        }

        public void ResetCache(CacheType cacheType, ServerLocation serverLocation)
        {
            //99% de las veces se llama a ResetCache con AllServers.
            //En caso que tengamos un load balance con 2 maquinas hay que verificar
            //que las dos maquinas sean consistentes, si esto no es asi hay que llamar
            //al metodo ResetCache de la(s) otra(s) machina(s).

            if (serverLocation == ServerLocation.ServerFarm)
            {
                this.ResetCacheLoadBalanceServer(cacheType);
            }

            ResetCacheLocalHost(cacheType);
        }

        private static void ResetCacheLocalHost(CacheType cacheType)
        {
            // CacheType is a bit set: each cache whose flag is set is cleared, and a value with no
            // flags set clears nothing.
            if ((cacheType & CacheType.ApplicationService) != 0)
                ApplicationService.ResetCache();

            // AdminData receives the whole flag set and is called once even when several of its
            // flags are set.
            if (
                ((cacheType & CacheType.SystemInformation) != 0)
                || ((cacheType & CacheType.AgentInformation) != 0)
                || ((cacheType & CacheType.Users) != 0)
                )
                AdminData.ResetCache(cacheType);

            if ((cacheType & CacheType.Alerts) != 0)
                AlertService.ResetAlertCache();

            if ((cacheType & CacheType.Agents) != 0)
                ProcessServer.ResetCache();

            if ((cacheType & CacheType.BusinessHelper) != 0)
                BusinessHelper.ResetCache();
        }

        private void ResetCacheLoadBalanceServer(CacheType cacheType)
        {
            // Peers are contacted on a separate thread, so the caller doesn't wait for remote
            // servers, and the local reset below runs without waiting for them.
            System.Threading.Thread t = new System.Threading.Thread(AsyncResetCacheLoadBalanceCaller);
            t.Name = "AsyncClearCacheLoadBalanceCaller";
            t.Start(cacheType);
        }

        private void AsyncResetCacheLoadBalanceCaller(object cacheType)
        {
            // A null list means there are no peers, so only the local cache is cleared.
            List<LoadBalance> balances = ApplicationService.GetLoadBalanceExternalServers();
            if (balances != null)
            {
                foreach (LoadBalance balance in balances)
                {
                    try
                    {
                        string mImeUrl = string.Format("{0}/CacheManager", balance.Machine);
                        CacheManager lCacheManager = (CacheManager)RemotingServices.Connect(typeof(CacheManager),
                                                                                                   mImeUrl);

                        // Llamo a ResetCache en el otro server con LocalHost para que no realice la query a otros server.
                        lCacheManager.ResetCache(((CacheType)cacheType), ServerLocation.LocalHost);
                    }
                    catch { }
                }
            }
        }
    }
}

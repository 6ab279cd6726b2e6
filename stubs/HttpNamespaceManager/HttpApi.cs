// Stand-in for HttpNamespaceManager.Lib.HttpApi, the wrapper of the Windows HTTP Server API's URL
// namespace reservations (HttpQueryServiceConfiguration / HttpSetServiceConfiguration). There is no
// http.sys here: the reservations this process is given are kept in memory, and a query answers with
// them. Only the members the host calls.
using System;
using System.Collections.Generic;
using HttpNamespaceManager.Lib.AccessControl;

namespace HttpNamespaceManager.Lib
{
    public class HttpApi
    {
        private static readonly Dictionary<string, SecurityDescriptor> reservations =
            new Dictionary<string, SecurityDescriptor>(StringComparer.OrdinalIgnoreCase);

        /// <summary>The reserved URL prefixes, each with the security descriptor it was given.</summary>
        public Dictionary<string, SecurityDescriptor> QueryHttpNamespaceAcls()
        {
            lock (reservations)
            {
                return new Dictionary<string, SecurityDescriptor>(reservations, StringComparer.OrdinalIgnoreCase);
            }
        }

        /// <summary>Reserves the URL prefix for the accounts the descriptor grants; replaces an earlier one.</summary>
        public void SetHttpNamespaceAcl(string urlPrefix, SecurityDescriptor securityDescriptor)
        {
            if (string.IsNullOrEmpty(urlPrefix))
                throw new ArgumentNullException("urlPrefix");
            if (securityDescriptor == null)
                throw new ArgumentNullException("securityDescriptor");
            lock (reservations)
            {
                reservations[urlPrefix] = securityDescriptor;
            }
        }
    }
}

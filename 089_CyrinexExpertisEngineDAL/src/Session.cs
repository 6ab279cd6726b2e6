/*
 * Per-login state: the token, the local time the session was last used (set at creation), and a
 * session data hashtable that starts null.
 */
using System;
using System.Collections;

namespace Cyrinex.Expertis.Engine.DAL
{
    internal class Session
    {
        public TokenInfo TokenInfo;
        public DateTime LastUsedTime;
        public Hashtable SessionData;

        public Session(TokenInfo tokenInfo)
        {
            this.TokenInfo = tokenInfo;
            LastUsedTime = DateTime.Now;
        }
    }
}

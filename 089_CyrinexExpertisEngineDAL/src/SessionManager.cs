using System;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.Remoting.Messaging;
using Cyrinex.Expertis.Engine.SystemDataObjects;

namespace Cyrinex.Expertis.Engine.DAL
{
	/// <summary>
	/// Static table of live sessions keyed by token, shared by every caller in the process. It is
	/// filled from the system database the first time any reader finds it empty.
	/// </summary>
	internal static class SessionManager
	{
		#region Variables
		//declare the list of Sessions to holder the collection of session tokens
		private static Dictionary<Guid, Session> s_SessionTokens = new Dictionary<Guid, Session>();
		#endregion
		#region GetSession - Returns Session based on various params

		/// <summary>
		/// A partir del nombre de usuario y la EnterpriseId se encarga de localizar 
		/// si existe una session con esos valores
		/// </summary>
		/// <param name="user">User Name to look for </param>
		/// <param name="enterprise">EnterpriseID to look for</param>
		/// <returns></returns>
		public static Session GetSession(string user, Guid enterprise)
		{
			// The emptiness check is made outside the lock; InitAppState checks again under the
			// lock, so concurrent first callers load the table only once.
			if (s_SessionTokens.Count == 0)
			{
				InitAppState();
			}
            Session result;
            lock (s_SessionTokens)
            {
                // Matches the user name ignoring case and the enterprise exactly. When several
                // sessions match, the first one in dictionary order is returned; when none match,
                // the result is null.
                result = s_SessionTokens.Values
                    .Where(session => session.TokenInfo.UserName.Equals(user, StringComparison.InvariantCultureIgnoreCase) && 
                        session.TokenInfo.Enterprise.EnterpriseID == enterprise)
                    .FirstOrDefault();
            }
            return result;
		}
		/// <summary>
		/// Returns the Session with the specified token from the static collection of Sessions.
		/// </summary>
		/// <param name="token">Token to look for in the collection of Sessions.</param>
		/// <param name="updateSessionLastUse">Whether to update the last time the session was used or not.</param>
		/// <returns>Session with the specified token from the static collection of Sessions.</returns>
		public static Session GetSession(Guid token, bool updateSessionLastUse)
		{
			if (s_SessionTokens.Count == 0)
			{
				InitAppState();
			}
			Session session = null;
			// The lookup is made under the lock. A missing token leaves the session null.
			lock (s_SessionTokens)
			{
				s_SessionTokens.TryGetValue(token, out session);
			}

			// When no update is requested, a missing session is returned as null. When an update
			// is requested, a missing session throws instead.
			if (updateSessionLastUse)
            {
				if (session == null)
					throw new SystemException("La sesión no se ha iniciado o ha finalizado. Inicie una nueva sesión de Expertis.");

                session.LastUsedTime = DateTime.Now;
            }

			return session;
		}

		internal static Session GetSession(bool updateSessionUse)
		{
			// With no SessionInformation in the CallContext the token is Guid.Empty, which
			// normally matches no session.
			return GetSession(GetToken(), updateSessionUse);
		}

		/// <summary>
		/// Returns the Server Session with Id stored in CallContext.
		/// </summary>
		/// <returns>Server Session with Id stored in CallContext.</returns>
		internal static Session GetSession()
		{
			// Always refreshes LastUsedTime, so it throws when the caller's session is not in the
			// table.
			return GetSession(true);
		}

		#endregion GetSession - Returns Session based on various params

		#region GetSessionInfo - Returns the TokeInfo based on the Thread data slot

		/// <summary>
		/// Returns the calling thread token
		/// </summary>
		/// <returns>The token id contained in the calling thread</returns>
		public static SessionInformation GetContext()
		{
			// Reads the slot named "SessionInformation" from the logical call context. It returns
			// null if nothing was stored there.
			return (SessionInformation)CallContext.GetData("SessionInformation");
		}

		private static Guid GetToken()
		{
			var sessionInformation= GetContext();
            return (sessionInformation != null) ? sessionInformation.Token : Guid.Empty;
		}

		/// <summary>
		/// Returns the TokenInfo from the calling thread TokenID
		/// </summary>
		/// <returns>TokenInfo Values</returns>
		public static TokenInfo GetSessionInfo()
		{
			return ThreadContext.CurrentTokenInfo;
		}

		#endregion GetSessionInfo - Returns the TokeInfo based on the Thread data slot

		#region Token Administration - Add and Remove a token from the Session list
		
		/// <summary>
		/// Add a Token to the Collection of sessions
		/// </summary>
		/// <param name="session">Session value to store</param>
		public static void AddToken(Session session)
		{
			// Records whether this call triggered the load from the database. Only in that case
			// can the added session already be present.
			var needsToInit = false;
			
			if (s_SessionTokens.Count == 0)
			{
				needsToInit = true;
				InitAppState();
			}
			lock (s_SessionTokens)
			{
				// After a fresh load the session may already be among the loaded rows, so it is
				// skipped. Otherwise Dictionary.Add throws on a duplicate token.
				if (!needsToInit || (needsToInit && !s_SessionTokens.ContainsKey(session.TokenInfo.Token)))
					s_SessionTokens.Add(session.TokenInfo.Token, session);
			}
		}
		/// <summary>
		/// Remove the token from the session Collection
		/// </summary>
		/// <param name="token">token id to remove</param>
		public static void RemoveToken(Guid token)
		{
			lock (s_SessionTokens)
			{
				s_SessionTokens.Remove(token);
			}
		}

        /// <summary>
        /// Counts sessions for a product. For the shell product it counts only sessions with the
        /// same counter id.
        /// </summary>
        public static int GetSynchronousSessionCount(bool developmentRequest, Guid productId, Guid? counterId)
        {
            // Si entra del cliente debe estar iniciado el Token para sacar el número de sesiones Synnchronous
            if (s_SessionTokens.Count == 0 && !developmentRequest)
            {
                // Development requests skip the load and count only what is already in the table.
                InitAppState();
            }

            // The query is deferred and is only enumerated later, under the lock, by Count().
            var synchronousSessions = s_SessionTokens.Values.Where(ss => ss.TokenInfo.ProductId == productId);
            
            if(productId == LicenseInfo.ExpertisShellProductId)
            {
                synchronousSessions = synchronousSessions.Where(ss => ss.TokenInfo.CounterId == counterId);
            }

            var sessionNum = 0;
            lock (s_SessionTokens)
            {
                sessionNum = synchronousSessions.Count();
            }

            return sessionNum;
        }

        /// <summary>
        /// Builds a snapshot copied under the lock, so callers can enumerate it freely while
        /// sessions are added or removed.
        /// </summary>
        public static List<AppSession> GetSessions()
        {
            var sessions = new List<AppSession>();

            if (s_SessionTokens.Count == 0)
            {
                InitAppState();
            }

            lock (s_SessionTokens)
            {
                foreach (Session session in s_SessionTokens.Values)
                {
                    sessions.Add(new AppSession
                    {
                        Token = session.TokenInfo.Token,
                        Database = session.TokenInfo.DataBase.DataBaseName,
                        UserName = session.TokenInfo.UserName,
                        Machine = session.TokenInfo.Machine,
                        LoginDate = session.TokenInfo.LoginDate,
                        ApplicationName = session.TokenInfo.ApplicationName,
                        LastAccess = session.LastUsedTime
                    });
                }
            }
            return sessions;
        }

		/// <summary>
		/// Merges times reported elsewhere. A session's time only ever moves forward, and unknown
		/// tokens are ignored.
		/// </summary>
		public static void UpdateLastUsedTimes(KeyValuePair<Guid, DateTime>[] serverSessionTimes)
		{
			if (serverSessionTimes != null)
			{
				Session session;
				
				lock (s_SessionTokens)
				{
					foreach(var values in serverSessionTimes)
					{
						// This lookup and write happen under the lock.
						if (s_SessionTokens.TryGetValue(values.Key, out session) && session.LastUsedTime < values.Value)
						{
							session.LastUsedTime = values.Value;
						}
					}
				}
			}
		}

		/// <summary>
		/// The array is sized after the lock is taken.
		/// </summary>
		public static KeyValuePair<Guid, DateTime>[] GetLastUsedTimes()
		{
			KeyValuePair<Guid, DateTime>[] lastUsed;
			lock (s_SessionTokens)
			{
				lastUsed = new KeyValuePair<Guid, DateTime>[s_SessionTokens.Count];
				var svrIdx = 0;
				foreach (var session in s_SessionTokens.Values)
				{
					lastUsed[svrIdx] = new KeyValuePair<Guid, DateTime>(session.TokenInfo.Token, session.LastUsedTime);
					svrIdx++;
				}
			}

			return lastUsed;
		}

		public static Guid[] GetExpiredSessionTokens()
		{
			var now = DateTime.Now;

			var sessionLifeTime = AdminData.SessionLifeTime;
			// A lifetime of zero or less falls back to 30 minutes.
			if (sessionLifeTime <= 0) sessionLifeTime = 30;
                
			// Example: with a lifetime of 30, a session last used 31 minutes ago is returned, and
			// one used exactly 30 minutes ago is not.
			lock (s_SessionTokens)
			{
				return s_SessionTokens.Values.Where(ss => now.Subtract(ss.LastUsedTime).TotalMinutes > sessionLifeTime)
					.Select(ss => ss.TokenInfo.Token).ToArray();
			}
		}
		/// <summary>
		/// Initialice the static token collection based on valid sessions in system database.
		/// </summary>
		private static void InitAppState()
		{
			lock (s_SessionTokens)
			{
				// Second check under the lock, so only the first of several concurrent callers
				// loads the rows.
				if (s_SessionTokens.Count == 0)
				{
					// Each row of the "GetAppState" result becomes one session. The direct casts
					// throw if a non-nullable column comes back as DBNull.
					var tokenTable = AdminData.GetData("GetAppState", true);
				
					foreach (System.Data.DataRow token in tokenTable.Rows)
					{
						var tokenInfo = new TokenInfo();
						tokenInfo.Token = (Guid)token["IdSession"];
						tokenInfo.ProductId = (Guid)token["productId"];
						tokenInfo.UserName = token["UserName"].ToString();
						tokenInfo.UserID = (Guid)token["UserID"];
						tokenInfo.Machine = token["Machine"].ToString();
						tokenInfo.LoginDate = (DateTime)token["LoginDate"];
						tokenInfo.LanguageId = (Guid)token["LanguajeId"];
						tokenInfo.IDMenu = (Guid)token["IDMenu"];

						// ApplicationName may be null in the database; in that case the property
						// keeps its default value.
						if (!token.IsNull("ApplicationName"))
						{
							tokenInfo.ApplicationName = (string)token["ApplicationName"];
						}
					
						// Data Base
						var dbInfo = new DatabaseInfo();
						dbInfo.DataBaseID = (Guid)token["IDBaseDatos"];
						dbInfo.DataBaseName = token["BaseDatos"].ToString();
						dbInfo.DataBaseDescription = token["DescBaseDatos"].ToString();
						dbInfo.ImageName = token["Imagen"].ToString();
						tokenInfo.DataBase = dbInfo;

						// Group
						var rol = new Role();
						rol.GroupId = (Guid)token["IdGrupo"];
						rol.GroupName = token["DescGrupo"].ToString();
						rol.IsAdmin = (bool)token["AdminGroup"];
						tokenInfo.Group = rol;

						// Enterprise 
						var entInf = new EnterpriseInfo();
						entInf.EnterpriseID = (Guid)token["IdEnterprise"];
						entInf.EnterpriseName = token["DescEmpresa"].ToString();
						entInf.IsAdmin = (bool)token["Admin"];
						tokenInfo.Enterprise = entInf;
					
						// Every loaded session takes the lifetime currently configured, not a
						// stored per-session value.
						tokenInfo.SessionLifeTime = AdminData.SessionLifeTime;

						var session = new Session(tokenInfo);
						// A duplicate IdSession in the result set makes Add throw, which leaves
						// the table partly filled.
						s_SessionTokens.Add(session.TokenInfo.Token, session);
					}
				}
			}
		}
		#endregion Token Administration - Add and Remove a token from the Session list
	}
}

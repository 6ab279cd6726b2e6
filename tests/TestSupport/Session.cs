using System;
using System.Collections;
using System.Data;
using System.Globalization;
using System.Runtime.Remoting.Messaging;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.DAL;
using Cyrinex.Expertis.Engine.SystemDataObjects;

namespace Expertis.TestSupport
{
    /// <summary>
    /// Opens a session for tests the way 088 ApplicationService.Login does after its licence check
    /// (the check stays in force: no licence exists here, so Login itself ends in its message):
    /// the user's login data, the password compared as AdminData.Encrypt stores it, the same
    /// TokenInfo, AdminData.AddToSessionCacheAndUpdate, the access log; then, as the Shell does
    /// (095 ExpertisApp.Login/SetContext), SessionInformation in the CallContext and the session
    /// descriptor from ApplicationService.GetSessionDescriptor. Left out with the licence: the
    /// product check, the SaaS enterprise check, the concurrence check and the load balance.
    /// </summary>
    public static class TestSession
    {
        public const string AdminUser = "admin";
        public const string AdminPassword = "admin";
        public static readonly Guid EnterpriseId = new Guid("e0000000-0000-0000-0000-000000000001");

        public static TokenInfo Token { get; private set; }

        /// <summary>Opens the seeded administrator's session.</summary>
        public static TokenInfo Open()
        {
            return Open(AdminUser, AdminPassword, EnterpriseId, Environment.MachineName, "Tests");
        }

        public static TokenInfo Open(string user, string password, Guid enterpriseId, string machine, string applicationName)
        {
            Guid productId = LicenseInfo.ExpertisShellProductId;
            TokenInfo token;
            // Login runs in ApplicationService's context: a ThreadContext with no session yet.
            using (EnterCall())
            {
                DataTable tableUser = AdminData.GetLoginData(user, AuthenticationMode.ExpertisAuthentication, enterpriseId);
                if (tableUser.Rows.Count == 0)
                    throw new SystemException("No existe el usuario " + user + " en la Base de Datos de Sistema.");

                DataRow row = tableUser.Rows[0];
                if ((bool)row["Locked"])
                    throw new SystemException("El usuario " + user + " está bloqueado.");
                if (!row.IsNull("ExpirationDate") && (DateTime)row["ExpirationDate"] < DateTime.Now)
                    throw new SystemException("El periodo de validez del usuario " + user + " ha finalizado.");
                if (AdminData.Encrypt(password).CompareTo(row["Pwd"].ToString()) != 0)
                {
                    AdminData.RegisterBadLogin((Guid)row["IDUsuario"]);
                    throw new SystemException("La contraseña introducida no es correcta.");
                }
                if ((int)row["LoginAttempts"] != 0)
                    AdminData.ClearBadLogins((Guid)row["IDUsuario"]);

                token = new TokenInfo
                {
                    Token = Guid.NewGuid(),
                    UserName = user,
                    Authentication = AuthenticationMode.ExpertisAuthentication,
                    Machine = machine,
                    LoginDate = DateTime.Now,
                    ApplicationName = applicationName,
                    ProductId = productId,
                };
                AdminData.CopyLoginData(token, row);
                AppConfig appCfg = AdminData.GetAppConfig();
                if (appCfg.Authentication == AuthenticationMode.ExpertisAuthentication &&
                    appCfg.PwdExpireDays > 0 && !row.IsNull("LastPwdChange"))
                {
                    token.MustChangePwd = DateTime.Today.Subtract((DateTime)row["LastPwdChange"]).Days >= appCfg.PwdExpireDays;
                }
                token.DictionaryVersion = appCfg.DictionaryVersion;
                token.SessionLifeTime = appCfg.SessionLifeTime;

                AdminData.AddToSessionCacheAndUpdate(token);

                AdminData.SetData(new AccessLog
                {
                    IDAccess = token.Token,
                    ProductId = productId,
                    UserName = user,
                    Machine = machine,
                    ApplicationName = applicationName,
                    LoginTime = DateTime.Now,
                    Status = (int)AccessStatus.Success,
                    SessionID = token.Token
                }, true);
                AdminData.CommitTx(true);
            }

            // The Shell's SetContext: every later call carries the session in the CallContext.
            CallContext.SetData(SessionInformation.SessionSlot, new SessionInformation(token.Token, CultureInfo.CurrentCulture.LCID));
            Token = token;
            return token;
        }

        /// <summary>
        /// The session descriptor the Shell asks for right after Login. With UserMenus,
        /// ApplicationService.GetSessionDescriptor reads the licence (its GetUserDatabases trims the
        /// user's databases to the licence's enterprise count), so that part is built here from the
        /// same calls it makes, with the user's databases as AdminData gives them (what a licence
        /// without that feature leaves); the rest comes from GetSessionDescriptor itself.
        /// </summary>
        public static SessionDescriptor GetDescriptor(SessionInfo sessionInfo)
        {
            // Through a local: Roslyn calls a method of a new object with "call", which Mono then
            // runs on the proxy itself, outside the context sink.
            ApplicationService service = new ApplicationService();
            SessionDescriptor rest = service.GetSessionDescriptor(sessionInfo & ~SessionInfo.UserMenus);
            if ((sessionInfo & SessionInfo.UserMenus) == 0)
                return rest;

            DataSet menus;
            DataTable dataBases;
            Hashtable entityProgram = new Hashtable();
            string assemblyFolder;
            Guid startupProgram = Guid.Empty;
            bool viewContextMenu = false;
            using (EnterCall())
            {
                TokenInfo token = AdminData.GetSessionInfo();
                // A token with a counter keeps only the licence's counter programs: not here.
                if (token.CounterId.HasValue)
                    throw new NotSupportedException("Los programas de un contador vienen de la licencia.");
                menus = AdminData.GetUserMenuPrograms(token.UserID);
                dataBases = AdminData.GetUserDataBases();
                foreach (DataRow row in ((DataTable)AdminData.Execute("GetEntityProgram", true)).Rows)
                    entityProgram.Add(row["Entidad"], row["IdPrograma"]);
                assemblyFolder = Global.ConvertPath(AdminData.GetAppConfig().AssemblyPath);
                DataTable user = AdminData.GetData("xUser", new GuidFilterItem("IDUsuario", token.UserID), "IDPrograma, VerMenuContextualGrid");
                if (user.Rows.Count > 0)
                {
                    if (!user.Rows[0].IsNull("IDPrograma"))
                        startupProgram = (Guid)user.Rows[0]["IDPrograma"];
                    viewContextMenu = (bool)user.Rows[0]["VerMenuContextualGrid"];
                }
            }

            return new SessionDescriptor(menus.Tables[0], menus.Tables[2], menus.Tables[1], dataBases, rest.Enums, null, rest.Business,
                                         rest.Security, entityProgram, rest.ConnectionInfo, assemblyFolder)
            {
                AllowChangePwd = rest.AllowChangePwd,
                InitialProgramID = startupProgram,
                LoginActionAssembly = rest.LoginActionAssembly,
                LoginActionClass = rest.LoginActionClass,
                ReportExecutionMode = rest.ReportExecutionMode,
                SecurityMode = rest.SecurityMode,
                SessionIdleTimeout = rest.SessionIdleTimeout,
                UseReportService = rest.UseReportService,
                ViewContextMenu = viewContextMenu,
                ViewSmallMenuIcon = rest.ViewSmallMenuIcon,
                UseFastData = rest.UseFastData,
                FastDataPort = rest.FastDataPort
            };
        }

        /// <summary>
        /// The ThreadContext a call into a business object runs in (088 CtxSink), for calling the DAL
        /// (AdminData) directly: with the CallContext's session, if any. Dispose it before calling a
        /// business object.
        /// </summary>
        public static ThreadContext EnterCall()
        {
            return ThreadContext.Create(CallContext.GetData(SessionInformation.SessionSlot) as SessionInformation, false);
        }

        /// <summary>Closes the session (ApplicationService.Logout) and empties the CallContext.</summary>
        public static void Close()
        {
            if (Token == null)
                return;
            ApplicationService service = new ApplicationService();
            service.Logout();
            CallContext.FreeNamedDataSlot(SessionInformation.SessionSlot);
            Token = null;
        }
    }
}

/*
 * Serves client sessions from the application server: it logs users and jobs in and out, builds
 * the session and program descriptors a client needs after login, and serves the dictionary,
 * layouts, advanced-search metadata, reports and server files, installs and checks the license and
 * tracks running processes. Most members delegate to AdminData, DataEngine and LicenseManager and
 * shape the result into DataTables or descriptor objects. A login runs ValidateLicenseStatus,
 * CheckLicensedProduct, GetAndValidateTokenInfo and ValidateConcurrence in that order, then caches
 * the token, copies it to every load-balance peer reached through RemotingServices at
 * "{Machine}/ApplicationService", and writes an access-log row. Shared static state is the
 * session-collection timer, the running-process dictionary and the crypto service.
 * HostActivationCall must run once per host to start the per-minute session collector and alert
 * timers.
 */
#pragma warning disable 1591

using System;
using System.Collections;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Threading;
using Cyrinex.Expertis.Engine.DAL;
using System.Data;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Cyrinex.Expertis.Engine.DataObjects;
using CrystalDecisions.CrystalReports.Engine;
using CrystalDecisions.Shared;
using System.Reflection;
using System.Resources;
using Cyrinex.Expertis.Engine.LicenseContent;
using Cyrinex.Expertis.Engine.BE.License;
using System.Linq;
using System.Security.Cryptography;
using System.Text;
using Cyrinex.Expertis.Engine.BE.Alerts;
using System.Runtime.Remoting.Messaging;
using System.Runtime.Remoting;
using System.Net;
using System.Text.RegularExpressions;

namespace Cyrinex.Expertis.Engine.BE
{
    // The system table GlobalLayout, not the client-side Engine.GlobalLayout of the same name.
    using GlobalLayout = Cyrinex.Expertis.Engine.SystemDataObjects.GlobalLayout;

    /// <summary>
    /// Deriving from ContextBoundObject makes every instance context-bound, so callers, including
    /// the `new ApplicationService()` calls inside this class, reach its methods through a proxy
    /// and its context.
    /// </summary>
    [Transactional(UpdateSessionLastUse = false)]
    public class ApplicationService : ContextBoundObject
    {
        /// <summary>
        /// Milliseconds each login or set-database propagation thread is joined for before the loop
        /// moves on to the next peer; a thread still running after 5000 ms is not stopped and
        /// finishes on its own.
        /// </summary>
        private const int _Timeout = 5000;
        /// <summary>
        /// Backing field of CryptoService, created on first access and then reused for the life of
        /// the AppDomain.
        /// </summary>
        private static ICryptoService _cryptoService;
        #region CustomerReport
        public void DropReportHorizontalFilterView(string viewName)
        {
            AdminData.DropReportHorizontalFilterView(viewName);
        }

        /// <summary>
        /// Returns null when the entity has no profile filter. For a horizontal filter it also
        /// creates a database view named viewName and stores the name in ReportViewName; that view
        /// stays in place until DropReportHorizontalFilterView is called, which GetReport does
        /// after serializing the report.
        /// </summary>
        public ProfileFilterReport GetProfileFilterReport(string entity, string viewName)
        {
            ProfileFilterReport reportProfileFilter = null;

            ProfileFilter profileFilter = DataEngine.GetProfileFilter(entity);

            if (profileFilter != null)
            {
                reportProfileFilter = new ProfileFilterReport(profileFilter);

                if (profileFilter.FilterType == ProfileType.Horizontal)
                {
                    reportProfileFilter.ReportViewName = AdminData.CreateReportHorizontalFilterView(viewName, profileFilter);
                }
            }

            return reportProfileFilter;
        }
        #endregion
        #region Profile Filter
        public ProfileFilter GetProfileFilter(string entity)
        {
            return DataEngine.GetProfileFilter(entity);
        }
        #endregion

        #region AsynchronousJob

        /// <summary>
        /// Always returns true, as long as AdminData.AsynchronousJobForze does not throw.
        /// </summary>
        public bool AsynchronousJobForze(Guid jobID)
        {
            AdminData.AsynchronousJobForze(jobID);
            return true;
        }
        public bool AsynchronousJobRequest(JobRequest job)
        {
            return AdminData.AddAsynchronousJob(job);
        }

        /// <summary>
        /// Builds a DataSet with three tables named xJob, xJobHistory and xJobSchedule. An empty
        /// userId is passed to GetJobsInfo as DBNull. When jobId is null and at least one job is
        /// found, the first job row's IDJob picks the history and schedule; for example, jobs J1
        /// and J2 with jobId null load J1's history. When no job is found, history and schedule are
        /// queried with DBNull.
        /// </summary>
        public DataSet GetJobInfo(string jobId = null, string userId = null)
        {
            DataSet result = new DataSet();
            DataTable jobHistory;
            DataTable jobSchedule;
            DataTable jobs;

            if (Global.IsEmptyValue(userId))
            {
                jobs = (DataTable)AdminData.Execute("GetJobsInfo", true, DBNull.Value);
            }
            else
            {
                jobs = (DataTable)AdminData.Execute("GetJobsInfo", true, userId);
            }

            // The table names are set before adding, so clients can read each table by name
            // whatever the procedures return.
            jobs.TableName = "xJob";
            result.Tables.Add(jobs);

            if (jobs.Rows.Count > 0)
            {
                if (jobId == null)
                    jobId = ((Guid)jobs.Rows[0]["IDJob"]).ToString();

                jobHistory = (DataTable)AdminData.Execute("GetJobHistory", true, jobId);
                jobSchedule = (DataTable)AdminData.Execute("GetJobSchedule", true, jobId);
            }
            else
            {
                jobHistory = (DataTable)AdminData.Execute("GetJobHistory", true, DBNull.Value);
                jobSchedule = (DataTable)AdminData.Execute("GetJobSchedule", true, DBNull.Value);
            }
            jobHistory.TableName = "xJobHistory";
            result.Tables.Add(jobHistory);
            jobSchedule.TableName = "xJobSchedule";
            result.Tables.Add(jobSchedule);

            return result;
        }

        /// <summary>
        /// Only a session whose token carries IdJob gets the message; JobLogin sets IdJob, and when
        /// the current session has none, nothing is written.
        /// </summary>
        public void UpdateHistoryMessage(string message)
        {
            var sessionInfo = AdminData.GetSessionInfo();
            string jobId = sessionInfo.IdJob;
            if (jobId != null)
                AdminData.Execute("SetCurrentHistoryMessage ", true, Global.Quoted(jobId), message);
        }

        #endregion AsynchronousJob

        #region Login

        /// <summary>
        /// Gathers, for the current user and language, the program's reports, the report folder,
        /// its global grid layouts, its actions stamped with assembly write times, and its named
        /// manager layouts into one descriptor.
        /// </summary>
        public ProgramDescriptor GetProgramDescriptor(Guid programID, ProgramProperties properties)
        {
            TokenInfo sessionInfo = GetSessionInfo();
            DataTable userReports = GetUserReports(sessionInfo.UserID, programID, sessionInfo.LanguageId);

            return new ProgramDescriptor(userReports, GetReportPath(), GetGlobalLayouts(programID), GetProgramActions(programID, properties.AsociateAction), GetManagerLayouts(programID)) { ProgramID = programID };
        }
        private DataTable GetUserReports(Guid userID, Guid programID, Guid languajeID)
        {
            return AdminData.Execute("GetUserReport ", true, userID, programID, languajeID) as DataTable;
        }

        /// <summary>
        /// Actions are filtered by user, language and the associateTo value passed as an int, then
        /// SetAssemblyInfo adds a LastWriteTimeUtc column to them.
        /// </summary>
        private DataTable GetProgramActions(Guid programID, AssociateActionTo associateTo)
        {
            TokenInfo sessionInfo = GetSessionInfo();
            DataTable progActs = AdminData.Execute("GetProgramAction ", true, programID, sessionInfo.UserID, sessionInfo.LanguageId, (int)associateTo) as DataTable;

            SetAssemblyInfo(progActs);

            return progActs;
        }

        /// <summary>
        /// sessionInfo is a set of flags, and each flag that is present loads one section; sections
        /// whose flag is absent stay null or empty. Any nonzero value reads the current token,
        /// which the UserMenus and Security sections need for the user id. Machine settings then
        /// override the app configuration: SessionIdleTimeout only when above 0, UseReportService
        /// and ReportExecutionMode only when not Default. UseFastData is true only when both the
        /// configuration and the machine row allow it; for example, config true and machine false
        /// give false.
        /// </summary>
        public SessionDescriptor GetSessionDescriptor(SessionInfo sessionInfo)
        {
            TokenInfo token = null;
            // With no flags requested the token stays null, so the machine-settings block below is
            // skipped too.
            if (sessionInfo != 0)
            {
                token = AdminData.GetSessionInfo();
            }

            DataTable menuPrograms = null;
            DataTable userPrograms = null;
            DataTable favoritePrograms = null;
            DataTable dataBases = null;
            DataTable enums = null;
            Business[] businessVersion = null;
            Hashtable entityProgram = new Hashtable();
            string assemblyFolder = null;
            Hashtable entitySecurity = new Hashtable();
            Guid startupProgram = Guid.Empty;
            bool viewContextMenu = false;
            ConnectionInfo connectionInfo = null;
            AppConfig appCfg = AdminData.GetAppConfig();
            int sessionIdleTimeout = appCfg.SessionIdleTimeout;
            UseReportServiceValue useReportService = appCfg.UseReportService;
            ReportExecutionMode reportMode = appCfg.ReportExecutionMode;
            bool useFastData = true;

            if (((int)sessionInfo & (int)SessionInfo.UserMenus) != 0)
            {
                DataSet dataSet = AdminData.GetUserMenuPrograms(token.UserID);
                menuPrograms = dataSet.Tables[0];
                userPrograms = dataSet.Tables[1];
                // A token bound to a license counter sees only the programs that counter lists,
                // through GetCounterPrograms; menus and favorites come from the same DataSet
                // unchanged.
                if (token.CounterId.HasValue)
                {
                    userPrograms = GetCounterPrograms(token.CounterId.Value, userPrograms);
                }
                favoritePrograms = dataSet.Tables[2];
                dataBases = GetUserDatabases();

                entityProgram = this.GetEntityProgram();
                assemblyFolder = GetAssemblyFolder();
                GetUserSettings(ref startupProgram, ref viewContextMenu);
            }

            if (token != null)
            {
                // Only the first machine-settings row is read; with no row, the app configuration
                // values stand.
                DataTable machineSettings = AdminData.GetMachineSettings(token.Enterprise.EnterpriseID, token.Machine);

                if (machineSettings.Rows.Count > 0)
                {
                    DataRow row = machineSettings.Rows[0];
                    // Example: config SessionIdleTimeout 30 with machine value 0 keeps 30; a
                    // machine value of 15 gives 15.
                    if ((int)row["SessionIdleTimeout"] > 0)
                    {
                        sessionIdleTimeout = (int)row["SessionIdleTimeout"];
                    }
                    if ((UseReportServiceValue)row["UseReportService"] != UseReportServiceValue.Default)
                    {
                        useReportService = (UseReportServiceValue)row["UseReportService"];
                    }
                    if ((ReportExecutionMode)row["ReportExecutionMode"] != ReportExecutionMode.Default)
                    {
                        reportMode = (ReportExecutionMode)row["ReportExecutionMode"];
                    }

                    // This machine value is only stored here; it is ANDed with appCfg.UseFastData
                    // when the descriptor is built.
                    useFastData = (bool)row["UseFastData"];
                }
            }

            if (((int)sessionInfo & (int)SessionInfo.Enums) != 0)
            {
                enums = GetEnums();
            }

            if (((int)sessionInfo & (int)SessionInfo.BusinessVersions) != 0)
            {
                businessVersion = this.GetBusinessVersion();
            }

            if (((int)sessionInfo & (int)SessionInfo.Security) != 0)
            {
                entitySecurity = GetEntitySecurity(token.UserID);
            }

            if (((int)sessionInfo & (int)SessionInfo.ConnectionInfo) != 0)
            {
                connectionInfo = GetConnectionInfo();
            }

            return new SessionDescriptor(menuPrograms, favoritePrograms, userPrograms, dataBases, enums, null, businessVersion, entitySecurity, entityProgram, connectionInfo, assemblyFolder)
                                        {
                                            AllowChangePwd = appCfg.AllowChangePwd, 
                                            InitialProgramID = startupProgram, 
                                            LoginActionAssembly = appCfg.LoginActionAssembly, 
                                            LoginActionClass = appCfg.LoginActionClass, 
                                            ReportExecutionMode = reportMode, 
                                            SecurityMode = appCfg.SecurityMode, 
                                            SessionIdleTimeout = sessionIdleTimeout, 
                                            UseReportService = useReportService, 
                                            ViewContextMenu = viewContextMenu, 
                                            ViewSmallMenuIcon = appCfg.ViewSmallMenuIcon, 
                                            UseFastData=appCfg.UseFastData && useFastData, 
                                            FastDataPort=appCfg.FastDataPort
                                        };
        }

        /// <summary>
        /// Without the EntreprisesAllowedNumber license feature every user database is returned.
        /// With it, only the first Value databases of the system list are allowed, and other rows
        /// are removed from the user's table. Example: Value 2, system list A, B, C, user databases
        /// A and C gives A only. Which databases count as first follows the order GetListOf
        /// returns.
        /// </summary>
        private static DataTable GetUserDatabases()
        {
            DataTable userDatabases = AdminData.GetUserDataBases();
            Feature entFeature = LicenseManager.License.Features.FirstOrDefault(
                f => f.FeatureID == LicenseFeatures.EntreprisesAllowedNumber);

            if (entFeature != null)
            {
                Guid[] allowedDBGuids = AdminData.GetListOf<DataBase>(true).Take((int)entFeature.Value).Select(db => db.IDBasedatos).ToArray();
                // Select() returns an array copy of the rows, so removing rows from the table
                // inside the loop does not disturb the enumeration.
                foreach (DataRow userDb in userDatabases.Select())
                {
                    if (allowedDBGuids.Contains((Guid)userDb["IDBaseDatos"]))
                        continue;
                    userDatabases.Rows.Remove(userDb);
                }
            }
            return userDatabases;
        }

        /// <summary>
        /// Clone copies only the schema, so the result starts empty and receives, in the counter's
        /// order, each program whose Class the counter lists. Classes the user lacks are skipped.
        /// An unknown counter, or one with no Programs, yields an empty table, so such a user sees
        /// no programs.
        /// </summary>
        private static DataTable GetCounterPrograms(Guid counterId, DataTable dtUserPrograms)
        {
            DataTable dtCounterPrograms = dtUserPrograms.Clone();
            // Sorting the view on Class is what lets Find look rows up by class name.
            DataView dvUserPrograms = new DataView(dtUserPrograms, null, "Class", DataViewRowState.CurrentRows);
            Counter counterInfo = LicenseManager.License.Counters.FirstOrDefault(c => c.CounterID == counterId);
            if (counterInfo != null && counterInfo.Programs != null)
            {
                foreach (string className in counterInfo.Programs)
                {
                    int foundIndex = dvUserPrograms.Find(className);
                    if (foundIndex >= 0)
                    {
                        dtCounterPrograms.Rows.Add(dvUserPrograms[foundIndex].Row.ItemArray);
                    }
                }
            }
            return dtCounterPrograms;
        }

        /// <summary>
        /// Resolves resourceName relative to this type's namespace in the executing assembly and
        /// returns the string for key.
        /// </summary>
        private string GetStringFromResource(string resourceName, string key)
        {

            string resourceFullName = GetType().Namespace + "." + resourceName;
            Assembly assem = Assembly.GetExecutingAssembly();
            ResourceManager resManager = new ResourceManager(resourceFullName, assem);

            return resManager.GetString(key);
        }

        private string GetAssemblyFolder()
        {
            return Global.ConvertPath(AdminData.GetAppConfig().AssemblyPath);
        }

        /// <summary>
        /// Maps each Entidad to its IdPrograma. Hashtable.Add throws ArgumentException if the
        /// procedure returns the same Entidad twice.
        /// </summary>
        private Hashtable GetEntityProgram()
        {
            Hashtable entityProgram = new Hashtable();
            DataTable dtEntityProgram = (DataTable)AdminData.Execute("GetEntityProgram", true);

            foreach (DataRow row in dtEntityProgram.Rows)
            {
                entityProgram.Add(row["Entidad"], row["IdPrograma"]);
            }

            return entityProgram;
        }

        /// <summary>
        /// Keys are compared without regard to case, so "Cliente" and "CLIENTE" share one entry.
        /// Entity restrictions from several rows are ORed together. Field rows are then merged per
        /// column name; a field row for an entity with no restriction row gets a new
        /// EntitySecurity.
        /// </summary>
        private Hashtable GetEntitySecurity(Guid userId)
        {
            Hashtable entitySecurity = new Hashtable(StringComparer.CurrentCultureIgnoreCase);
            DataTable data = (DataTable)AdminData.Execute("GetEntitySecurity", true, userId);
            foreach (DataRow row in data.Rows)
            {
                string entityName = (string)row["Entidad"];
                if (entitySecurity.Contains(entityName))
                {
                    EntitySecurity security = (EntitySecurity)entitySecurity[entityName];
                    security.Restriction |= (EntityRestriction)row["Restriccion"];
                }
                else
                {
                    entitySecurity.Add(entityName, new EntitySecurity((EntityRestriction)row["Restriccion"]));
                }
            }

            data = (DataTable)AdminData.Execute("GetFieldSecurity", true, userId);
            foreach (DataRow row in data.Rows)
            {
                string entityName = (string)row["Entidad"];
                EntitySecurity security = (EntitySecurity)entitySecurity[entityName];
                if (security == null)
                {
                    security = new EntitySecurity();
                    entitySecurity[entityName] = security;
                }
                string columnName = (string)row["DescCampo"];
                FieldRestriction fieldRestriction = (FieldRestriction)row["IDSeguridad"];
                // si el campo ya está agregado a la hash, debe sumar
                if (security.FieldSecurity.ContainsKey(columnName))
                {
                    fieldRestriction |= (FieldRestriction)security.FieldSecurity[columnName];
                }
                // When the combined value contains DenyRead, only DenyRead is stored and the other
                // bits are dropped; otherwise the whole combined value is stored. Example: a field
                // with DenyRead from one row and another bit from a second row ends up as DenyRead
                // alone.
                FieldRestriction fieldSecurity = fieldRestriction & FieldRestriction.DenyRead;
                if (fieldSecurity == FieldRestriction.None)
                {
                    fieldSecurity = fieldRestriction;
                }
                security.FieldSecurity[columnName] = fieldSecurity;
            }

            return entitySecurity;
        }

        public DataTable GetEnums()
        {
            return AdminData.GetEnums();
        }

        /// <summary>
        /// Adds the program to the current session user's favorites; RemoveFromFavorite below
        /// undoes it with the same two arguments.
        /// </summary>
        public void AddToFavorite(Guid programID)
        {
            AdminData.ExecuteNonQuery("AddProgramToFavorite", true, programID, AdminData.GetSessionInfo().UserID);
        }

        public void RemoveFromFavorite(Guid programID)
        {
            AdminData.ExecuteNonQuery("DeleteProgramFromFavorite", true, programID, AdminData.GetSessionInfo().UserID);
        }

        /// <summary>
        /// Reads the current user's xUser row. A null IDPrograma leaves the caller's programID
        /// unchanged (Guid.Empty in GetSessionDescriptor), and with no row both values keep what
        /// the caller passed.
        /// </summary>
        private void GetUserSettings(ref Guid programID, ref bool viewContextMenu)
        {
            DataTable dtUser = AdminData.GetData("xUser", new GuidFilterItem("IDUsuario", AdminData.GetSessionInfo().UserID), "IDPrograma, VerMenuContextualGrid");
            if (dtUser.Rows.Count > 0)
            {
                if (!dtUser.Rows[0].IsNull("IDPrograma"))
                    programID = (Guid)dtUser.Rows[0]["IDPrograma"];
                viewContextMenu = (bool)dtUser.Rows[0]["VerMenuContextualGrid"];
            }
        }

        #endregion Login

        #region Diccionario

        /// <summary>
        /// Returns one entry per dictionary row, in row order. Only Domain may be null; Text and
        /// Traduccion are cast straight to string.
        /// </summary>
        public TranslationEntry[] GetDictionary(Guid languageId)
        {
            DataTable dtTranslations = (DataTable)AdminData.Execute("GetDictionary ", true, languageId);

            var translations = new TranslationEntry[dtTranslations.Rows.Count];
            for (int i = 0; i < translations.Length; i++)
            {
                DataRow row = dtTranslations.Rows[i];
                translations[i] = new TranslationEntry
                                   {
                                       Domain = row.IsNull("Domain")
                                       ? null
                                       : (string)row["Domain"],
                                       DesignText = (string)row["Text"],
                                       Translation = (string)row["Traduccion"]
                                   };
            }

            return translations;
        }
        /// <summary>
        /// Uses the language of the current session token.
        /// </summary>
        public TranslationEntry[] GetDictionary()
        {
            return GetDictionary(GetSessionInfo().LanguageId);
        }
        #endregion Diccionario

        #region Layouts

        /// <summary>
        /// Saves a layout keyed by program and grid: the first match is updated, otherwise a new
        /// row with a new IdLayout is created. Only the Layout text changes on an existing row.
        /// </summary>
        public void SaveGlobalLayout(Guid programId, string gridName, string layout)
        {
            List<GlobalLayout> globalLayouts = AdminData.GetListOf<GlobalLayout>(new Filter(FilterUnionOperator.And) { new GuidFilterItem("Programa", programId), new StringFilterItem("Grid", gridName) });
            GlobalLayout globalLayout = null;

            if (globalLayouts.Count == 0)
            {
                globalLayout = new GlobalLayout
                                {
                                    IdLayout = Guid.NewGuid(),
                                    Programa = programId,
                                    Grid = gridName
                                };
            }
            else
                globalLayout = globalLayouts[0];

            globalLayout.Layout = layout;
            AdminData.SetData(globalLayout);
        }

        /// <summary>
        /// Returns every global layout of the program, across all its grids.
        /// </summary>
        private GlobalLayout[] GetGlobalLayouts(Guid program)
        {
            List<GlobalLayout> gLayouts = AdminData.GetListOf<GlobalLayout>(new GuidFilterItem("Programa", program));
            return gLayouts.ToArray();

        }
        /// <summary>
        /// Each matching layout is marked deleted and saved on its own; with no match nothing is
        /// written.
        /// </summary>
        public void DeleteGlobalLayout(Guid program, string gridName)
        {
            Filter filter = new Filter();
            filter.Add(new GuidFilterItem("Programa", program));
            filter.Add(new StringFilterItem("Grid", gridName));
            List<GlobalLayout> gls = AdminData.GetListOf<GlobalLayout>(filter);
            foreach (GlobalLayout li in gls)
            {
                li.Delete();
                AdminData.SetData(li);
            }
        }

        /// <summary>
        /// Saves a layout keyed by program, grid and layout name, and returns the IDLayout of the
        /// row written, whether it existed before or was just created, so the caller can refer to
        /// it later.
        /// </summary>
        public Guid SaveManagerLayout(Guid programId, string gridName, string layout, string layoutName)
        {
            List<ManagerLayout>  managerLayouts = AdminData.GetListOf<ManagerLayout>(new Filter(FilterUnionOperator.And) { new GuidFilterItem("IDPrograma", programId), new StringFilterItem("Grid", gridName), new StringFilterItem("LayoutName", layoutName) });
            ManagerLayout managerLayout = null;

            if (managerLayouts.Count == 0)
            {
                managerLayout = new ManagerLayout
                                     {
                                         IDLayout = Guid.NewGuid(),
                                         IDPrograma = programId,
                                         Grid = gridName,
                                         LayoutName = layoutName
                                     };
            }
            else
                managerLayout = managerLayouts[0];

            managerLayout.Layout = layout;
            AdminData.SetData(managerLayout);

            return managerLayout.IDLayout;
        }

        /// <summary>
        /// Works on an object that carries only IDLayout, so that key alone decides which row is
        /// removed; CommitChanges runs before Delete, and SetData then writes the object.
        /// </summary>
        public void DeleteManagerLayout(Guid layoutId)
        {
            ManagerLayout managerLayout = new ManagerLayout { IDLayout = layoutId };

            managerLayout.CommitChanges();

            managerLayout.Delete();
            AdminData.SetData(managerLayout);
        }

        /// <summary>
        /// Returns the manager layouts of a program for the session language, unlike
        /// GetGlobalLayouts, which has no language argument.
        /// </summary>
        private DataTable GetManagerLayouts(Guid programID)
        {
            TokenInfo sessionInfo = GetSessionInfo();
            return AdminData.Execute("GetManagerLayout ", true, programID, sessionInfo.LanguageId) as DataTable;
        }

        /// <summary>
        /// GenerateError always throws, so a missing layout surfaces as an exception with the
        /// translated message and the final return is never reached.
        /// </summary>
        public string GetManagerLayout(Guid layoutId)
        {
            List<ManagerLayout> managerLayouts = AdminData.GetListOf<ManagerLayout>(new GuidFilterItem("IDLayout", layoutId));
            if (managerLayouts.Count > 0)
            {
                return managerLayouts[0].Layout;
            }
            ApplicationService.GenerateError("No existe el layout seleccionado en la base de datos.");
            return null;
        }
        #endregion Layouts

        #region Icons

        /// <summary>
        /// An empty IconsPath falls back to the relative folder Recursos\Imagenes before
        /// Global.ConvertPath is applied.
        /// </summary>
        private string GetIconsPath()
        {
            string pathIcons = AdminData.GetAppConfig().IconsPath;

            if (string.IsNullOrEmpty(pathIcons))
            {
                pathIcons = @"Recursos\Imagenes";
            }

            return Global.ConvertPath(pathIcons);
        }

        /// <summary>
        /// Returns the .ico files of the icons folder whose names appear in iconsList, compared
        /// exactly as Array.IndexOf does. Results follow the directory listing, not the request
        /// order, and requested names that are not found are left out without error.
        /// </summary>
        public ExpertisFile[] DownloadIcons(string[] iconsList)
        {
            List<ExpertisFile> result = new List<ExpertisFile>();
            DirectoryInfo di = new DirectoryInfo(GetIconsPath());
            FileInfo[] iconFiles = di.GetFiles("*.ico");

            foreach (FileInfo file in iconFiles)
            {
                if (Array.IndexOf(iconsList, file.Name) != -1)
                {
                    result.Add(GetIconInfo(file));
                }
            }

            return result.ToArray();
        }

        public ExpertisFile DownloadIcon(string iconName)
        {
            DirectoryInfo di = new DirectoryInfo(GetIconsPath());
            // iconName is used as a search pattern, so wildcards in it match several files and the
            // first one is returned; no match returns null.
            FileInfo[] iconFiles = di.GetFiles(iconName);
            if (iconFiles.Length > 0)
                return GetIconInfo(iconFiles[0]);

            return null;
        }
        private ExpertisFile GetIconInfo(FileInfo iconFileInfo)
        {
            return new ExpertisFile
                       {
                           FileType = ExpertisFileType.Image,
                           Name = iconFileInfo.Name,
                           Content = Global.ReadBytesFromFile(iconFileInfo.FullName),
                           CreationTimeUtc = iconFileInfo.CreationTimeUtc,
                           LastWriteTimeUtc = iconFileInfo.LastWriteTimeUtc,
                       };
        }

        #endregion Icons

        #region Business Version

        /// <summary>
        /// For each business assembly registered in the system database whose file exists in the
        /// assembly folder, returns its name and last write time in UTC. An unset folder returns an
        /// empty array.
        /// </summary>
        public Business[] GetBusinessVersion()
        {
            List<Business> businessVersion = new List<Business>();
            string assemblyFolder = GetAssemblyFolder();
            if (!string.IsNullOrEmpty(assemblyFolder))
            {
                List<Cyrinex.Expertis.Engine.SystemDataObjects.Business> businessList = AdminData.GetListOf<Cyrinex.Expertis.Engine.SystemDataObjects.Business>(true);
                foreach (Cyrinex.Expertis.Engine.SystemDataObjects.Business business in businessList)
                {
                    string fileName = Path.Combine(assemblyFolder, business.Assembly);
                    if (File.Exists(fileName))
                    {
                        businessVersion.Add(new Business(business.Assembly, File.GetLastWriteTimeUtc(fileName)));
                    }
                }
            }

            return businessVersion.ToArray();
        }

        /// <summary>
        /// Adds a LastWriteTimeUtc column and fills it from the assembly folder. Path.GetFileName
        /// strips any directory in the Assembly value, so only the folder is searched. Rows whose
        /// file is missing keep DBNull, and with no folder configured the column is added but left
        /// empty.
        /// </summary>
        private DataTable SetAssemblyInfo(DataTable programs)
        {
            string assemblyFolder = GetAssemblyFolder();
            programs.Columns.Add("LastWriteTimeUtc", typeof(DateTime));
            if (!string.IsNullOrEmpty(assemblyFolder))
            {
                foreach (DataRow program in programs.Rows)
                {
                    string fileName = Path.Combine(assemblyFolder, Path.GetFileName(program["Assembly"].ToString()));
                    if (File.Exists(fileName) && assemblyFolder.Len() > 0)
                    {
                        program["LastWriteTimeUtc"] = File.GetLastWriteTimeUtc(fileName);
                    }
                }
            }

            return programs;
        }


        /// <summary>
        /// Returns null when the folder is unset, the file is missing, or the combined path
        /// resolves outside the folder; for example, "..\x.dll" is refused by IsInsideFolder even
        /// if that file exists.
        /// </summary>
        public ExpertisFile DownloadAssembly(string assemblyName)
        {
            string assemblyFolder = GetAssemblyFolder();
            if (!string.IsNullOrEmpty(assemblyFolder))
            {
                string assemblyNamePath = Path.Combine(assemblyFolder, assemblyName);
                var fileInfo = new FileInfo(assemblyNamePath);

                if (fileInfo.Exists && IsInsideFolder(assemblyNamePath, assemblyFolder))
                {
                    byte[] assemblyBytes = Global.ReadBytesFromFile(fileInfo.FullName);
                    var assemblyInfo = new ExpertisFile
                    {
                        Name = assemblyName,
                        Content = assemblyBytes,
                        FileType = ExpertisFileType.Assembly,
                        CreationTimeUtc = fileInfo.CreationTimeUtc,
                        LastWriteTimeUtc = fileInfo.LastWriteTimeUtc
                    };

                    return assemblyInfo;
                }
            }
            return null;
        }

        private void LogAccess(Guid productId, string userName, string machine, string appName, AccessStatus status, Guid? sessionID)
        {
            // Using the session id as IDAccess is what lets UpdateLogAccess find this row at
            // logout; failed logins pass null, get a random id and store no SessionID.
            AccessLog access = new AccessLog
                                    {
                                        IDAccess = sessionID ?? Guid.NewGuid(),
                                        ProductId = productId,
                                        UserName = userName,
                                        Machine = machine,
                                        ApplicationName = appName,
                                        LoginTime = DateTime.Now,
                                        Status = (int)status,
                                        SessionID = sessionID
                                    };

            // xAccessLog is a system table and a login call has no session (so no data connection) yet.
            AdminData.SetData(access, true);
        }

        /// <summary>
        /// Stamps LogoutTime on the access row whose IDAccess equals the session token; a session
        /// with no such row leaves the log unchanged.
        /// </summary>
        private void UpdateLogAccess(Guid sessionID)
        {
            var logaccess = AdminData.GetListOf<AccessLog>(new GuidFilterItem("IDAccess", sessionID)).FirstOrDefault();
            if (logaccess != null)
            {
                logaccess.LogoutTime = DateTime.Now;
                AdminData.SetData(logaccess);
            }
        }

        #endregion Business Version

        #region Auantenticación

        /// <summary>
        /// The public login always registers the session, so license status and concurrency limits
        /// are enforced.
        /// </summary>
        public TokenInfo Login(AuthenticationInfo authentication, string machine, Guid productId, string applicationName)
        {
            return Login(authentication, machine, productId, applicationName, true);
        }

        /// <summary>
        /// A failed license check throws only when registerSession is true, so LoginWithoutSession
        /// still authenticates under an invalid license. Credentials are checked before
        /// ValidateConcurrence, so a bad password never closes or counts sessions. A registered
        /// token is cached, then sent to each peer. The access row is written only after all this
        /// succeeds, keyed by the new token in both modes.
        /// </summary>
        private TokenInfo Login(AuthenticationInfo authentication, string machine, Guid productId, string applicationName, bool registerSession)
        {
            LicenseValidationResult result = this.ValidateLicenseStatus();
            if (registerSession && !result.IsSuccessful)
                throw new Exception(result.ErrorMessage);

            // An unlicensed product id is swapped for the shell product id before the token is
            // built, so sessions and limits are counted against the shell product.
            productId = CheckLicensedProduct(productId);

            TokenInfo token = GetAndValidateTokenInfo(authentication, productId, machine, applicationName);
            if (registerSession)
            {
                ValidateConcurrence(token);
                AdminData.AddToSessionCacheAndUpdate(token);

                SessionLoginLoadBalanceCaller(token);
            }

            LogAccess(productId, authentication.UserName, machine, applicationName, AccessStatus.Success, token.Token);

            return token;
        }

        /// <summary>
        /// Returns LicenseInfo's shell product id for any product not in the license's
        /// AditionalProducts, and the given id otherwise.
        /// </summary>
        private Guid CheckLicensedProduct(Guid productId)
        {
            if (LicenseManager.License.AditionalProducts.Count(p => p.ProductID.Equals(productId)) == 0)
                return LicenseInfo.ExpertisShellProductId;
            return productId;
        }

        /// <summary>
        /// Job login: it runs no license, concurrency or access-log step, and only copies the new
        /// session to peers after JobLogin has cached it locally.
        /// </summary>
        public Guid Login(Guid jobID, string machine)
        {
            TokenInfo sessionInfo = this.JobLogin(jobID, machine);

            SessionLoginLoadBalanceCaller(sessionInfo);

            return sessionInfo.Token;
        }

        /// <summary>
        /// Checks run in a fixed order: SaaS enterprise status, user exists, not locked, not
        /// expired, then password for the application's own authentication mode. Each failure
        /// writes an access row with its own status and then throws. Other authentication modes
        /// skip the password comparison. The returned token is not yet cached; the caller does
        /// that.
        /// </summary>
        private TokenInfo GetAndValidateTokenInfo(AuthenticationInfo authentication, Guid productId, string machine, string applicationName)
        {
            // Si está en el servidor SAAS debe comprobar si se puede conectar la empresa
            #region Chequeo de Licencia
            if (LicenseManager.License.ForSaasServer)
            {
                CheckSaasEntrepriseStatus(authentication, productId, machine, applicationName);
            }
            #endregion

            DataTable tableUser = AdminData.GetLoginData(authentication.UserName, authentication.Authentication, authentication.EnterpriseID);
            if (tableUser.Rows.Count > 0)
            {
                DataRow row = tableUser.Rows[0];
                if ((bool)row["Locked"])
                {
                    LogAccess(productId, authentication.UserName, machine, applicationName, AccessStatus.LockedUser, null);
                    throw new SystemException("El usuario " + authentication.UserName + " está bloqueado.");
                }

                if (!row.IsNull("ExpirationDate") && (DateTime)row["ExpirationDate"] < DateTime.Now)
                {
                    LogAccess(productId, authentication.UserName, machine, applicationName, AccessStatus.ExpiredUser, null);
                    throw new SystemException("El periodo de validez del usuario " + authentication.UserName + " ha finalizado. Contacte con nuestro servicio técnico si necesita más información.");
                }

                if (authentication.Authentication == AuthenticationMode.ExpertisAuthentication)
                {
                    string sPwd;
                    // The typed password goes through AdminData.Encrypt and the result is compared
                    // as a string with the stored Pwd column, so stored passwords must be in that
                    // same encrypted form.
                    sPwd = AdminData.Encrypt(authentication.Pwd);

                    if (sPwd.CompareTo(row["Pwd"].ToString()) != 0)
                    {
                        // A wrong password records a failed attempt for the user before throwing;
                        // a correct one below clears the counter, but only when it is nonzero,
                        // which saves a write on most logins.
                        AdminData.RegisterBadLogin((Guid)row["IDUsuario"]);
                        LogAccess(productId, authentication.UserName, machine, applicationName, AccessStatus.BadPassword, null);
                        throw new SystemException("La contraseña introducida no es correcta.");
                    }

                    if ((int)row["LoginAttempts"] != 0)
                    {
                        AdminData.ClearBadLogins((Guid)row["IDUsuario"]);
                    }
                }

                TokenInfo token = new TokenInfo
                                   {
                                       Token = Guid.NewGuid(),
                                       UserName = authentication.UserName,
                                       Authentication = authentication.Authentication,
                                       Machine = machine,
                                       LoginDate = DateTime.Now,
                                       ApplicationName = applicationName,
                                       ProductId = productId,
                                   };

                AdminData.CopyLoginData(token, row);
                AppConfig appCfg = AdminData.GetAppConfig();

                // Password expiry is computed only under the application's own authentication
                // mode, with a positive PwdExpireDays and a known LastPwdChange date.
                if (appCfg.Authentication == AuthenticationMode.ExpertisAuthentication &
                    appCfg.PwdExpireDays > 0 && !row.IsNull("LastPwdChange"))
                {
                    // Whole days since the last change are compared with the limit. Example:
                    // PwdExpireDays 90 and a change 90 days ago gives MustChangePwd true; after 89
                    // days it is false.
                    token.MustChangePwd = DateTime.Today.Subtract((DateTime)row["LastPwdChange"]).Days >= appCfg.PwdExpireDays;
                }

                token.DictionaryVersion = appCfg.DictionaryVersion;
                token.SessionLifeTime = appCfg.SessionLifeTime;

                return token;
            }
            else
            {
                LogAccess(productId, authentication.UserName, machine, applicationName, AccessStatus.BadUser, null);
                throw new SystemException("No existe el usuario " + authentication.UserName + " en la Base de Datos de Sistema.");
            }
        }

        /// <summary>
        /// Authenticates and logs the access without checking the license, enforcing concurrency,
        /// caching the token or telling peers.
        /// </summary>
        public TokenInfo LoginWithoutSession(AuthenticationInfo authentication, Guid productId, string machine, string applicationName)
        {
            return this.Login(authentication, machine, productId, applicationName, false);
        }

        /// <summary>
        /// Checks in this order: unknown enterprise code, expiration reached, then, only when there
        /// is no contract date or it lies in the future, an ended trial or a contract not yet
        /// started. Example: no ContractDate and a TrialExpirationDate already past is refused; no
        /// ContractDate and no trial date passes. Every failure is logged as a failed access and
        /// thrown.
        /// </summary>
        private void CheckSaasEntrepriseStatus(AuthenticationInfo authentication, Guid productId, string machine, string applicationName)
        {
            DataTable entCtrol = AdminData.GetEnterpriseData(authentication.EnterpriseID);

            if (entCtrol.Rows.Count == 0)
            {
                LogAccess(productId, authentication.UserName, machine, applicationName, AccessStatus.BadEnterprise, null);
                throw new SystemException("El código de empresa es incorrecto. Contacte con nuestro servicio técnico si necesita más información.");
            }
            else
            {
                DataRow row = entCtrol.Rows[0];
                if (!row.IsNull("ExpirationDate") && ((DateTime)row["ExpirationDate"] <= DateTime.Now))
                {
                    LogAccess(productId, authentication.UserName, machine, applicationName, AccessStatus.ExpiredEnterprise, null);
                    throw new SystemException("La instalación se ha dado de baja. Contacte con nuestro servicio técnico si necesita más información.");
                }
                else if (row.IsNull("ContractDate") || (((DateTime)row["ContractDate"]) > DateTime.Now))
                {
                    if (!row.IsNull("TrialExpirationDate") && ((DateTime)row["TrialExpirationDate"] <= DateTime.Now))
                    {
                        LogAccess(productId, authentication.UserName, machine, applicationName, AccessStatus.ExpiredEnterprise, null);
                        throw new SystemException("Ha finalizado el periodo de prueba de la aplicación. Contacte con nuestro servicio técnico si necesita más información.");
                    }
                    else if (!row.IsNull("ContractDate") && ((DateTime)row["ContractDate"]) > DateTime.Now)
                    {
                        LogAccess(productId, authentication.UserName, machine, applicationName, AccessStatus.ExpiredEnterprise, null);
                        throw new SystemException("La aplicación aún no está disponible. Contacte con nuestro servicio tócnico si necesita más información.");
                    }
                }
            }
        }

        /// <summary>
        /// Builds a token from the job's login row, taking the user name and authentication mode
        /// from CUsuario and IDAutentication, and puts it in the local session cache; an empty or
        /// null result throws.
        /// </summary>
        private TokenInfo JobLogin(Guid jobID, string machine)
        {
            TokenInfo token = null;
            DataTable tableUser = AdminData.GetJobLoginData(jobID);

            if ((null != tableUser) && (tableUser.Rows.Count > 0))
            {
                token = new TokenInfo
                {
                    Token = Guid.NewGuid(),
                    IdJob = jobID.ToString(),
                    Machine = machine,
                    LoginDate = DateTime.Now,
                };
                AdminData.CopyLoginData(token, tableUser.Rows[0]);
                token.UserName = (string)tableUser.Rows[0]["CUsuario"];
                token.Authentication = (AuthenticationMode)tableUser.Rows[0]["IDAutentication"];

                AdminData.AddToSessionCache(token);
            }
            else
            {
                throw new SystemException("No se ha podido iniciar la sesión para el Job");
            }

            return token;
        }

        /// <summary>
        /// Reads the token of the current call from the "SessionInformation" call-context slot, and
        /// returns Guid.Empty when the call carries none.
        /// </summary>
        private Guid GetTokenId()
        {
            var sessionInfo = (SessionInformation)CallContext.GetData("SessionInformation");
            if (sessionInfo!=null)
                return sessionInfo.Token;
            else
                return Guid.Empty;
        }

        /// <summary>
        /// Order: the local session is closed first, peers are told on a background thread, and the
        /// access row is stamped last. RefreshSessionCache and ValidateConcurrence also end
        /// sessions through this method.
        /// </summary>
        public void Logout(Guid token)    //Cierra la sesión
        {
            AdminData.Logout(token);

            //Logout del resto de servidores del balanceador (Sessiones únicas en SaaS)
            SessionLogoutLoadBalanceCaller(token);

            UpdateLogAccess(token);
        }

        public void Logout() //Cierra la sesión para la sesión implícita
        {
            Logout(GetTokenId());
        }

        /// <summary>
        /// Stores the last-used programs, when given, before closing the implicit session.
        /// </summary>
        public void Logout(UserSpecialProgram[] lastUsedPrograms) //Cierra la sesión y actualiza el último programa por usuario
        {
            if (lastUsedPrograms != null)
            {
                AdminData.UpdateLastUsedPrograms(lastUsedPrograms);
            }

            Logout(GetTokenId());
        }


        public AuthenticationInfo GetAuthentication(string machine, Guid enterpriseID)
        {
            return AdminData.GetAuthentication(machine, enterpriseID);
        }

        /// <summary>
        /// The new database selection is copied to peers before returning, and the caller receives
        /// the result of Clone rather than the token object AdminData returned.
        /// </summary>
        public TokenInfo SetDataBase(Guid databaseGUID)
        {
            TokenInfo sessionInfo = AdminData.SetDataBase(databaseGUID);

            SessionSetDatabaseLoadBalanceCaller(sessionInfo);

            return sessionInfo.Clone();
        }

        public DataTable GetDataBases()
        {
            return AdminData.GetUserDataBases();
        }

        private static TokenInfo GetSessionInfo()
        {
            return AdminData.GetSessionInfo();
        }

        /// <summary>
        /// Called remotely by UpdateSessionLastUseFromLoadBalance on another server to read this
        /// server's session last-use times.
        /// </summary>
        public KeyValuePair<Guid, DateTime>[] SessionTimeoutsLoadBalance()
        {
            return AdminData.SessionCacheLastUsedTimes();
        }

        /// <summary>
        /// Peer endpoints below change only this server's session cache and do not forward to other
        /// servers, so a broadcast never loops back.
        /// </summary>
        public void SessionLogoutLoadBalance(Guid token)
        {
            AdminData.DeleteFromSessionCache(token);
        }

        public void SessionLoginLoadBalance(TokenInfo token)
        {
            AdminData.AddToSessionCache(token);
        }

        public void SessionSetDatabaseLoadBalance(TokenInfo token)
        {
            AdminData.UpdateSessionCache(token);
        }

        internal static List<LoadBalance> GetLoadBalanceExternalServers()
        {
            List<LoadBalance> loadbalanceServers = AdminData.GetListOf<LoadBalance>(true);

            string localhostname = Dns.GetHostName();
            IPAddress[] ipLocalHostIPs = Dns.GetHostAddresses(localhostname);

            //Se eliminan los servidores ApplicationService de LoadBalance que sean igual a la propia máquina.
            loadbalanceServers.RemoveAll(delegate(LoadBalance server)
            {
                string machine = server.Machine;
                Uri serverUri;
                if (Uri.TryCreate(machine, UriKind.Absolute, out serverUri))
                {
                    if (IsLocalAddress(serverUri.Host, ipLocalHostIPs))
                    {
                        return true;
                    }
                }
                else
                {
                    return true;
                }
                return false;
            });
            return loadbalanceServers;
        }

        /// <summary>
        /// True when any address of host is loopback or equals one of this machine's addresses;
        /// Dns.GetHostAddresses throws when the host cannot be resolved.
        /// </summary>
        private static bool IsLocalAddress(string host, IPAddress[] localHostIPs)
        {
            IPAddress[] hostIPs = Dns.GetHostAddresses(host);
            foreach (IPAddress hostIP in hostIPs)
            {
                if (IPAddress.IsLoopback(hostIP))
                {
                    return true;
                }
                foreach (IPAddress localMachineIP in localHostIPs)
                {
                    if (hostIP.Equals(localMachineIP))
                    {
                        return true;
                    }
                }
            }
            return false;
        }

        /// <summary>
        /// One background thread notifies every peer and is not joined, so Logout returns at once.
        /// The "SessionInformation" slot is freed before the thread starts, so the current call
        /// context no longer holds the session that is being closed.
        /// </summary>
        private void SessionLogoutLoadBalanceCaller(Guid token)
        {
            Thread loadBalanceCallerThread = new Thread(AsyncSessionLogoutLoadBalanceCaller);
            loadBalanceCallerThread.Name = "AsyncSessionLogoutLoadBalanceCaller";
            CallContext.FreeNamedDataSlot("SessionInformation");
            loadBalanceCallerThread.Start(token);
        }

        private void AsyncSessionLogoutLoadBalanceCaller(object tokenObj)
        {
            Guid token = (Guid)tokenObj;
            // Logout de todos los servers 

            List<LoadBalance> servers = GetLoadBalanceExternalServers();

            // Peers are called one after another; a failed or unreachable peer is skipped.
            if (servers != null)
            {
                foreach (LoadBalance anotherServer in servers)
                {
                    try
                    {
                        string remoteServerpath = String.Format("{0}/ApplicationService", anotherServer.Machine);
                        ApplicationService remoteApplicationService = (ApplicationService) RemotingServices.Connect(typeof(ApplicationService), remoteServerpath);
                        remoteApplicationService.SessionLogoutLoadBalance(token);
                    }
                    catch
                    { } //no debe detener la invocación al resto de balanceadores
                }
            }
        }

        /// <summary>
        /// Each peer gets its own thread, joined for up to _Timeout. Peers are still handled one
        /// after another, so with three unreachable peers a login can wait about 15 seconds; a
        /// thread that is still running is left to finish.
        /// </summary>
        private void SessionLoginLoadBalanceCaller(TokenInfo token)
        {
            List<LoadBalance> servers = GetLoadBalanceExternalServers();

            if (servers != null)
            {
                foreach (LoadBalance anotherServer in servers)
                {
                    try
                    {
                        string remoteServerpath = String.Format("{0}/ApplicationService", anotherServer.Machine);
                        AsyncLoadbalanceInfo asyncInfo = new AsyncLoadbalanceInfo();
                        asyncInfo.Url = remoteServerpath;
                        asyncInfo.Token = token;
                        Thread loadBalanceCallerThread = new Thread(AsyncSessionLoginLoadBalanceCaller);
                        loadBalanceCallerThread.Start((object)asyncInfo);
                        loadBalanceCallerThread.Join(_Timeout);
                    }
                    catch
                    { } //no debe detener la invocación al resto de balanceadores
                }
            }
        }

        /// <summary>
        /// Runs on its own thread; any remoting failure is swallowed here, because an exception on
        /// this thread would not reach the login's catch block.
        /// </summary>
        private void AsyncSessionLoginLoadBalanceCaller(object asyncInfoObj)
        {
            AsyncLoadbalanceInfo asyncInfo = asyncInfoObj as AsyncLoadbalanceInfo;
            try
            {
                ApplicationService remoteApplicationService = (ApplicationService)RemotingServices.Connect(typeof(ApplicationService), asyncInfo.Url);
                remoteApplicationService.SessionLoginLoadBalance(asyncInfo.Token);
            }
            catch
            { } //no debe detener la invocación al resto de balanceadores
        }

        /// <summary>
        /// Carries the peer URL and the token through the single object argument of Thread.Start.
        /// </summary>
        private class AsyncLoadbalanceInfo
        {
            public string Url;
            public TokenInfo Token;
        }

        /// <summary>
        /// Same pattern as the login propagation: one joined thread per peer, so a slow peer costs
        /// at most _Timeout before the next is tried.
        /// </summary>
        private void SessionSetDatabaseLoadBalanceCaller(TokenInfo token)
        {
            // SetDatabase de todos los servers
            List<LoadBalance> servers = GetLoadBalanceExternalServers();

            if (servers != null)
            {
                foreach (LoadBalance anotherServer in servers)
                {
                    try
                    {
                        string remoteServerpath = String.Format("{0}/ApplicationService", anotherServer.Machine);
                        AsyncLoadbalanceInfo asyncInfo = new AsyncLoadbalanceInfo();
                        asyncInfo.Url = remoteServerpath;
                        asyncInfo.Token = token;
                        Thread loadBalanceCallerThread = new Thread(AsyncSessionSetDatabaseLoadBalanceCaller);
                        loadBalanceCallerThread.Start((object)asyncInfo);
                        loadBalanceCallerThread.Join(_Timeout);
                    }
                    catch
                    { } //no debe detener la invocación al resto de balanceadores
                }
            }
        }

        private void AsyncSessionSetDatabaseLoadBalanceCaller(object asyncInfoObj)
        {
            AsyncLoadbalanceInfo asyncInfo = asyncInfoObj as AsyncLoadbalanceInfo;
            try
            {
                ApplicationService remoteApplicationService = (ApplicationService)RemotingServices.Connect(typeof(ApplicationService), asyncInfo.Url);
                remoteApplicationService.SessionSetDatabaseLoadBalance(asyncInfo.Token);
            }
            catch
            { } //no debe detener la invocación al resto de balanceadores
        }
        /// <summary>
        /// Pulls each peer's session last-use times and merges them into the local cache, so a
        /// session kept busy on another server is not treated as expired here.
        /// </summary>
        private void UpdateSessionLastUseFromLoadBalance()
        {
            List<LoadBalance> servers = GetLoadBalanceExternalServers();

            if (servers != null)
            {
                foreach (LoadBalance anotherServer in servers)
                {
                    try
                    {
                        string remoteServerpath = String.Format("{0}/ApplicationService", anotherServer.Machine);
                        ApplicationService remoteApplicationService = (ApplicationService)RemotingServices.Connect(typeof(ApplicationService), remoteServerpath);
                        AdminData.UpdateLastUsedTimesSessionCache(remoteApplicationService.SessionTimeoutsLoadBalance());
                    }
                    catch
                    { } //no debe detener la invocación al resto de balanceadores
                }
            }
        }

        #region Password

        /// <summary>
        /// The password must match PwdValidateExp when one is configured; otherwise GenerateError
        /// throws with the configured description. With no expression, any password is stored.
        /// </summary>
        public void SetUserPassword(Guid userID, string newPassword)
        {
            AppConfig appSettings = AdminData.GetAppConfig();

            if (!string.IsNullOrEmpty(appSettings.PwdValidateExp) && !Regex.IsMatch(newPassword, appSettings.PwdValidateExp))
            {
                ApplicationService.GenerateError(appSettings.PwdValidateDesc);
            }

            AdminData.SetUserPassword(userID, newPassword);
        }

        /// <summary>
        /// Returns the same encrypted form that GetAndValidateTokenInfo compares against the stored
        /// Pwd column.
        /// </summary>
        public string EncryptPassword(string password)
        {
            return AdminData.Encrypt(password);
        }
        #endregion Password

        public bool ValidateUser(string user, string password, Guid enterprise)
        {
            return AdminData.ValidateUser(user, password, enterprise);
        }

        #endregion Auantenticación

        #region Advanced Search

        /// <summary>
        /// In AdvancedSearh mode the entity's search SQL is run and its fields get primary keys,
        /// visible captions and order, relations, and the user's saved filter and result order. In
        /// the other mode a given or default sentence is run without primary keys, and fields
        /// matching dynamic-filter columns are marked as foreign keys. Fields missing from the
        /// query result are ignored in both modes.
        /// </summary>
        public AdvancedSearchInfo GetAdvancedSearchInfo(string entityName, AdvSearchBehaviourMode advSearchBehaviour = AdvSearchBehaviourMode.AdvancedSearh, string sentence = null)
        {
            AdvancedSearchInfo advSearchInfo;
            EntityInfo entityInfo = AdminData.GetEntityInfo(entityName);

            if (advSearchBehaviour == AdvSearchBehaviourMode.AdvancedSearh)
            {
                DataEngine engine = new DataEngine();
                DataTable dtData = engine.RetrieveData(entityInfo.AdvancedSearchSql, null, FilterItem.Empty, null, true);

                Cyrinex.Expertis.Engine.DAL.TableColumn[] pk = engine.GetPrimaryKeyColumns(entityName);
                string[] pkColumns = pk.Select(tc => tc.ColumnName).ToArray();

                advSearchInfo = new AdvancedSearchInfo(entityInfo.EntityID,
                                                       entityInfo.Name,
                                                       dtData,
                                                       pkColumns,
                                                       entityInfo.AdvSearchAutoRefresh);

                advSearchInfo.DescriptionField = entityInfo.DescriptionField;

                TokenInfo tokenInfo = AdminData.GetSessionInfo();
                DataTable dtEntityFields = (DataTable)AdminData.Execute("GetEntityVisibleFields", true, tokenInfo.UserID, entityInfo.EntityID, tokenInfo.LanguageId);

                // Only fields listed for the user become Visible and get an ID; unlisted result
                // columns keep their defaults.
                foreach (DataRow rowEntityField in dtEntityFields.Rows)
                {
                    if (advSearchInfo.ContainsKey((string)rowEntityField["DescCampo"]))
                    {
                        AdvancedSearchField advSrchField = advSearchInfo[(string)rowEntityField["DescCampo"]];

                        if (!rowEntityField.IsNull("Traduccion"))
                        {
                            advSrchField.FieldCaption = (string)rowEntityField["Traduccion"];
                        }
                        if (!rowEntityField.IsNull("Orden"))
                        {
                            advSrchField.Order = (int)rowEntityField["Orden"];
                        }
                        advSrchField.ID = (Guid)rowEntityField["IDCampo"];
                        advSrchField.Visible = true;
                    }
                }

                ConfigureEntityRelations(entityName, advSearchInfo);

                DataTable dtUserFilter = (DataTable)AdminData.Execute("GetUserCriteriaFields", true, tokenInfo.UserID, entityName, tokenInfo.LanguageId);
                int nroFilterOrder = 0;
                // Filter order counts only the saved fields found in the result. Example: saved
                // rows A, Missing, B give FilterOrder 1 for A and 2 for B.
                foreach (DataRow rowUserFilter in dtUserFilter.Rows)
                {
                    if (advSearchInfo.ContainsKey((string)rowUserFilter["DescCampo"]))
                    {
                        nroFilterOrder++;
                        advSearchInfo[(string)rowUserFilter["DescCampo"]].FilterOrder = nroFilterOrder;

                        if (rowUserFilter.IsNull("Operador"))
                            advSearchInfo[(string)rowUserFilter["DescCampo"]].FilterOperator = ASearchFilterOperator.None;
                        else
                            advSearchInfo[(string)rowUserFilter["DescCampo"]].FilterOperator = (ASearchFilterOperator)rowUserFilter["Operador"];
                    }
                }

                DataTable dtUserResult = (DataTable)AdminData.Execute("GetUserResultFields", true, tokenInfo.UserID, entityName, tokenInfo.LanguageId);
                // With no saved result fields, the visible primary-key fields become the result
                // columns in order, and their filter order continues after the saved filters.
                // Example: saved filters A and B plus visible key ID give ID ResultOrder 1 and
                // FilterOrder 3.
                if (dtUserResult.Rows.Count == 0)
                {
                    int nroResultOrder = 0;
                    foreach (AdvancedSearchField fld in advSearchInfo.Values)
                    {
                        if (fld.IsPk && fld.Visible)
                        {
                            nroResultOrder++;
                            nroFilterOrder++;
                            fld.ResultOrder = nroResultOrder;
                            fld.FilterOrder = nroFilterOrder;
                        }
                    }
                }
                else
                {
                    for (int j = 0; j < dtUserResult.Rows.Count; j++)
                    {
                        DataRow rowUserResult = dtUserResult.Rows[j];
                        if (advSearchInfo.ContainsKey((string)rowUserResult["DescCampo"]))
                        {
                            // Result order uses the row position, so a saved field that is missing
                            // leaves a gap. Example: rows X, Missing, Y give X 1 and Y 3.
                            advSearchInfo[(string)rowUserResult["DescCampo"]].ResultOrder = j + 1;
                        }
                    }
                }
            }
            else
            {
                // An empty sentence falls back to the entity's own search SQL.
                if (sentence.Len() == 0)
                    sentence = entityInfo.AdvancedSearchSql;

                DataEngine engine = new DataEngine();
                DataTable dtData = engine.RetrieveData(sentence, null, FilterItem.Empty, null, true);

                advSearchInfo = new AdvancedSearchInfo(entityInfo.EntityID,
                                                       entityInfo.Name,
                                                       dtData,
                                                       null,
                                                       false);

                ConfigureEntityRelations(entityName, advSearchInfo);

                DataTable dtDynamicFilter = (DataTable)AdminData.Execute("GetDynamicFilterFieldsInfo", true);
                // Sorting the view on DescCampo is what lets Find look a column name up.
                DataView dvDynamicFilter = new DataView(dtDynamicFilter, null, "DescCampo", DataViewRowState.CurrentRows);

                foreach (AdvancedSearchField searchField in advSearchInfo.Values)
                {
                    // Fields already marked by ConfigureEntityRelations keep that relation; the
                    // dynamic-filter match only fills fields still unmarked, and relates a column
                    // to the same column name in the listed entity.
                    if (!searchField.IsForeignPk)
                    {
                        int findIndex = dvDynamicFilter.Find(searchField.ColumnName);
                        if (findIndex >= 0)
                        {
                            searchField.IsForeignPk = true;
                            searchField.EntityRel = (string)dvDynamicFilter[findIndex]["Entidad"];
                            searchField.ColumnNameRel = searchField.ColumnName;
                        }
                    }
                }
            }
            return advSearchInfo;
        }

        /// <summary>
        /// Marks each result field that appears as CampoRel as a foreign key and records the
        /// related entity and the column it points to; relation rows for fields not in the result
        /// are skipped.
        /// </summary>
        private static void ConfigureEntityRelations(string entityName, AdvancedSearchInfo oAdvSrch)
        {
            //Configura los campos como FK
            DataTable dtRelationsInfo = AdminData.Execute("GetRelationsInfo", true, entityName) as DataTable;

            foreach (DataRow row in dtRelationsInfo.Rows)
            {
                if (oAdvSrch.ContainsKey((string)row["CampoRel"]))
                {
                    AdvancedSearchField advSrchField = oAdvSrch[(string)row["CampoRel"]];
                    advSrchField.IsForeignPk = true;
                    advSrchField.EntityRel = (string)row["EntidadRel"];
                    advSrchField.ColumnNameRel = (string)row["Campo"];
                }
            }
        }

        /// <summary>
        /// All saved settings for this entity and user are deleted first and then every field is
        /// written again, so the stored set always equals advSearchInfo, fields with zero orders
        /// included.
        /// </summary>
        public void UpdateAdvancedSearchInfo(AdvancedSearchInfo advSearchInfo)
        {
            Guid usuarioID = AdminData.GetSessionInfo().UserID;

            // Borra los campos configurados para el usuario en la busqueda avanzada
            AdminData.ExecuteNonQuery("DeleteAdvancedSearchInfo", true, advSearchInfo.EntityID, usuarioID);

            foreach (AdvancedSearchField fld in advSearchInfo.Values)
            {
                // A None operator is stored as DBNull, which GetAdvancedSearchInfo reads back as
                // None.
                object oOpede = fld.FilterOperator == ASearchFilterOperator.None ? DBNull.Value : (object)fld.FilterOperator;
                AdminData.ExecuteNonQuery("UpdateAdvancedSearchInfo", true, advSearchInfo.EntityID, usuarioID, fld.ID, fld.FilterOrder, oOpede, fld.ResultOrder);
            }
        }

        #endregion Advanced Search

        /// <summary>
        /// Lists each well-known remoting type registered in this AppDomain with its assembly, type
        /// name and object URI.
        /// </summary>
        public RemType[] GetPublishedTypes()
        {
            WellKnownServiceTypeEntry[] published = RemotingConfiguration.GetRegisteredWellKnownServiceTypes();
            RemType[] res = new RemType[published.Length];
            for (int i = 0; i <= published.Length - 1; i++)
            {
                WellKnownServiceTypeEntry wellKnownServiceTypeEntry = published[i];
                res[i] = new RemType(wellKnownServiceTypeEntry.AssemblyName, wellKnownServiceTypeEntry.TypeName, wellKnownServiceTypeEntry.ObjectUri);
            }

            return res;
        }

        #region HostActivationCall

        public void HostActivationCall()
        {
            InitSessionCollector();
            InitTimeAlertsService();
        }

        #endregion HostActivationCall

        /// <summary>
        /// The timer lives only in this local variable and its Elapsed handler; calling the method
        /// again starts a second timer and another alert service start.
        /// </summary>
        public void InitTimeAlertsService()
        {
            AlertService.StartService();

            System.Timers.Timer timer;
            const double alertsTimerIntervalMin = 1;
            TimeSpan alertsTimerInterval = TimeSpan.FromMinutes(alertsTimerIntervalMin); //Cada X minutos el timer dispara el evento.
            timer = new System.Timers.Timer(alertsTimerInterval.TotalMilliseconds);
            timer.Elapsed += TestAlerts;
            timer.Start();

            Global.WriteToEventLog(EventLogEntryType.Information, "El servicio de alertas se ha iniciado a las {0}", DateTime.Now.ToLongTimeString());
        }

        /// <summary>
        /// The timer is stopped during a run and restarted in finally, so runs never overlap and an
        /// exception is logged without ending later runs.
        /// </summary>
        private static void TestAlerts(object sender, System.Timers.ElapsedEventArgs e)
        {
            System.Timers.Timer timer = (System.Timers.Timer)sender;
            try
            {
                timer.Stop();
                AlertService.TestTimedAlerts();
            }
            catch (Exception exc)
            {
                Global.WriteToEventLog(exc, "El servicio de alertas ha fallado");
            }
            finally
            {
                timer.Start();
            }
        }

        /// <summary>
        /// One collector timer per AppDomain, shared by every instance, which is why
        /// InitSessionCollector replaces it rather than adding one.
        /// </summary>
        static System.Timers.Timer _sessionCollectionTimer = null;

        /// <summary>
        /// Disposing the previous timer first means calling this again, as ResetCache does, leaves
        /// exactly one collector running.
        /// </summary>
        internal void InitSessionCollector()
        {
            if (_sessionCollectionTimer != null)
            {
                _sessionCollectionTimer.Enabled = false;
                _sessionCollectionTimer.Dispose();
                _sessionCollectionTimer = null;
            }

            // Prepara la recolección de sesiones expirada cada 1 minuto.
            _sessionCollectionTimer = new System.Timers.Timer(60 * 1000);
            _sessionCollectionTimer.Elapsed += RefreshSessionCache;
            _sessionCollectionTimer.Start();
        }

        /// <summary>
        /// When sessions look expired, peers' last-use times are merged in and the list is read
        /// again, so only sessions idle on every server are logged out. Each Logout also tells
        /// peers and stamps the access log. Stopping the timer and restarting it in finally keeps
        /// runs from overlapping.
        /// </summary>
        private void RefreshSessionCache(object sender, System.Timers.ElapsedEventArgs e)
        {
            System.Timers.Timer timer = (System.Timers.Timer)sender;
            try
            {
                timer.Stop();
                Guid[] expiredIDs = AdminData.GetExpiredSessionTokens();
                if (expiredIDs.Length != 0)
                {
                    UpdateSessionLastUseFromLoadBalance();
                    expiredIDs = AdminData.GetExpiredSessionTokens();
                }

                if (expiredIDs.Length != 0)
                {
                    foreach (Guid sessionId in expiredIDs)
                    {
                        this.Logout(sessionId);
                    }
                    Global.WriteToEventLog(EventLogEntryType.Information, 
                        "Expertis.SessionCollector\r\n{0} sesiones eliminadas", expiredIDs.Length);
                }
            }
            catch (Exception exc)
            {
                Global.WriteToEventLog(exc, "Expertis.SessionCollector");
            }
            finally
            {
                timer.Start();
            }
        }

        /// <summary>
        /// Always throws an Exception carrying the translated text of message; it never returns
        /// normally.
        /// </summary>
        public static void GenerateError(string message)
        {
            // Through the service's proxy, so that a screen raising the error (no call context of its
            // own) reads the message's text as a business call does.
            string msg = new ApplicationService().GetMessageText(message);
            throw new Exception(msg);
        }

        /// <summary>
        /// The message is translated first and only then filled with parameters, so placeholders
        /// must survive in the translated text.
        /// </summary>
        public static void GenerateError(string message, params object[] parameters)
        {
            string msg = new ApplicationService().GetMessageText(message);
            msg = Global.ParseFormatString(msg, parameters);
            throw new Exception(msg);
        }

        // Virtual, as DataEngine's methods are, so that a call on a new object
        // ("New ApplicationService().GetMessageText(...)") reaches it through its proxy and context under Mono.
        public virtual string GetMessageText(string message)
        {
            return AdminData.GetMessageText(message);
        }


        /// <summary>
        /// Looks the message up in the given language instead of the session's.
        /// </summary>
        public virtual string GetMessageText(string message, Guid languageId)
        {
            return AdminData.GetMessageText(message, languageId);
        }

        public ConnectionInfo GetConnectionInfo()
        {
            return AdminData.GetConnectionInfo();
        }

        public string GetAppServerName()
        {
            return Global.GetFullMachineName();
        }

        public void ClearSystemCache()
        {
            AdminData.ClearSystemCache();
        }

        #region Reports
        /// <summary>
        /// Returns the template's bytes only when the file exists and resolves inside the report
        /// folder; otherwise null.
        /// </summary>
        public byte[] GetReportTemplate(string reportName)
        {
            string reportFile = Path.Combine(GetReportPath(), reportName);

            if (File.Exists(reportFile) && IsInsideFolder(reportFile, GetReportPath()))
            {
                return File.ReadAllBytes(reportFile);
            }
            return null;
        }

        /// <summary>
        /// Loads the report, applies the user's profile filter to its first table, and serializes
        /// it for the requested mode. A profile filter applies only when the report is not
        /// FilterLess and names an entity. Exceptions whose type is not serializable are replaced
        /// by an ApplicationException with their message and stack trace, because remoting must
        /// serialize an exception to send it back to the client.
        /// </summary>
        public byte[] GetReport(ReportData report, ReportExecutionMode reportMode)
        {
            try
            {
                byte[] res;

                ReportManager manager = new ReportManager(true);

                report.Path = GetReportPath();
                using (ReportDocument document = manager.GetReportDocument(report))
                {
                    ProfileFilterReport profileFilter = null;

                    if (report.ReportType != ReportType.FilterLess & report.Entity.Len() != 0)
                    {
                        // The first table's current Location is passed as the view name, so a
                        // horizontal filter's view takes that name.
                        profileFilter = GetProfileFilterReport(report.Entity, document.Database.Tables[0].Location);

                        if (profileFilter != null)
                        {
                            switch (profileFilter.Profilefilter.FilterType)
                            {
                                case ProfileType.Vertical:
                                    // An existing formula is wrapped in parentheses before AND so
                                    // its own ORs keep their meaning. Example: "{T.A} = 1" with
                                    // filter F becomes "({T.A} = 1) AND (F)"; with no formula it
                                    // is just "(F)".
                                    if (!string.IsNullOrEmpty(document.RecordSelectionFormula))
                                    {
                                        document.RecordSelectionFormula = string.Concat("(", document.RecordSelectionFormula, ")", " AND ");
                                    }
                                    CrystalFilterComposer oFCParentDataTable = new CrystalFilterComposer(document.Database.Tables[0].Location, ReportManager.GetReportProviderType(document.DataSourceConnections[0]));
                                    document.RecordSelectionFormula = document.RecordSelectionFormula + "(" + profileFilter.Profilefilter.ComposeFilter(oFCParentDataTable, null) + ")";
                                    break;
                                case ProfileType.Horizontal:
                                    // Horizontal filtering points the report's first table at the
                                    // view created by GetProfileFilterReport.
                                    document.Database.Tables[0].Location = profileFilter.ReportViewName;
                                    break;
                            }
                        }
                    }

                    res = SerializeReport(document, reportMode);
                    // The horizontal view is dropped only after the report has been serialized,
                    // because export still reads from it.
                    if ((profileFilter != null) && (profileFilter.Profilefilter.FilterType == ProfileType.Horizontal))
                    {
                        DropReportHorizontalFilterView(profileFilter.ReportViewName);
                    }
                }
                return res;
            }
            catch (Exception oE)
            {
                if (!(oE.GetType().IsSerializable))
                {
                    throw this.SerializableException(oE);
                }
                throw;
            }
        }

        /// <summary>
        /// Keeps the original message and stack trace as text inside an exception type that
        /// remoting can serialize.
        /// </summary>
        private ApplicationException SerializableException(Exception exc)
        {
            return new ApplicationException("Excepción de Crystal Reports: " + exc.Message + "\r\n" + exc.StackTrace);
        }

        /// <summary>
        /// An empty ReportPath falls back to the Informes folder under the server's application
        /// path.
        /// </summary>
        private string GetReportPath()
        {
            if (string.IsNullOrEmpty(AdminData.GetAppConfig().ReportPath))
            {
                return Path.Combine(Global.GetServerAppPath(), "Informes");
            }

            return AdminData.GetAppConfig().ReportPath;
        }

        /// <summary>
        /// Looks the report up by alias for the current user and returns null when nothing matches.
        /// </summary>
        public ReportInfo GetReportInfo(string alias)
        {
            DataTable dtReport = (DataTable)AdminData.Execute("GetReport ", true, alias, AdminData.GetSessionInfo().UserID);
            if (dtReport.Rows.Count > 0)
            {
                return new ReportInfo(dtReport.Rows[0], GetReportPath());
            }
            return null;
        }

        /// <summary>
        /// Light clients receive a PDF; other modes receive the report in Crystal Reports' own
        /// format. The whole stream is copied into one buffer of its reported Length.
        /// </summary>
        private byte[] SerializeReport(ReportDocument document, ReportExecutionMode reportMode)
        {
            Stream reportStream = null;
            if (reportMode == ReportExecutionMode.LightClient)
            {
                reportStream = document.ExportToStream(ExportFormatType.PortableDocFormat);
            }
            else
            {
                reportStream = document.ExportToStream(ExportFormatType.CrystalReport);
            }

            if (reportStream != null)
            {
                byte[] buffer = new byte[reportStream.Length];
                reportStream.Read(buffer, 0, (int)reportStream.Length);
                reportStream.Close();
                return buffer;
            }
            return null;
        }
        #endregion Reports

        #region License

        /// <summary>
        /// Runs only when the license lists forbidden classes; a license without them leaves the
        /// database as it is. The connection is switched to the system database, all existing
        /// forbiddens and counters are marked deleted, and the new set is built. Duplicate class
        /// names and the reserved name Separador are left out of the new forbiddens. Deleted and
        /// new counters share one list, so one SetData call writes both.
        /// </summary>
        private static void SaveForbiddensAndCounters(LicenseInfo license)
        {
            if (license.Forbidden != null)
            {
                AdminData.SetSystemDbAsCurrentConnection();

                // Elimina la información de prohibiciones de la base de datos
                List<Forbidden> forbiddens = AdminData.GetListOf<Forbidden>(false);
                foreach (Forbidden forb in forbiddens)
                {
                    forb.Delete();
                }

                string[] reservedPoints = { "Separador" };
                List<Forbidden> newForbiddens = new List<Forbidden>();
                foreach (string className in license.Forbidden)
                {
                    if (newForbiddens.Find(item => item.Class == className) == null && Array.IndexOf(reservedPoints, className) < 0)
                    {
                        newForbiddens.Add(new Forbidden { Class = className });
                    }
                }

                List<LicenseCounter> counters = AdminData.GetListOf<LicenseCounter>(false);
                foreach (LicenseCounter counter in counters)
                {
                    counter.Delete();
                }
                if (license.Counters != null)
                {
                    foreach (Counter items in license.Counters)
                    {
                        counters.Add(new LicenseCounter
                                        {
                                            CounterId = items.CounterID,
                                            CounterDesc = items.CounterName,
                                        });
                    }
                }
                // Deletions are written before insertions, inside the transaction opened here.
                AdminData.BeginTx();
                if (forbiddens.Count != 0)
                {
                    AdminData.SetData(forbiddens, false);
                }
                if (newForbiddens.Count != 0)
                {
                    AdminData.SetData(newForbiddens, false);
                }
                if (counters.Count != 0)
                {
                    AdminData.SetData(counters, false);
                }
            }
        }

        /// <summary>
        /// The license is parsed and checked for expiry before anything is written; an expiration
        /// date equal to DateTime.MinValue means the license has none. The forbidden and counter
        /// tables are saved before the license file itself.
        /// </summary>
        public void InstallLicense(byte[] data)
        {
            if ((data == null) || (data.Length == 0))
                throw new ArgumentNullException("data", "No se ha proporcionado un array de bytes valido como contenedor de licencia.");

            LicenseInfo license = LicenseManager.GetLicense(data);
            if (license.ExpirationDate.Date != DateTime.MinValue.Date && DateTime.Today > license.ExpirationDate)
            {
                throw new Exception("El fichero de licencia seleccionado no es válido para realizar la instalación. "+
                    "Se ha superado la fecha de caducidad.");
            }
            SaveForbiddensAndCounters(license);

            LicenseManager.SaveLicenseFile(data);
        }

        /// <summary>
        /// Runs before the new token is cached, so the counts below leave it out. A development
        /// license refuses the login while any counted session of the product exists. A SaaS
        /// license closes the same user's previous session in that enterprise instead of refusing.
        /// Otherwise the limit is the counter's users for a shell session with a counter, the
        /// product's users for a licensed extra product, and license.NUser otherwise.
        /// </summary>
        private void ValidateConcurrence(TokenInfo token)
        {
            LicenseInfo license = LicenseManager.License;
            if (license.ForDevelopment)
            {
                if (AdminData.GetSynchronousSessionCount(true, token.ProductId) > 0)
                {
                    throw new Exception("Se ha superado el número de sesiones permitidas.");
                }
            }
            else if (license.ForSaasServer)
            {
                // Comprueba sesiones simultaneas de este mismo Usuario/Empresa
                TokenInfo sameSession = AdminData.GetSessionInfo(token.UserName, token.Enterprise.EnterpriseID);
                if (sameSession != null)
                {
                    // Cierra la sesión anterior y no saca error
                    this.Logout(sameSession.Token);
                }
            }
            else
            {
                int permittedUsers = license.NUser;
                Guid productId = token.ProductId;

                if (token.CounterId.HasValue && token.ProductId == LicenseInfo.ExpertisShellProductId)
                {
                    Guid counterId = token.CounterId.Value;
                    Counter counter = license.Counters.FirstOrDefault(c => c.CounterID == counterId);
                    if (counter != null)
                        permittedUsers = counter.CounterUsers;
                }
                else
                {
                    Product product = license.AditionalProducts.FirstOrDefault(p => p.ProductID == productId);
                    if (product != null)
                    {
                        permittedUsers = product.ProductUsers;
                    }
                    else
                    {
                        // A product not in the license is counted under the shell product id
                        // against NUser.
                        productId = LicenseInfo.ExpertisShellProductId;
                    }
                }
                // Example: a limit of 5 with 5 sessions open refuses the sixth login; with 4 open
                // it is allowed.
                if (AdminData.GetSynchronousSessionCount(false, productId, token.CounterId) >= permittedUsers)
                {
                    throw new Exception("Se ha superado el número de sesiones permitidas para este producto.");
                }
            }
        }

        /// <summary>
        /// Every check runs and each failure overwrites ErrorMessage, so when several fail only the
        /// last failing check's message is reported. The machine check applies to non-development
        /// licenses and to development licenses bound to a machine; an unbound development license
        /// must instead carry an expiration date. IsSuccessful is true only when no message was
        /// set.
        /// </summary>
        private LicenseValidationResult ValidateLicenseStatus()
        {
            LicenseValidationResult result = new LicenseValidationResult();
            LicenseInfo license = LicenseManager.License;

            if (!license.ForDevelopment)
            {
                if (license.InstallDate.Date == DateTime.MinValue.Date
                    || license.Machine.Len() == 0)
                    result.ErrorMessage = "La licencia no ha sido instalada.";

                if (!string.IsNullOrEmpty(license.ForbiddenHash))
                {
                    // The license's hash must equal the hash of the forbidden classes stored in
                    // the system database, so changing those rows by hand makes validation fail.
                    if (license.ForbiddenHash != GetDBForbiddenHash())
                        result.ErrorMessage = "Se ha producido un error en la validación de la licencia. "
                            + "Compruebe si el fichero .LIC es válido "
                            + "o si se han producido cambios en la base de datos de sistema de la aplicación.";
                }
            }
            // Comprueba que el nombre de la licencia sea válido para la máquina o bien que sea una licencia de desarrollo sin licencia nominal 
            if (!license.ForDevelopment || !string.IsNullOrEmpty(license.Machine))
            {
                const string sPreffix = "RD";
                // Names are compared without regard to case; a license name and the local machine
                // name that both start with the same fixed prefix are also accepted.
                if (!license.Machine.Equals(Global.GetFullMachineName()
                    , StringComparison.InvariantCultureIgnoreCase)
                    && !(license.Machine.StartsWith(sPreffix) && Environment.MachineName.StartsWith(sPreffix)))
                {
                    result.ErrorMessage = String.Format("La licencia actual no puede utilizarse en esta máquina.\r\n" +
                        "Nombre de licencia: {0}\r\nNombre de máquina: {1}"
                        , license.Machine, Global.GetFullMachineName());
                }
            }
            // Si es de desarrollo sin licencia nominal debe tener un fecha de caducidad válida
            if (license.ForDevelopment && string.IsNullOrEmpty(license.Machine))
            {
                if (license.ExpirationDate.Date == DateTime.MinValue.Date)
                    result.ErrorMessage = "Se ha producido un error en la validación de la licencia. "
                        + "Una licencia de desarrollo no nominal tiene que tener una fecha de caducidad.";
            }
            if (license.ExpirationDate.Date != DateTime.MinValue.Date && DateTime.Today > license.ExpirationDate)
            {
                result.ErrorMessage = "La licencia ha caducado.";
            }

            result.IsSuccessful = string.IsNullOrEmpty(result.ErrorMessage);
            return result;
        }

        /// <summary>
        /// Sorts the class names ordinally, joins them with no separator, hashes the UTF-8 bytes
        /// with SHA-1 and returns Base64. Example: rows B and A are hashed as "AB", so the row
        /// order in the database does not matter.
        /// </summary>
        private string GetDBForbiddenHash()
        {
            List<Forbidden> forbiddens = AdminData.GetListOf<Forbidden>(true);
            StringBuilder strbForbiddens = new StringBuilder();
            foreach (Forbidden forb in forbiddens.OrderBy(f => f.Class, StringComparer.Ordinal))
            {
                strbForbiddens.Append(forb.Class);
            }

            byte[] textBytes = Encoding.UTF8.GetBytes(strbForbiddens.ToString());
            using (SHA1CryptoServiceProvider hash = new SHA1CryptoServiceProvider())
            {
                return Convert.ToBase64String(hash.ComputeHash(textBytes));
            }
        }

        public LicenseInfo GetLicenseInfo()
        {
            return LicenseManager.License;
        }

        #endregion Licence

        #region Client Actualization

        /// <summary>
        /// A new list of the six fixed engine files is built on each call, so callers can add names
        /// without changing later results.
        /// </summary>
        private List<string> GetEngineFiles()
        {
            List<string> engineFiles = new List<string>(new[] {
                "Expertis.Engine.Global.dll",
                "Expertis.Engine.BE.BusinessEngine.dll",
                "Expertis.Engine.UI.CommonClasses.dll",
                "Expertis.Engine.UI.Resources.dll",
                "Expertis.Engine.UI.Shell.exe",
                "Expertis.Engine.UI.WinControls.dll" });

            return engineFiles;

        }

        /// <summary>
        /// Adds exeName unless an identical, case-sensitive name is already in the list.
        /// </summary>
        private void AddFileToEngineFiles(string exeName, List<string> engineFiles)
        {
            foreach (string existingName in engineFiles)
            {
                if (exeName == existingName)
                {
                    return;
                }
            }
            engineFiles.Add(exeName);
        }

        /// <summary>
        /// Any file type other than the four handled returns null rather than an empty array.
        /// </summary>
        public Business[] GetFileVersions(ExpertisFileType fileType)
        {
            switch (fileType)
            {
                case ExpertisFileType.Assembly:
                    return GetEngineServerVersion();
                case ExpertisFileType.Image:
                    return GetIconServerVersions();
                case ExpertisFileType.Report:
                    return GetReportServerVersions();
                case ExpertisFileType.Other:
                    return GetOtherServerVersions();
            }
            return null;
        }

        /// <summary>
        /// Names are reported as Directory.GetFiles returns them, that is, prefixed with the report
        /// folder path; a missing folder gives an empty array.
        /// </summary>
        public Business[] GetReportServerVersions()
        {
            string reportPath = GetReportPath();
            if (!Directory.Exists(reportPath))
            {
                return new Business[] { };
            }
            List<string> reportsFiles = new List<string>(Directory.GetFiles(reportPath));
            return GetEngineFileVersion(reportsFiles, Global.GetServerAppPath());
        }
        
        public Business[] GetIconServerVersions()
        {
            string iconPath = GetIconsPath();
            if (!Directory.Exists(iconPath))
            {
                return new Business[] { };
            }
            List<string> iconsFiles = new List<string>(Directory.GetFiles(iconPath));
            return GetEngineFileVersion(iconsFiles, Global.GetServerAppPath());
        }

        public Business[] GetOtherServerVersions()
        {
            string appPath = Global.GetServerAppPath();
            // Only names ending in lowercase ".dll" are excluded, since EndsWith here is
            // case-sensitive.
            List<string> otherFiles = new List<string>(Directory.GetFiles(appPath).Where(f => !f.EndsWith(".dll")));
            return GetEngineFileVersion(otherFiles, Global.GetServerAppPath());
        }


        /// <summary>
        /// Reports the fixed engine files plus exeName when one is given, each only if it exists
        /// under the server's application path.
        /// </summary>
        public Business[] GetEngineVersion(string exeName)
        {
            List<string> engineFiles = GetEngineFiles();
            if (exeName.Len() > 0)
            {
                AddFileToEngineFiles(exeName, engineFiles);
            }
            return GetEngineFileVersion(engineFiles, Global.GetServerAppPath());
        }

        public Business[] GetEngineServerVersion()
        {
            List<string> engineFiles = new List<string>(Directory.GetFiles(Global.GetServerAppPath(), "*.dll"));
            return GetEngineFileVersion(engineFiles, Global.GetServerAppPath());
        }

        /// <summary>
        /// Joins each name with baseDirectory, treating null as empty; Path.Combine returns a
        /// rooted name as it stands. Missing files are skipped, and the name is reported as it was
        /// given.
        /// </summary>
        private Business[] GetEngineFileVersion(List<string> fileNames, string baseDirectory)
        {
            List<Business> EngineFilesVersions = new List<Business>();
            if (baseDirectory == null) { baseDirectory = string.Empty; }
            for (int i = 0; i < fileNames.Count; i++)
            {
                string filePath = Path.Combine(baseDirectory, fileNames[i]);
                if (File.Exists(filePath))
                {
                    EngineFilesVersions.Add(new Business(fileNames[i], File.GetLastWriteTimeUtc(filePath)));
                }
            }
            return EngineFilesVersions.ToArray();
        }

        /// <summary>
        /// Returns the file only when it exists and resolves inside the server's application path;
        /// otherwise null.
        /// </summary>
        public ExpertisFile DownloadEngineAssembly(string assemblyDownload)
        {
            string assemblyNamePath = Path.Combine(Global.GetServerAppPath(), assemblyDownload);
            var fileInfo = new FileInfo(assemblyNamePath);

            if (fileInfo.Exists && IsInsideFolder(assemblyNamePath, Global.GetServerAppPath()))
            {
                return new ExpertisFile
                {
                    FileType = ExpertisFileType.Assembly,
                    Name = fileInfo.Name,
                    Content = Global.ReadBytesFromFile(fileInfo.FullName),
                    CreationTimeUtc = fileInfo.CreationTimeUtc,
                    LastWriteTimeUtc = fileInfo.LastWriteTimeUtc
                };
            }
            return null;
        }

        /// <summary>
        /// Writes the files here first, so the call fails if a local write fails; copying to peers
        /// and any recycle then run on a thread-pool thread after the method returns.
        /// </summary>
        public void UploadFiles(List<ExpertisFile> files)
        {
            WriteFiles(files);
            ThreadPool.QueueUserWorkItem(UploadFilesLoadBalanceAndRecycle, files);
        }

        private void UploadFilesLoadBalanceAndRecycle(object asyncFileInfoObj)
        {
            List<ExpertisFile> files = (List<ExpertisFile>)asyncFileInfoObj;
            UploadFilesToOtherServers(files);
            RecycleIfNeeded(files);
        }


        private void UploadFilesToOtherServers(List<ExpertisFile> files)
        {
            List<LoadBalance> servers = GetLoadBalanceExternalServers();

            if (servers != null)
            {
                foreach (LoadBalance anotherServer in servers)
                {
                    try
                    {
                        string remoteServerpath = String.Format("{0}/ApplicationService", anotherServer.Machine);
                        ApplicationService remoteApplicationService = (ApplicationService) RemotingServices.Connect(typeof (ApplicationService), remoteServerpath);
                        remoteApplicationService.UploadFilesFromLoadBalance(files);
                    }
                    catch(Exception)
                    {}//no debe detener la invocación al resto de balanceadores
                }
            }
        }

        /// <summary>
        /// Writes and may recycle, but never forwards, so an upload reaches each peer once and does
        /// not loop between servers.
        /// </summary>
        public void UploadFilesFromLoadBalance(System.Collections.Generic.List<ExpertisFile> files)
        {
            WriteFiles(files);
            ThreadPool.QueueUserWorkItem(RecycleIfNeeded, files);
        }

        /// <summary>
        /// Sends each file to the writer for its type; files of any other type are skipped.
        /// </summary>
        private void WriteFiles(List<ExpertisFile> files)
        {
            foreach (ExpertisFile file in files)
            {
                switch (file.FileType)
                {
                    case ExpertisFileType.Assembly:
                        WriteAssembly(file);
                        break;
                    case ExpertisFileType.Image:
                        WriteImage(file);
                        break;
                    case ExpertisFileType.Report:
                        WriteReport(file);
                        break;
                    case ExpertisFileType.Other:
                        WriteOther(file);
                        break;
                }
            }
        }

        /// <summary>
        /// Only uploaded assemblies count. The AppDomain is recycled when any of them has the file
        /// name of an assembly already loaded, compared without regard to case, so the loaded copy
        /// is replaced.
        /// </summary>
        private void RecycleIfNeeded(object param)
        {
            IEnumerable<ExpertisFile> files = (IEnumerable<ExpertisFile>)param;

            var assemblies = files.Where(f => f.FileType == ExpertisFileType.Assembly);

            if (IsAnyAssemblyLoaded(assemblies))
            {
                HostAppDomain hostApp = new HostAppDomain();
                hostApp.Recycle();
            }
        }
        private bool IsAnyAssemblyLoaded(IEnumerable<ExpertisFile> newAssemblies)
        {
            Assembly[] domainAssemblies = AppDomain.CurrentDomain.GetAssemblies();

            return newAssemblies.Any(newAsm =>
                domainAssemblies.Any(oldAsm =>
                    newAsm.Name.Equals(GetAssemblyFileName(oldAsm), StringComparison.InvariantCultureIgnoreCase)));
        }

        /// <summary>
        /// Returns null when CodeBase is unavailable, as it is for dynamic assemblies; a null name
        /// never matches an uploaded file name.
        /// </summary>
        private static string GetAssemblyFileName(Assembly assembly)
        {
            string name = null;
            try
            {
                name = Path.GetFileName(assembly.CodeBase);
            }
            catch
            {
            }

            return name;
        }


        private void WriteAssembly(ExpertisFile assemblyInfo)
        {
            WriteFile(assemblyInfo, string.Empty);
        }

        private void WriteOther(ExpertisFile fileInfo)
        {
            WriteFile(fileInfo, string.Empty);
        }

        private void WriteImage(ExpertisFile imageInfo)
        {
            WriteFile(imageInfo, GetIconsPath());
        }

        private void WriteReport(ExpertisFile reportInfo)
        {
            WriteFile(reportInfo, GetReportPath());
        }

        /// <summary>
        /// The current directory is set to the server's application path, so an empty base path,
        /// used for assemblies and other files, or a relative one resolves there. A name that
        /// resolves outside the base folder throws ArgumentException. The uploaded creation and
        /// write times are copied onto the file, so later version listings report the same times as
        /// the uploaded file.
        /// </summary>
        private void WriteFile(ExpertisFile fileInfo, string basePath)
        {
            if (fileInfo != null)
            {
                Directory.SetCurrentDirectory(Global.GetServerAppPath());
                if (!string.IsNullOrEmpty(basePath))
                {
                    if (!Directory.Exists(basePath))
                        Directory.CreateDirectory(basePath);
                }
                string fileName = Path.Combine(basePath, fileInfo.Name);
                if (!IsInsideFolder(fileName, basePath))
                {
                    throw new ArgumentException("El nombre de fichero no es válido: " + fileInfo.Name);
                }

                Global.WriteBytesToFile(fileInfo.Content, fileName);
                File.SetCreationTimeUtc(fileName, fileInfo.CreationTimeUtc);
                File.SetLastWriteTimeUtc(fileName, fileInfo.LastWriteTimeUtc);
            }
        }

        /// <summary>
        /// Both paths are made absolute, and the folder is given one trailing separator, so
        /// "C:\App\Informes" does not accept "C:\App\InformesOld\x". Example:
        /// "C:\App\Informes\..\x.rpt" becomes "C:\App\x.rpt" and is outside. The comparison ignores
        /// case, and an empty folder means the current directory.
        /// </summary>
        private static bool IsInsideFolder(string path, string folder)
        {
            string fullFolder = Path.GetFullPath(string.IsNullOrEmpty(folder) ? "." : folder)
                .TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
            return Path.GetFullPath(path).StartsWith(fullFolder, StringComparison.OrdinalIgnoreCase);
        }

        #endregion Client Actualization

        #region Set Initial Programm

        /// <summary>
        /// A null programID is passed on as it is.
        /// </summary>
        public void SetInitialProgram(Guid? programID)
        {
            AdminData.SetInitialProgram(programID);
        }

        #endregion Set Initial Programm

        #region Alert

        /// <summary>
        /// Returns all alerts of the addressee, or every alert when addresseeId is null.
        /// </summary>
        public DataTable GetAlert(Guid? addresseeId)
        {
            return GetAlert(addresseeId, null);
        }

        /// <summary>
        /// Sets the checked state of each alert with one call per id; an empty list writes nothing.
        /// </summary>
        public void UpdateAlert(List<Guid> alertId, bool checkState)
        {
            foreach (Guid alId in alertId)
            {
                AdminData.ExecuteNonQuery("AlertMsgCheckUpdate", true, alId, checkState);
            }
        }

        public void DeleteAlert(List<Guid> alertId)
        {
            foreach (Guid alId in alertId)
            {
                AdminData.ExecuteNonQuery("AlertMsgDelete", true, alId);
            }
        }

        /// <summary>
        /// Returns only alerts sent strictly after checkDate, letting a client poll for new
        /// messages since its last check.
        /// </summary>
        public DataTable CheckUpNewAlert(Guid? addresseeId, DateTime? checkDate)
        {
            return GetAlert(addresseeId, checkDate);
        }

        /// <summary>
        /// The given conditions are ANDed; with neither value, the whole alert view is returned
        /// unfiltered.
        /// </summary>
        private static DataTable GetAlert(Guid? addresseeId, DateTime? checkDate)
        {
            Filter alertMessageFilter = new Filter(FilterUnionOperator.And);

            if (addresseeId.HasValue)
            {
                alertMessageFilter.Add(new GuidFilterItem("IdUsuario", addresseeId.Value));
            }
            if (checkDate.HasValue)
            {
                alertMessageFilter.Add(new DateFilterItem("SendDate", FilterOperator.GreaterThan, checkDate.Value));
            }

            if (alertMessageFilter.Count > 0)
            {
                return AdminData.GetData("viewAlertMessage", alertMessageFilter);
            }

            return AdminData.GetData("viewAlertMessage");
        }

        #endregion Alert

        #region Cryptography

        /// <summary>
        /// The RSA service is created on first use and kept in the static field for later calls.
        /// </summary>
        internal static ICryptoService CryptoService
        {
            get
            {
                if (_cryptoService == null)
                {
                    _cryptoService = new RSACryptoService();
                }

                return _cryptoService;
            }
        }

        #endregion

        #region Client Setup

        /// <summary>
        /// Obtiene la información requerida por el cliente que se conecta.
        /// </summary>
        /// <returns>Información requerida por el cliente.</returns>
        public ClientSetupInfo GetClientSetupInfo()
        {
            // The public key comes from the shared CryptoService, and only three license fields
            // are copied to the client instead of the whole license.
            ClientSetupInfo setupInfo = new ClientSetupInfo();
            setupInfo.PublicKey = CryptoService.GetPublicKey();

            var oLicense = this.GetLicenseInfo();
            setupInfo.LicenseInfo = new ClientLicenseInfo
            {
                ForDevelopment = oLicense.ForDevelopment,
                ForSaasServer = oLicense.ForSaasServer,
                ExpirationDate = oLicense.ExpirationDate,
            };

            return setupInfo;
        }

        #endregion Client Setup

        #region Process Register
        /// <summary>
        /// Maps ProcessId to the thread running it; every access takes a lock on this dictionary.
        /// </summary>
        private static Dictionary<Guid, ProcessThreadData> _runningProcessesDictionary = new Dictionary<Guid, ProcessThreadData>();

        /// <summary>
        /// ErrorMessage holds the last failure found; IsSuccessful is true when no failure was
        /// recorded.
        /// </summary>
        private struct LicenseValidationResult
        {
            public bool IsSuccessful;
            public string ErrorMessage;
        }

        /// <summary>
        /// Contexts without a token are not tracked. Dictionary.Add throws when the ProcessId is
        /// already registered. The calling thread is recorded so AbortProcess can target it later.
        /// </summary>
        internal static void RegisterProcess(ThreadContext context)
        {
            if (context.TokenInfo != null)
            {
                lock (_runningProcessesDictionary)
                {
                    _runningProcessesDictionary.Add(context.ProcessId,
                        new ProcessThreadData
                        {
                            Context = context,
                            Thread = Thread.CurrentThread,
                            StartTime = DateTime.Now
                        });
                }
            }
        }

        /// <summary>
        /// Removing an id that is not registered does nothing.
        /// </summary>
        internal static void UnRegisterProcess(ThreadContext context)
        {
            if (context.TokenInfo != null)
            {
                lock (_runningProcessesDictionary)
                {
                    _runningProcessesDictionary.Remove(context.ProcessId);
                }
            }
        }

        /// <summary>
        /// StartTime is taken at registration, not when the process itself began.
        /// </summary>
        private class ProcessThreadData
        {
            public Thread Thread;
            public ThreadContext Context;
            public DateTime StartTime;
        }

        /// <summary>
        /// Merges this server's processes with each peer's; an unreachable peer is skipped and its
        /// processes are missing from the result.
        /// </summary>
        public IList<ProcessInfo> GetAllProcessInfo()
        {
            IList<ProcessInfo> result = GetMachineProcessInfo();

            List<LoadBalance> servers = GetLoadBalanceExternalServers();

            if (servers != null)
            {
                foreach (LoadBalance anotherServer in servers)
                {
                    try
                    {
                        string remoteServerpath = String.Format("{0}/ApplicationService", anotherServer.Machine);
                        ApplicationService remoteApplicationService = (ApplicationService)RemotingServices.Connect(typeof(ApplicationService), remoteServerpath);
                        result = result.Concat(remoteApplicationService.GetMachineProcessInfo()).ToList();
                    }
                    catch
                    { } //no debe detener la invocación al resto de balanceadores
                }
            }

            return result;
        }

        public IList<ProcessInfo> GetMachineProcessInfo()
        {
            string machineName = Environment.MachineName;
            // The list is built with ToList while the lock is held, so the result no longer
            // depends on the dictionary after the lock is released.
            lock (_runningProcessesDictionary)
            {
            return _runningProcessesDictionary.Values.Where(processData => processData.Context.TokenInfo != null).
                                            Select(processData => new ProcessInfo()
                                            {
                                                ProcessId = processData.Context.ProcessId,
                                                ProcessCaption = processData.Context.Caption,
                                                ServerName = machineName,
                                                State = processData.Thread.ThreadState,
                                                UserName = processData.Context.TokenInfo.UserName,
                                                StartTime = processData.StartTime,
                                                ClientName = processData.Context.TokenInfo.Machine
                                            }).ToList();
            }
        }

        /// <summary>
        /// The thread is looked up under the lock but aborted outside it; token travels as the
        /// abort's state object, and an unknown id does nothing.
        /// </summary>
        public void AbortProcess(Guid processId, TokenInfo token)
        {
            ProcessThreadData threadData = null;
            lock (_runningProcessesDictionary)
            {
                _runningProcessesDictionary.TryGetValue(processId, out threadData);
            }
            if (threadData != null)
            {
                threadData.Thread.Abort(token);
            }
        }
        #endregion

        /// <summary>
        /// The app configuration is reloaded first, then a new instance restarts the shared session
        /// collector, replacing any running timer.
        /// </summary>
        internal static void ResetCache()
        {
            Cyrinex.Expertis.Engine.DAL.AdminData.RefreshAppConfig();
            new ApplicationService().InitSessionCollector();
        }
    }
}

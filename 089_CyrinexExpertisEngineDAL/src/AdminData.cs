/*
 * Provides a static data-access layer over a database provider that implements IAdminData. The
 * provider is created by reflection from the assembly and class named in System.config and then
 * reused for queries, stored procedures and bulk copies against the application or system
 * database. Entity metadata, table schemas and connection data are loaded on first use into
 * static, locked dictionaries and are dropped by ResetCache. Writes are turned into UpdateInfo
 * objects built from DataRow versions or IDataObject originals, get audit columns, and fail with a
 * concurrency error when no row is affected. Typed reads use a per-type generated fill delegate,
 * and transaction ends are announced to registered listeners.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.IO;
using System.Reflection;
using Cyrinex.Expertis.Engine.DataObjects;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Cyrinex.Expertis.Engine.DAL.DataObjects;
using System.Reflection.Emit;
using System.Text;
using System.Linq;
using Cyrinex.Expertis.Engine.DAL.DBStructure;

namespace Cyrinex.Expertis.Engine.DAL
{
    public class AdminData
    {
        #region Atributos

        private const string setDataObsoleteMessage = "Se recomienda usar los métodos estáticos UpdatePackage o UpdateTable de clase BusinessHelper para actualizar datos desde la capa de negocio";

        /// <summary>
        /// Callbacks run by NotifyTransactionEnd with the transaction id and true for commit or
        /// false for rollback. Adding is locked and skips a delegate that is already in the list,
        /// so registering the same method twice calls it once.
        /// </summary>
        private static List<Action<Guid, bool>> s_transactionEndNotifyList = new List<Action<Guid, bool>>();
        private const BindingFlags PropertyBindingFlags = BindingFlags.Public | BindingFlags.Instance;
        /// <summary>
        /// Per-type cache of the generated fill delegate, select list and table name used by
        /// GetListOf. It is filled once per type under a lock in GetReadProperties, because
        /// building the IL and reflecting attributes on each read would repeat the same work.
        /// </summary>
        private static Dictionary<Type, ReadProperties> fillMethodDict = new Dictionary<Type, ReadProperties>();

        /// <summary>
        /// Application table schemas keyed by table name, compared case-insensitively, so "Cliente"
        /// and "CLIENTE" share one entry. It is filled lazily by GetApplicationTableSchema and
        /// emptied when ResetCache gets the DBStructure flag.
        /// </summary>
        private static readonly Dictionary<string, TableSchema> s_ApplicationTableSchemaCache = new Dictionary<string, TableSchema>(StringComparer.OrdinalIgnoreCase);


        private static readonly Dictionary<string, TableSchema> s_SystemTableSchemaCache = new Dictionary<string, TableSchema>(StringComparer.OrdinalIgnoreCase);

        /// <summary>
        /// Connection data per database id, rebuilt as a whole by FillDataBaseCache on any miss. It
        /// is also the lock object for every lookup and refill of connection data.
        /// </summary>
        private static readonly Dictionary<Guid, ConnectionInfo> s_SystemDataBaseCacheByID = new Dictionary<Guid, ConnectionInfo>();
        
        /// <summary>
        /// Entity metadata keyed by entity name, case-insensitive. Reach it only through
        /// ApplicationEntityCache, whose getter reloads it from the system database whenever it is
        /// empty.
        /// </summary>
        private static readonly Dictionary<string, EntityInfo> s_applicationEntityCache = new Dictionary<string, EntityInfo>(StringComparer.OrdinalIgnoreCase);
        
        #endregion

        #region Entidades

        /// <summary>
        /// Returns null when the name is null or empty, because GetEntityInfo then returns null; an
        /// unknown non-empty name throws inside GetEntityInfo instead of returning null.
        /// </summary>
        public static Guid? GetEntityId(string entity)
        {
            var entityInfo = GetEntityInfo(entity);
            if (entityInfo != null)
            {
                return entityInfo.EntityID;
            }
            return null;
        }

        public static DataTable MatchAlert(string from, IFilter filter)
        {
            return SourceAdminData.MatchAlert(from, filter);
        }

        /// <summary>
        /// Writes one message row per recipient, each with its own new id, so an empty recipient
        /// array inserts nothing. The calls are separate, so a failure part-way leaves the earlier
        /// rows written unless the caller holds a transaction.
        /// </summary>
        public static void InsertNewAlertMessage(string message, string[] recipients, Guid alertId,
            string record, Guid database)
        {
            foreach (var recipient in recipients)
            {
                SourceAdminData.ExecuteNonQuerySys("AlertMsgInsert", Guid.NewGuid(), recipient, message, alertId, record, database);
            }
        }

        public static string[] GetAlertRecipients(string from, string select, IFilter filter)
        {
            // The provider query needs both a source and a select list; if either is missing, an
            // empty array is returned without touching the database.
            if (!string.IsNullOrEmpty(from) && !string.IsNullOrEmpty(select))
            {
                return SourceAdminData.GetAlertRecipients(from, select, filter);
            }

            return new string[0];
        }

        public static DataTable GetAlertValues(string from, string select, IFilter where)
        {
            return SourceAdminData.GetAlertValues(from, select, where);
        }

        public static void AlertExecuteTimeUpdate(Guid alertId)
        {
            SourceAdminData.ExecuteNonQuerySys("AlertExecuteTimeUpdate", alertId);
        }

        public static bool AlertFilterExecute(IFilter filter, string from)
        {
            return SourceAdminData.AlertFilterExecute(filter, from);
        }

        /// <summary>
        /// Locks the shared list so that two threads adding at once cannot both pass the Contains
        /// check. Contains uses delegate equality, so the same method on the same target is ignored
        /// the second time.
        /// </summary>
        public static void TransactionEndAddListener(Action<Guid, bool> listener)
        {
            lock (s_transactionEndNotifyList)
            {
                if (!s_transactionEndNotifyList.Contains(listener))
                {
                    s_transactionEndNotifyList.Add(listener);
                }
            }
        }

        public static int SessionLifeTime
        {
            get { return GetAppConfig().SessionLifeTime; }
        }

        private static Configuration s_Configuration = null;

        /// <summary>
        /// Reads System.config on first access and then replaces the stored connection string with
        /// its decrypted form in place. Decryption needs a provider instance, so a temporary one is
        /// built from the just-read configuration before SourceAdminData exists. Setting null
        /// forces the file to be read and decrypted again on the next access.
        /// </summary>
        static Configuration SystemConfiguration
        {
            get
            {
                if (s_Configuration == null)
                {
                    s_Configuration = ReadSystemConfigFile();
                    var adminData = CreateSourceAdmindataInstance(s_Configuration);
                    s_Configuration.ConnectionString.Value = adminData.DecryptPassword(s_Configuration.ConnectionString.Value);
                }
                return s_Configuration;
            }
            set { s_Configuration = value; }
        }

        static IAdminData s_SourceAdminData = null;

        /// <summary>
        /// Creates the provider once from SystemConfiguration and keeps it for the process.
        /// Reloading the configuration through GetSystemConnectionString(true) does not replace
        /// this instance.
        /// </summary>
        internal static IAdminData SourceAdminData
        {
            get
            {
                if (s_SourceAdminData == null)
                { s_SourceAdminData = CreateSourceAdmindataInstance(SystemConfiguration); }
                return s_SourceAdminData;
            }
        }

        private static bool m_DesignMode;

        public static bool DesignMode
        {
            get { return AdminData.m_DesignMode; }
            set { AdminData.m_DesignMode = value; }
        }
        public static DataSet GetUserMenuPrograms(Guid userId)
        {
            return SourceAdminData.GetUserMenuPrograms(userId);
        }

        /// <summary>
        /// Looks the name up in the entity cache. On a miss it clears the cache and reloads it from
        /// the system database once, so entities added since the last load are found, and it throws
        /// only when the reload still lacks the name. A null or empty name skips both steps and
        /// returns null.
        /// </summary>
        public static EntityInfo GetEntityInfo(string entityName)
        {
            EntityInfo entityInfo = null;
            if (!string.IsNullOrEmpty(entityName) && !ApplicationEntityCache.TryGetValue(entityName, out entityInfo))
            {
                AdminData.ResetCache(CacheType.ApplicationEntity);
                if (!ApplicationEntityCache.TryGetValue(entityName, out entityInfo))
                {
                    throw new Exception(AdminData.GetMessageText("No se encontró información de la entidad ") + Global.Quoted(entityName));
                }
            }
            return entityInfo;
        }

        /// <summary>
        /// Scans every cached entity for a matching EntityID. First throws
        /// InvalidOperationException when no entity has that id; unlike the name lookup, this
        /// overload does not reload the cache on a miss.
        /// </summary>
        public static EntityInfo GetEntityInfo(Guid entityId)
        {
            return (from keyValue in ApplicationEntityCache where keyValue.Value.EntityID.Equals(entityId)
                select keyValue.Value).First();
        }

        /// <summary>
        /// Fills SatelliteTables for one entity from the table and satellite lists. The main table
        /// is matched by name without regard to case, then every satellite row whose IdTabla equals
        /// the main table id gives an IdTablaSat, which is mapped back to a table name. An entity
        /// with no table keeps its SatelliteTables untouched, while a table that is not found gets
        /// an empty array.
        /// </summary>
        private static void LoadEntityInfoSatellites(EntityInfo entityInfo, TableInfoCache tableInfoCache)
        {
            if (string.IsNullOrEmpty(entityInfo.Table))
            {
                return;
            }
            Table mainTable =
                (from tb in tableInfoCache.Tables where tb.Tabla.Equals(entityInfo.Table, StringComparison.CurrentCultureIgnoreCase) select tb)
                    .
                    FirstOrDefault
                    ();

            if (mainTable != null)
            {
                Guid[] satelliteIds = (from sat in tableInfoCache.Satellites
                                       where sat.IdTabla.Equals(mainTable.IDTabla)
                                            select sat.IdTablaSat).ToArray();

                var satellites = from tb in tableInfoCache.Tables where satelliteIds.Contains(tb.IDTabla) select tb.Tabla;
                entityInfo.SatelliteTables = satellites.ToArray();
            }
            else
            {
                entityInfo.SatelliteTables = new string[0];
            }
        }

   

        /// <summary>
        /// Linear search over the cached entities for the one whose Table matches, ignoring case;
        /// the first match wins, and null is returned for no match or an empty name. Reading
        /// ApplicationEntityCache loads the cache if it is empty.
        /// </summary>
        public static EntityInfo FindEntity(string tableName)
        {
            if (!string.IsNullOrEmpty(tableName))
            {
                foreach (EntityInfo entityInfo in ApplicationEntityCache.Values)
                {
                    if (tableName.Equals(entityInfo.Table, StringComparison.InvariantCultureIgnoreCase))
                    {
                        return entityInfo;
                    }
                }
            }
            return null;
        }

        public static DataTable GetData(string sql, bool withSchema, bool useSystemDB)
        {
            return AdminData.GetDataDb(sql, withSchema, useSystemDB);
        }

        /// <summary>
        /// Obtiene los datos de una tabla a partir de la descripción del origen, filtro, campos a seleccionar y ordenación.
        /// </summary>
        /// <param name="from">Tabla o vista de origen.</param>
        /// <param name="filter">Objeto de tipo IFilter que contiene la condición WHERE.</param>
        /// <param name="selectFields">Lista de los campos a seleccionar.</param>
        /// <param name="orderBy">Ordenación de los datos.</param>
        /// <param name="withSchema">Obtener solo la información del esquema de los datos.</param>
        /// <param name="useSystemDB">Realiza la consulta en la base de datos de sistema.</param>
        /// <param name="profileFilter">Filtro de perfil que se debe aplicar a la hora de ejecutar la consulta.</param>
        /// <returns>Resultado de la sentencia SQL en forma de DataTable.</returns>
        public static DataTable GetData(string from, IFilter filter = null, string selectFields = null,
                                            string orderBy = null, bool withSchema = false, bool useSystemDB = false,
                                            ProfileFilter profileFilter = null)
        {
            string sentence = PrepareSentence(from, filter, selectFields, orderBy, profileFilter);
            return AdminData.GetDataDb(sentence, withSchema, useSystemDB);
        }
    
        /// <summary>
        /// Obtiene un comando con los datos de la consulta que se quiere ejecutar.
        /// </summary>
        /// <param name="from">Tabla o vista de origen.</param>
        /// <param name="filter">Objeto de tipo IFilter que contiene la condición WHERE.</param>
        /// <param name="selectFields">Lista de los campos a seleccionar.</param>
        /// <param name="orderBy">Ordenación de los datos.</param>
        /// <param name="profileFilter">Filtro de perfil que se debe aplicar a la hora de ejecutar la consulta.</param>
        /// <returns>DBCommand con la sentencia que se quiere ejecutar ya montada.</returns>
        public static DbCommand GetCommandForSerialize(string from, IFilter filter, string selectFields, string orderBy, ProfileFilter profileFilter)
        {
            // Only builds the command: the text comes from PrepareSentence and the command is
            // bound to the session's current connection and open transaction, if any, so whoever
            // runs it later stays inside the same transaction.
            var cmd = SourceAdminData.GetEmptyCommand();

            cmd.CommandText = PrepareSentence(from, filter, selectFields, orderBy, profileFilter);
            var activeConnection = GetSessionConnection();
            cmd.Connection = activeConnection.Connection;
            cmd.Transaction = activeConnection.Transaction;
            return cmd;
        }

        /// <summary>
        /// Builds a SELECT through the provider's SelectBuilder. The profile filter may turn the
        /// source into a full select; such text is wrapped as a derived table so the builder can
        /// add columns, filter and order around it, for example "select a from b" becomes "(select
        /// a from b) subSelect". The check needs the word select followed by a space, so "select"
        /// followed by a line break is not wrapped. stringFilter carries raw WHERE text from the
        /// obsolete overloads.
        /// </summary>
        private static string PrepareSentence(string from, IFilter filter, string selectFields,
                                              string orderBy, ProfileFilter profileFilter, string stringFilter = null)
        {
            SelectBuilder builder = SourceAdminData.GetSelectBuilder();

            from = SourceAdminData.SetProfileCriteria(from, profileFilter);
            if (from.Trim().StartsWith("select ", StringComparison.InvariantCultureIgnoreCase))
            {
                from = string.Format("({0}) {1}", from, "subSelect");
            }

            builder.TableView = from;
            
            if (!string.IsNullOrEmpty(selectFields))
            {
                builder.AddMultipleSelectItems(selectFields);
            }
            
            if (!string.IsNullOrEmpty(orderBy))
            {
                builder.AddMultipleOrderByItems(orderBy);
            }
            
            builder.Filter = filter;
            builder.StringFilter = stringFilter;
            
            return builder.GenerateSentence();
        }

        [Obsolete("Deberían usarse siempre filtros")]
        public static DataTable GetData(string tableView, string selectFields, string where = null,
                                            string orderBy = null, bool withSchema = false,
                                            bool useSystemDB = false)
        {
            // With withSchema the raw where text is dropped and FilterItem.Empty is used instead,
            // so only the column layout is read and the caller's condition does not apply.
            IFilter filter = null;
            if (withSchema)
            {
                filter = FilterItem.Empty;
                where = null;
            }
            string sentence = PrepareSentence(tableView, filter, selectFields, orderBy, null, where);
            return AdminData.GetDataDb(sentence, withSchema, useSystemDB);
        }

        public static DataTable GetData(string tableView, DataRowCollection primaryKeys)
        {
            // Builds the condition from every column of the rows' own table, not just the key
            // columns; see BuildWhereCondition. A null result leaves the statement without a WHERE
            // clause.
            string sql = "select * from " + tableView;
            string where = BuildWhereCondition(primaryKeys);
            if (where != null) sql = sql + " where " + where;
            return AdminData.GetDataDb(sql);
        }

        //devuelve los datos de una tabla filtrando por condiciones
        [Obsolete("Deberían usarse siempre filtros")]
        public static DataTable Filter(string tableView, string selectFields = null, string where = null,
            string orderBy = null, bool withSchema = false, bool useSystemDB = false)
        {
            return AdminData.GetData(tableView, selectFields, where, orderBy, withSchema, useSystemDB);
        }

        /// <summary>
        /// Reads the entity rows whose primary key matches any of the given rows. The key columns
        /// come from the schema of the entity's main table, so the given rows must contain columns
        /// with those names.
        /// </summary>
        public static DataTable GetEntityData(string entity, DataRowCollection primaryKeys)
        {
            EntityInfo entityInfo = GetEntityInfo(entity);
            TableColumn[] primaryKeyColumns = GetApplicationTableSchema(entityInfo.Table).PrimaryKey;
            IFilter filter = BuildWhereCondition(primaryKeys, primaryKeyColumns);

            return GetEntityData(entityInfo, filter, null, null, false);
        }

        public static DataTable GetEntityData(string entity, IFilter filter = null, string orderBy = null,
                                                string selectPart = null, bool withSchema = false)
        {
            EntityInfo entityInfo = GetEntityInfo(entity);

            return GetEntityData(entityInfo, filter, orderBy, selectPart, withSchema);
        }

        /// <summary>
        /// Runs the entity's SelectSql as the source. The result's TableName is set to the entity
        /// name, which SetData(DataTable) later reads to find the entity and table when saving
        /// changes. With withSchema the caller's filter is replaced by FilterItem.Empty.
        /// </summary>
        internal static DataTable GetEntityData(EntityInfo entityInfo, IFilter filter, string orderBy,
                                                string selectPart, bool withSchema)
        {
            if (withSchema)
            {
                filter = FilterItem.Empty;
            }

            string sentence = PrepareSentence(entityInfo.SelectSql, filter, selectPart, orderBy, null);
            var dt = AdminData.GetDataDb(sentence, withSchema, false);
            dt.TableName = entityInfo.Name;
            return dt;
        }

        [Obsolete("Deberían usarse siempre filtros")]
        public static DataTable GetEntityData(string entity, string where, string orderBy = null,
                                                    string selectPart = null, bool withSchema = false)
        {
            IFilter filter = null;

            // Same schema-only rule as the other obsolete overload: the where text and any filter
            // are discarded so only the column layout comes back.
            if (withSchema)
            {
                filter = FilterItem.Empty;
                where = null;
            }

            EntityInfo entityInfo = GetEntityInfo(entity);
            string sentence = PrepareSentence(entityInfo.SelectSql, filter, selectPart, orderBy, null, where);
            var dt = AdminData.GetDataDb(sentence.ToString(), withSchema, false);
            // Named after the entity passed in, matching what SetData(DataTable) expects when the
            // table is saved later.
            dt.TableName = entity;
            return dt;
        }

        public static void ThrowNoPkMessage(string table)
        {
            throw new Exception(Global.ParseFormatString(
                AdminData.GetMessageText("La tabla | no tiene clave primaria. Es necesario crearla.")
                , table));
        }

        public static int GetAutoNumeric()
        {
            return SourceAdminData.GetAutoNumeric();
        }

        public static void UpdateAutoNumeric(Int32 value)
        {
            SourceAdminData.UpdateAutoNumeric(value);
        }

        public static String CreateParameterName(String field)
        {
            return SourceAdminData.CreateParameterName(field);
        }

        public static DataTable GetData(string sql, bool useSystemDB)
        {
            return AdminData.GetDataDb(sql, false, useSystemDB);
        }

        /// <summary>
        /// Chooses the system database or the application database on the provider; executeMode
        /// selects how the command runs and what object comes back.
        /// </summary>
        public static object Execute(DbCommand command, ExecuteCommand executeMode = ExecuteCommand.ExecuteNonQuery, bool useSystemDB = false)
        {
            if (useSystemDB)
            {
                return SourceAdminData.ExecuteSys(command, executeMode);
            }
            return SourceAdminData.Execute(command, executeMode);
        }

        public static object Execute(string procedureName, bool useSystemDB, params object[] @params)
        {
            if (useSystemDB)
            {
                return SourceAdminData.ExecuteSys(procedureName, @params);
            }
            return SourceAdminData.Execute(procedureName, @params);
        }

        /// <summary>
        /// Wraps raw text in an empty provider command and sends it through the DbCommand overload,
        /// so the same database choice rule applies.
        /// </summary>
        public static object Execute(string commandString, ExecuteCommand executeMode = ExecuteCommand.ExecuteNonQuery, bool useSystemDB = false)
        {
            var command = SourceAdminData.GetEmptyCommand();
            command.CommandText = commandString;
            return Execute(command, executeMode, useSystemDB);
        }

        public static object Execute(string procedureName, int numberOfQuerys, bool useSystemDB, params object[] @params)
        {
            if (useSystemDB)
            {
                return SourceAdminData.ExecuteSys(procedureName, numberOfQuerys, @params);
            }
            return SourceAdminData.Execute(procedureName, numberOfQuerys, @params);
        }

        public static object ExecuteNonQuery(string procedureName, bool useSystemDB, params object[] @params)
        {
            if (useSystemDB)
            {
                return SourceAdminData.ExecuteNonQuerySys(procedureName, @params);
            }
            return SourceAdminData.ExecuteNonQuery(procedureName, @params);
        }

        /// <summary>
        /// Reads the authentication mode from the first column of the first row returned for this
        /// machine and enterprise. A missing row or a null mode throws, so the PerMachine default
        /// set above is never returned. For ByUser mode the second column holds the user name
        /// stored in the result.
        /// </summary>
        public static AuthenticationInfo GetAuthentication(string machine, Guid enterpriseID)
        {
            AuthenticationMode authentication = AuthenticationMode.PerMachine;
            DataTable tbl = SourceAdminData.ExecuteSys("GetAuthenticationMode", machine, enterpriseID);

            if ((tbl != null) && (tbl.Rows.Count > 0) && !tbl.Rows[0].IsNull(0))
            {
                authentication = (AuthenticationMode)tbl.Rows[0][0];
            }
            else
            {
                throw new Exception(GetMessageText(@"No se ha configurado la autenticación para la aplicación. Configure la tabla xApplication de la Base de Datos de Sistema."));
            }

            AuthenticationInfo authenticationInfo = new AuthenticationInfo();
            authenticationInfo.Authentication = authentication;
            authenticationInfo.EnterpriseID = enterpriseID;

            if (authentication == AuthenticationMode.ByUser)
            {
                authenticationInfo.UserName = tbl.Rows[0][1].ToString();
            }

            return authenticationInfo;
        }

        /// <summary>
        /// Valida un usuario
        /// </summary>
        /// <param name="user">Nombre usuario.</param>
        /// <param name="password">Contraseña.</param>
        /// <param name="enterprise">Id. de la empresa.</param>
        public static bool ValidateUser(string user, string password, Guid enterprise)
        {
            bool isValidUser = false;

            DataTable tbl = SourceAdminData.ExecuteSys("ValidateUser", user, enterprise);
            if (tbl.Rows.Count > 0)
            {
                DataRow row = tbl.Rows[0];
                if (AuthenticationMode.ByUser == (AuthenticationMode)row["IDAutentication"])
                {
                    password = Encrypt(password);
                }

                if (password.CompareTo(row["Pwd"].ToString()) == 0)
                {
                    isValidUser = true;
                }
            }
            return isValidUser;
        }

        /// <summary>
        /// Deletes the stored application state for the token first, then drops the token from the
        /// in-memory session cache.
        /// </summary>
        public static void Logout(Guid token)
        {
            AdminData.UpdateAppState(token);
            SessionManager.RemoveToken(token);
        }

        /// <summary>
        /// Devuelve los datos de la empresa.
        /// </summary>
        /// <param name="enterpriseId">Id. de la empresa.</param>
        public static DataTable GetEnterpriseData(Guid enterpriseId)
        {
            return SourceAdminData.ExecuteSys("EnterpriseGet", enterpriseId);
        }

        /// <summary>
        /// Devuelve los planes, grupos y usuario de la empresa.
        /// </summary>
        /// <param name="userName">Nombre de usuario.</param>
        /// <param name="authentication">Tipo de autenticación.</param>
        /// <param name="enterpriseId">Id. de la empresa.</param>
        public static DataTable GetLoginData(string userName, AuthenticationMode authentication, Guid enterpriseId)
        {
            return SourceAdminData.ExecuteSys("Login", userName, authentication, enterpriseId);
        }

        /// <summary>
        /// Devuelve la configuración de la maquina.
        /// </summary>
        /// <param name="enterpriseID">Id. de la empresa.</param>
        /// <param name="machine">Nombre de la maquina.</param>
        public static DataTable GetMachineSettings(Guid enterpriseID, string machine)
        {
            return SourceAdminData.ExecuteSys("GetMachineSettings", enterpriseID, machine);
        }

        public static DataTable GetJobLoginData(Guid jobId)
        {
            return SourceAdminData.ExecuteSys("LoginJob", jobId);
        }

        /// <summary>
        /// Actualiza la cuenta para una empresa.
        /// </summary>
        /// <param name="enterpriseId">Id. de la empresa</param>
        /// <param name="account">Cuenta</param>
        /// <param name="registrationDate">Fecha de registro</param>
        /// <param name="expirationDate">Fecha de expiración</param>
        [Obsolete("Solo se va a ejecutar desde el servicio web saas")]
        public static DataTable UpdateEnterpriseAccount(Guid enterpriseId, String account,
                                                        DateTime registrationDate, DateTime expirationDate)
        {
            return SourceAdminData.ExecuteSys("EnterpriseRegister", enterpriseId, account, registrationDate, expirationDate);
        }

        /// <summary>
        /// Copies identity, database, group and enterprise data from a login row into the token.
        /// IDUsuario, CUsuario, IDIdioma, IDGrupo, IsGroupAdmin, IDEmpresa and IsEnterpriseAdmin
        /// are cast directly, so a null in any of them throws. IDMenu and CounterId are optional
        /// and leave the token's values unchanged when null.
        /// </summary>
        public static void CopyLoginData(TokenInfo token, DataRow loginData)
        {
            token.UserID = (Guid)loginData["IDUsuario"];
            token.UserName = (string)loginData["CUsuario"];
            token.LanguageId = (Guid)loginData["IDIdioma"] ;

            DatabaseInfo dataBase = new DatabaseInfo(loginData);
            Role userRole = new Role();
            userRole.GroupId = (Guid)loginData["IDGrupo"];
            userRole.GroupName = loginData["DescGrupo"].ToString();
            userRole.IsAdmin = (bool)loginData["IsGroupAdmin"];

            EnterpriseInfo enterprise = new EnterpriseInfo();
            enterprise.EnterpriseID = (Guid)loginData["IDEmpresa"];
            enterprise.EnterpriseName = loginData["DescEmpresa"].ToString();
            enterprise.IsAdmin = (bool)loginData["IsEnterpriseAdmin"];

            if (!loginData.IsNull("IDMenu"))
            {
                token.IDMenu = (Guid)loginData["IDMenu"];
            }

            token.DataBase = dataBase;
            token.Group = userRole;
            token.Enterprise = enterprise;

            if (!loginData.IsNull("CounterId"))
            {
                token.CounterId = (Guid)loginData["CounterId"];
            }
        }

        /// <summary>
        /// Replaces the user's list: all stored entries are deleted first, then each program is
        /// inserted with its used date. The calls run one by one on the system database.
        /// </summary>
        public static void UpdateLastUsedPrograms(UserSpecialProgram[] lastUsedPrograms)
        {
            TokenInfo tokenInfo = AdminData.GetSessionInfo();

            SourceAdminData.ExecuteNonQuerySys("DeleteLastUsedPrograms", tokenInfo.UserID);
            foreach (UserSpecialProgram program in lastUsedPrograms)
            {
                SourceAdminData.ExecuteNonQuerySys("AddLastUsedProgram", tokenInfo.UserID, program.ProgramID, program.UsedDate);
            }
        }

        public static List<AppSession> GetSessions()
        {
            return SessionManager.GetSessions();
        }

        public static TokenInfo GetSessionInfo()
        {
            return SessionManager.GetSessionInfo();
        }

        public static TokenInfo GetSessionInfo(string user, Guid enterprise)
        {
            Session session = SessionManager.GetSession(user, enterprise);
            if (session != null) return session.TokenInfo;
            return null;
        }

        /// <summary>
        /// Actualiza la información de últimas veces usadas en la cache de sesiones abiertas
        /// como respuesta al refresco en el servidor de dichas sesiones.
        /// </summary>
        /// <param name="lastSessionTimes">Tokens del formulario Token, LastUsedTime</param>
        public static void UpdateLastUsedTimesSessionCache(KeyValuePair<Guid, DateTime>[] lastSessionTimes)
        {
            SessionManager.UpdateLastUsedTimes(lastSessionTimes);
        }

        /// <summary>
        /// Devuelve un array de guid con los tokens de las sesiones expiradas.
        /// </summary>
        /// <returns>Array de Guid.</returns>
        public static Guid[] GetExpiredSessionTokens()
        {
            return SessionManager.GetExpiredSessionTokens();
        }

        private static DataTable GetDataDb(string sql)
        {
            return AdminData.GetDataDb(sql, false, false);
        }

        /// <summary>
        /// Common exit for the query overloads; the system flag picks the system database instead
        /// of the application one, and withSchema asks the provider for the column layout.
        /// </summary>
        private static DataTable GetDataDb(string sql, bool withSchema, bool system)
        {
            return SourceAdminData.GetDataDb(sql, withSchema, system);
        }

        public static DataTable GetDataFromSP(string procedureName, bool withSchema = false, bool system = false, params object[] parameters)
        {
            return SourceAdminData.GetDataDbFromSP(procedureName, withSchema, system, parameters);
        }

        /// <summary>
        /// Actualiza un dataset.
        /// </summary>
        /// <param name="data">Origen de datos</param>
        [Obsolete(setDataObsoleteMessage)]
        public static DataTable SetData(DataSet data, bool resync = false)
        {
            // A null DataSet returns null without saving. Otherwise all its tables are saved in
            // one transaction, and the first table is returned when there is one.
            if (data != null)
            {
                AdminData.SetDataInTx(data.Tables, resync);

                if (data.Tables.Count > 0)
                {
                    return data.Tables[0];
                }
            }
            return null;
        }

        /// <summary>
        /// Actualiza los datos de un datatable
        /// </summary>
        /// <param name="data">Datatable con cambios a actualizar.</param>
        [Obsolete(setDataObsoleteMessage)]
        public static DataTable SetData(DataTable data, Boolean resync)
        {
            // Saves the changed rows of one entity table. The table name must be an entity name,
            // which GetEntityData sets. Rows are copied to an array first because AcceptChanges on
            // a deleted row removes it from the table, which would shift positions in a loop over
            // Rows. Each changed row gets its own UpdateInfo for the main table and for each
            // satellite table.
            if (data != null)
            {
                if (string.IsNullOrEmpty(data.TableName))
                {
                    throw new Exception(AdminData.GetMessageText("El datatable no contiene un nombre de entidad y no se puede actualizar"));
                }

                EntityInfo entityInfo = AdminData.GetEntityInfo(data.TableName);
                TableSchema tableSchema = AdminData.GetApplicationTableSchema(entityInfo.Table);

                DataRow[] rows = new DataRow[data.Rows.Count];
                data.Rows.CopyTo(rows, 0);

                for (int i = 0; i < rows.Length; i++)
                {
                    DataRow row = rows[i];
                    if (row.RowState != DataRowState.Unchanged)
                    {
                        UpdateInfo[] satellitesUpdateInfo = GetSatellitesUpdateInfo(entityInfo.SatelliteTables, row);
                        // A deleted row removes its satellite rows before the main row, while
                        // added or modified rows write the main row first and the satellites
                        // after, so satellite rows are never handled without their main row in
                        // place.
                        if (row.RowState == DataRowState.Deleted)
                        {
                            for (int j = 0; j < satellitesUpdateInfo.Length; j++)
                            {
                                SetDataInternal(satellitesUpdateInfo[j], false);
                            }
                        }

                        UpdateInfo updateInfo = GetUpdateInfo(row, tableSchema);
                        SetDataInternal(updateInfo, false);

                        if (row.RowState != DataRowState.Deleted)
                        {
                            for (int j = 0; j < satellitesUpdateInfo.Length; j++)
                            {
                                SetDataInternal(satellitesUpdateInfo[j], false);
                            }
                        }

                        // Marks the row as saved; a deleted row is detached from the table here,
                        // which is why the loop runs over the copied array.
                        row.AcceptChanges();
                    }
                }

                return data;
            }
            return null;
        }

        /// <summary>
        /// Builds one UpdateInfo per satellite table from the same DataRow, using each satellite's
        /// schema so only columns present in both are taken. createUpsert is passed because the
        /// satellite row for a modified main row is built as an upsert.
        /// </summary>
        private static UpdateInfo[] GetSatellitesUpdateInfo(string[] satelliteTables, DataRow dataRow)
        {
            UpdateInfo[] updateInfoArray = new UpdateInfo[satelliteTables.Length];
            for (int i = 0; i < satelliteTables.Length; i++)
            {
                TableSchema satelliteTableSchema = GetApplicationTableSchema(satelliteTables[i]);
                updateInfoArray[i] = GetUpdateInfo(dataRow, satelliteTableSchema, createUpsert: true);
            }

            return updateInfoArray;
        }

        /// <summary>
        /// Names of the audit columns filled automatically on save; IsAuditField compares names
        /// ignoring case, so "fechacreacionaudi" counts as an audit column.
        /// </summary>
        internal static class AuditFields
        {
            public static string CreationDate = "FechaCreacionAudi";
            public static string ModificationDate = "FechaModificacionAudi";
            public static string UserName = "UsuarioAudi";

            public static bool IsAuditField(string fieldName)
            {
                return fieldName.Equals(CreationDate, StringComparison.InvariantCultureIgnoreCase)
                    || fieldName.Equals(ModificationDate, StringComparison.InvariantCultureIgnoreCase)
                    || fieldName.Equals(UserName, StringComparison.InvariantCultureIgnoreCase);
            }
        }

        /// <summary>
        /// Adds the value for one audit column according to the save state: the creation date only
        /// for new data, and the modification date and session user name for new or modified data.
        /// Deleted data gets nothing, and a creation date on modified data is left out, so the
        /// stored creation date is kept. Dates use local DateTime.Now.
        /// </summary>
        private static void AddAuditField(UpdateInfoList newList, string auditfieldName, DataObjectState state)
        {
            if (state == DataObjectState.New && auditfieldName.Equals(AuditFields.CreationDate, StringComparison.InvariantCultureIgnoreCase))
            {
                newList.Add(AuditFields.CreationDate, DateTime.Now);
            }
            else if (state == DataObjectState.Modified || state == DataObjectState.New)
            {
                if (auditfieldName.Equals(AuditFields.ModificationDate, StringComparison.InvariantCultureIgnoreCase))
                {
                    newList.Add(AuditFields.ModificationDate, DateTime.Now);
                }

                if (auditfieldName.Equals(AuditFields.UserName, StringComparison.InvariantCultureIgnoreCase))
                {
                    newList.Add(AuditFields.UserName, SessionManager.GetSessionInfo().UserName);
                }
            }
        }

        /// <summary>
        /// Applies the same audit rules directly to the DataTable rows: added rows get a creation
        /// date, and added or modified rows get the modification date and the user name. Missing
        /// columns are skipped. The user name is read once from the current session, so a session
        /// must exist.
        /// </summary>
        public static void SetAuditColumns(DataTable data)
        {
            if (data != null)
            {
                DataColumn colFechaCreacion = data.Columns.Contains(AuditFields.CreationDate) ? data.Columns[AuditFields.CreationDate] : null;
                DataColumn colFechaModificacion = data.Columns.Contains(AuditFields.ModificationDate) ? data.Columns[AuditFields.ModificationDate] : null;
                DataColumn colUsuario = data.Columns.Contains(AuditFields.UserName) ? data.Columns[AuditFields.UserName] : null;

                string userName = GetSessionInfo().UserName;

                foreach (DataRow row in data.Rows)
                {
                    if ((row.RowState == DataRowState.Added) && (colFechaCreacion != null))
                    {
                        row[colFechaCreacion] = DateTime.Now;
                    }

                    if ((row.RowState == DataRowState.Modified) || (row.RowState == DataRowState.Added))
                    {
                        if (colFechaModificacion != null)
                        {
                            row[colFechaModificacion] = DateTime.Now;
                        }

                        if (colUsuario != null)
                        {
                            row[colUsuario] = userName;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Normalises a value before it is compared or written: strings are trimmed and an empty or
        /// blank string becomes null, so "  Ana " is stored as "Ana" and "   " as null. DBNull also
        /// becomes null.
        /// </summary>
        private static object CleanValue(object value)
        {
            if (value is string)
            {
                var text = (value as string).Trim();
                return text.Length == 0 ? null : text;
            }

            return CleanOldValue(value);
        }

        private static object CleanOldValue(object value)
        {
            return value is DBNull ? null : value;
        }

        /// <summary>
        /// Turns one DataRow into an UpdateInfo for the given table schema. Columns absent from the
        /// row's table are skipped, and audit columns are gathered apart and added only when at
        /// least one real column changed in a non-delete. For a modified row with Nombre now "Ana "
        /// and originally "Ana", the cleaned values are equal, so nothing is recorded and
        /// SetDataInternal later skips the write.
        /// </summary>
        private static UpdateInfo GetUpdateInfo(DataRow dataRow, TableSchema tableSchema, bool createUpsert = false)
        {
            UpdateInfo updateInfo = GetUpdateInfoFromRowstate(dataRow.RowState, tableSchema.TableName, createUpsert);
            UpdateInfoList auditUpdateList = new UpdateInfoList();
            for (int i = 0; i < tableSchema.Columns.Count; i++)
            {
                TableColumn tableColumn = tableSchema.Columns[i];
                string columnName = tableColumn.ColumnName;
                if (AuditFields.IsAuditField(columnName))
                {
                    AddAuditField(auditUpdateList, columnName, updateInfo.State);
                }
                else if (dataRow.Table.Columns.Contains(columnName))
                {
                    switch (updateInfo.State)
                    {
                        case DataObjectState.Modified:
                            // The current value is cleaned but the original only has DBNull turned
                            // into null, so an original of "  " still differs from a cleaned
                            // current null and counts as a change.
                            object value = CleanValue(dataRow[columnName]);
                            object originalValue = CleanOldValue(dataRow[columnName, DataRowVersion.Original]);

                            if (Global.AreDifferents(value, originalValue))
                            {
                                // Changed values go into NewValues. Old values for non-key
                                // comparable columns go into OldValues, which lets the provider's
                                // update check that the stored data is still what was read. Key
                                // columns always add their original value to KeyValues, so a
                                // changed key still finds the stored row.
                                updateInfo.NewValues.Add(columnName, value);
                                if (!tableColumn.IsPrimaryKey && tableColumn.IsComparable)
                                {
                                    updateInfo.OldValues.Add(columnName, originalValue);
                                }
                            }
                            
                            if (tableColumn.IsPrimaryKey)
                            {
                                updateInfo.KeyValues.Add(columnName, originalValue);
                            }
                            break;
                        case DataObjectState.New:
                            // New rows only send non-null cleaned values, so blank strings and
                            // nulls are left for the database to default.
                            object newValue = CleanValue(dataRow[columnName]);
                            if (newValue != null)
                            {
                                updateInfo.NewValues.Add(columnName, newValue);
                            }
                            break;
                        case DataObjectState.Deleted:
                            if (tableColumn.IsPrimaryKey)
                            {
                                // Deleted rows only expose their Original version, so key values
                                // are taken from it.
                                updateInfo.KeyValues.Add(columnName, dataRow[columnName, DataRowVersion.Original]);
                            }
                            break;
                        default:
                            throw new InvalidOperationException();
                    }
                }
            }

            if ((updateInfo.State != DataObjectState.Deleted) && (updateInfo.NewValues.Count > 0))
            {
                foreach (UpdateInfoItem item in auditUpdateList)
                {
                    updateInfo.NewValues.Add(item);
                }
            }
            return updateInfo;
        }

        /// <summary>
        /// Maps the row state to the save state. Unchanged and Detached rows throw, so callers must
        /// skip them first, as SetData(DataTable) does.
        /// </summary>
        private static UpdateInfo GetUpdateInfoFromRowstate(DataRowState rowState, string tableName, bool createUpsert)
        {
            switch (rowState)
            {
                case DataRowState.Added:
                    return new UpdateInfo(tableName, DataObjectState.New);
                case DataRowState.Deleted:
                    return new UpdateInfo(tableName, DataObjectState.Deleted);
                case DataRowState.Modified:
                    return new UpdateInfo(tableName, DataObjectState.Modified, createUpsert);
                default:
                    throw new InvalidOperationException();
            }
        }

        /// <summary>
        /// Reads only the column layout of a satellite table and names the result after it.
        /// </summary>
        private static DataTable GetSatelliteSchema(string satelliteTable)
        {
            DataTable dataTable = GetData(satelliteTable, FilterItem.Empty, withSchema: true);
            dataTable.TableName = satelliteTable;
            return dataTable;
        }
        
        /// <summary>
        /// Saves the tables in one transaction, rolled back when any of them fails.
        /// </summary>
        [Obsolete(setDataObsoleteMessage)]
        private static void SetDataInTx(System.Collections.IEnumerable tables, bool resync)
        {
            AdminData.BeginTx();
            try
            {
                foreach (DataTable dt in tables)
                {
                    AdminData.SetData(dt, resync);
                }
                AdminData.CommitTx();
            }
            catch
            {
                AdminData.RollBackTx();
                throw;
            }
        }

        /// <summary>
        /// Actualiza un array de datatabbles.
        /// </summary>
        /// <param name="data">Array de datatables origen</param>
        [Obsolete(setDataObsoleteMessage)]
        public static DataTable SetData(DataTable[] data, bool resync = false)
        {
            // A null array returns null. A non-empty array is saved in one transaction and its
            // first table is returned; an empty array returns null.
            if (data != null)
            {
                AdminData.SetDataInTx(data, resync);
                if (data.Length > 0)
                {
                    return data[0];
                }
            }
            return null;

        }

        /// <summary>
        /// Actualiza un array de datatabbles.
        /// </summary>
        /// <param name="data">Array de datatables origen</param>
        [Obsolete(setDataObsoleteMessage)]
        public static DataTable SetData(params object[] data)
        {
            // Each argument must be a DataTable, because SetDataInTx casts every item and the
            // first one is cast on return.
            if (data != null)
            {
                AdminData.SetDataInTx(data, false);
                if (data.Length > 0)
                {
                    return (DataTable)data[0];
                }
            }
            return null;
         }

        /// <summary>
        /// Turns a single row into a delete: the row is imported into an empty copy of its table,
        /// accepted so it reads as unchanged with its current values as the original version, then
        /// deleted so the save builds a delete keyed on those values.
        /// </summary>
        public static void DeleteData(string entity, DataRow dtrData)
        {
            DataTable dtData = dtrData.Table.Clone();
            dtData.ImportRow(dtrData);
            dtData.Rows[0].AcceptChanges();
            dtData.TableName = entity;
            dtData.Rows[0].Delete();
            AdminData.SetData(dtData, false);

        }

        /// <summary>
        /// Builds a one-row table holding just the primary key columns and values, then deletes
        /// that row. Values are matched by position to the key columns in schema order, so a
        /// composite key needs all values in that order; fewer values than key columns throws
        /// IndexOutOfRangeException.
        /// </summary>
        public static void DeleteData(string entity, params object[] primaryKeyValues)
        {
            EntityInfo entityInfo = GetEntityInfo(entity);

            TableColumn[] primaryKeyColumns = GetApplicationTableSchema(entityInfo.Table).PrimaryKey;

            DataTable dtData = new DataTable();
            for (int i = 0; i < primaryKeyColumns.Length; i++)
            {
                dtData.Columns.Add(primaryKeyColumns[i].ColumnName, primaryKeyColumns[i].DataType);
            }
            
            DataRow row = dtData.NewRow();
            for (int i = 0; i <= primaryKeyColumns.Length - 1; i++)
            {
                row[primaryKeyColumns[i].ColumnName] = primaryKeyValues[i];
            }
            
            dtData.Rows.Add(row);

            dtData.Rows[0].AcceptChanges();
            dtData.TableName = entity;
            dtData.Rows[0].Delete();
            AdminData.SetData(dtData);
        }

        public static System.Data.Common.DbConnection GetSystemConnection()
        {
            return SourceAdminData.GetConnection(AdminData.GetSystemConnectionString());
        }
        /// <summary>
        /// Devuelve un objeto IDbCommand genérico.
        /// </summary>
        public static System.Data.Common.DbCommand GetCommand()
        {
            return SourceAdminData.GetEmptyCommand();
        }

        /// <summary>
        /// Reads and validates System.config. A missing file, XML that will not deserialize, or an
        /// empty ConnectionString each throw, with the deserialization error kept as the inner
        /// exception.
        /// </summary>
        private static Configuration ReadSystemConfigFile()
        {
            string fileName = GetSystemConfigFileName();
            if (!File.Exists(fileName))
            {
                throw new Exception(@"No se ha encontrado el fichero de conexión a la Base de Datos de Sistema: " + fileName);
            }

            Configuration result;
            try
            {
                result = Global.DeserializeFromXmlFile<Configuration>(fileName);
            }
            catch (Exception ex)
            {
                throw new SystemException("El Fichero de configuración de datos (System.Config) no está correctamente configurado.", ex);
            }
            if (result == null || string.IsNullOrEmpty(result.ConnectionString.Value))
            {
                throw new SystemException(@"El Fichero de configuración de datos (System.Config) no está correctamente configurado. La cadena ConnectionString no puede ser nula.");
            }
            return result;
        }

        /// <summary>
        /// Crea una instancia de una clase que implementa IAdminData a partir de name provider y ensamblado contenidos en config
        /// </summary>
        /// <param name="oConfg">Archivo de configuración</param>
        /// <returns></returns>
        static IAdminData CreateSourceAdmindataInstance(Configuration oConfg)
        {
            if (m_DesignMode)
            {
                string path = GetDesigntimeFolder();
                Assembly asm = Assembly.LoadFrom(Path.Combine(path, oConfg.DBProviderAssembly.Value + ".dll"));
                return (IAdminData)asm.CreateInstance(oConfg.DBProviderClass.Value, true);

            }
            return (IAdminData)Assembly.Load(oConfg.DBProviderAssembly.Value).
                CreateInstance(oConfg.DBProviderClass.Value, true);
        }

        /// <summary>
        /// Design mode only: reads the System.config folder from the registry and throws when the
        /// value is missing or empty.
        /// </summary>
        private static string GetDesigntimeFolder()
        {
            string path = (string)RegistryHelper.ReadFromExpertisRegistry(
                @"SOFTWARE\Cyrinex\Expertis", "SystemConfigPath");
            if (string.IsNullOrEmpty(path))
            {
                throw new Exception("La aplicación está en modo de diseño pero no se ha encontrado en el registro de Windows la clave que indica la ubicación del fichero System.config");
            }
            return path;
        }

        /// <summary>
        /// Devuelve la cadena de conexión a la base de datos de administración.
        /// </summary>
        /// <param name="reset">Indica si se debe recargar el fichero System.config</param>
        public static string GetSystemConnectionString(bool reset = false)
        {
            if (reset)
                SystemConfiguration = null;

            return SystemConfiguration.ConnectionString.Value;
        }

        private static string GetSystemConfigFileName()
        {
            if (m_DesignMode)
            {
                return Path.Combine(GetDesigntimeFolder(), "System.config");
            }
            return Path.Combine(Global.GetServerAppPath(), "System.config");
        }

        public static string GetConnectionString()
        {
            return GetConnectionInfo().ConnectionString;
        }

        /// <summary>
        /// A connection set on the current thread takes precedence over the session's database, so
        /// background work that called SetCurrentConnection uses that database.
        /// </summary>
        public static ConnectionInfo GetConnectionInfo()
        {
            if (ThreadContext.CurrentConnection != null)
            {
                return GetConnectionInfo(ThreadContext.CurrentConnection.DatabaseId);
            }

            TokenInfo sessionInfo = AdminData.GetSessionInfo();
            return GetConnectionInfo(sessionInfo.DataBase.DataBaseID);
        }

        /// <summary>
        /// On a miss the whole cache is rebuilt, not just the missing entry. A key still missing
        /// after the rebuild makes the indexer throw KeyNotFoundException, which is turned into a
        /// translated message with the id in quotes.
        /// </summary>
        public static ConnectionInfo GetConnectionInfo(Guid dataBaseID)
        {
            ConnectionInfo dbInfo;
            lock (s_SystemDataBaseCacheByID)
            {
                if (!s_SystemDataBaseCacheByID.TryGetValue(dataBaseID, out dbInfo))
                {
                    AdminData.FillDataBaseCache();
                    try
                    {
                        dbInfo = s_SystemDataBaseCacheByID[dataBaseID];
                    }
                    catch (KeyNotFoundException)
                    {
                        throw new Exception(AdminData.GetMessageText("No se encontró información de la conexión para la base de datos con el identificador ") + Global.Quoted(dataBaseID.ToString()));
                    }
                }
            }
            return dbInfo;
        }

        /// <summary>
        /// Searches by database name, ignoring case, and rebuilds the cache at most once when
        /// nothing matches; a name still unknown after the rebuild throws.
        /// </summary>
        public static ConnectionInfo GetConnectionInfo(string databaseName)
        {
            ConnectionInfo dbInfo;
            lock (s_SystemDataBaseCacheByID)
            {
                dbInfo = s_SystemDataBaseCacheByID.Values
                    .FirstOrDefault(db => db.DataBase.Equals(databaseName, StringComparison.InvariantCultureIgnoreCase));

                if (dbInfo == null)
                {
                    AdminData.FillDataBaseCache();
                    dbInfo = s_SystemDataBaseCacheByID.Values
                        .FirstOrDefault(db => db.DataBase.Equals(databaseName, StringComparison.InvariantCultureIgnoreCase));
                }
            }

            if (dbInfo == null)
            {
                throw new Exception(AdminData.GetMessageText("No se encontró información de la conexión para la base de datos con el nombre ") + Global.Quoted(databaseName));
            }
            return dbInfo;
        }

        /// <summary>
        /// Actualiza la información de las bases de datos en caché.
        /// </summary>
        private static void FillDataBaseCache()
        {
            lock (s_SystemDataBaseCacheByID)
            {
                s_SystemDataBaseCacheByID.Clear();

                List<DataBase> dataBases = AdminData.GetListOf<DataBase>(system: true);
                foreach (DataBase db in dataBases)
                {
                    var connStr = SourceAdminData.DecryptPassword(db.ConnectionString);
                    ConnectionInfo info = new ConnectionInfo(db.IDBasedatos, db.BaseDatos, connStr);
                    s_SystemDataBaseCacheByID.Add(db.IDBasedatos, info);
                }
            }
        }

        /// <summary>
        /// Token data can be set once per thread context; a second call throws instead of replacing
        /// the session already attached to the thread.
        /// </summary>
        public static void SetContextTokenInfo(TokenInfo tokenInfo)
        {
            if (ThreadContext.CurrentTokenInfo != null)
            {
                throw new SystemException("No se puede reemplazar la información de sesión del hilo de ejecución.");
            }

            ThreadContext.CurrentTokenInfo = tokenInfo;
        }

        public static void SetCurrentConnection(string databaseName)
        {
            var info = GetConnectionInfo(databaseName);
            ConnectionManager.SetCurrentConnection(info);
        }

        public static void SetCurrentConnection(Guid databaseID)
        {
            var info = GetConnectionInfo(databaseID);
            ConnectionManager.SetCurrentConnection(info);
        }

        public static void SetSystemDbAsCurrentConnection()
        {
            ConnectionManager.SetSystemDBAsCurrentConnection();
        }

        public static SessionConnection GetSessionConnection()
        {
            return ConnectionManager.GetConnection(system: false);
        }

        public static Guid? CurrentTansactionId
        {
            get { return ConnectionManager.CurrentTansactionId; }
        }

        [Obsolete("Conservado por compatibilidad. Se recomienda utilizar SetCurrentConnection")]
        public static void SetSessionConnection(string databaseName)
        {
            ConnectionManager.SetCurrentConnection(GetConnectionInfo(databaseName));
        }

        /// <summary>
        /// Returns an empty table whose columns are the entity's key columns with their types,
        /// ready to be filled with key values.
        /// </summary>
        public static DataTable GetPrimaryKeyTable(string entity)
        {
            DataTable dataTable = new DataTable();
            foreach (TableColumn column in GetPrimaryKey(entity))
            {
                dataTable.Columns.Add(column.ColumnName, column.DataType);
            }

            return dataTable;
        }

        public static TableColumn[] GetPrimaryKey(String entity)
        {
            EntityInfo entityInfo = GetEntityInfo(entity);

            TableSchema tableSchema = GetApplicationTableSchema(entityInfo.Table);
            return tableSchema.PrimaryKey;
        }

        /// <summary>
        /// Loads a schema by running a query with FilterItem.Empty in schema mode and caches it
        /// under the table name. The load runs inside the lock, so concurrent first requests wait
        /// and the schema is read once. A null or empty name returns null.
        /// </summary>
        public static TableSchema GetApplicationTableSchema(string tableName)
        {
            TableSchema result = null;
            lock (s_ApplicationTableSchemaCache)
            {
                if (!string.IsNullOrEmpty(tableName) && !s_ApplicationTableSchemaCache.TryGetValue(tableName, out result))
                {
                    var dataTable = GetData(tableName, FilterItem.Empty, withSchema: true);
                    dataTable.TableName = tableName;
                    result = TableSchema.FromDataTable(dataTable);
                    s_ApplicationTableSchemaCache.Add(tableName, result);
                }
            }
            return result;
        }

        /// <summary>
        /// Same lazy load as the application schema cache but against the system database.
        /// </summary>
        public static TableSchema GetSystemTableSchema(string tableName)
        {
            TableSchema result = null;
            if (!string.IsNullOrEmpty(tableName) && !s_SystemTableSchemaCache.TryGetValue(tableName, out result))
            {
                var dataTable = GetData(tableName, FilterItem.Empty, withSchema: true, useSystemDB: true);
                dataTable.TableName = tableName;
                result = TableSchema.FromDataTable(dataTable);
                s_SystemTableSchemaCache.Add(tableName, result);
            }
            return result;
        }

        public static DataTable GoToRecord(DataTable currentPosition, string view, DataProviderActions recordNavigate, IFilter filter = null, ProfileFilter profileFilter = null)
        {
            return SourceAdminData.GoToRecord(currentPosition, view, recordNavigate, filter, profileFilter);
        }

        [Obsolete("El método SetSessionDataBase no es compatible con Azure")]
        public static void SetSessionDataBase(String dataBase)
        {
            DbConnection conn = GetSessionConnection().Connection;
            if (conn == null)
            {
                throw new Exception(AdminData.GetMessageText("No existe ninguna conexión a base de datos para la sesión en curso"));
            }

            conn.ChangeDatabase(dataBase);
        }

        [Obsolete("El método SetSessionDataBase no es compatible con Azure")]
        public static void SetSessionDataBase(Guid dataBaseID)
        {
            ConnectionInfo connInfo = AdminData.GetConnectionInfo(dataBaseID);
            AdminData.SetSessionDataBase(connInfo.DataBase);
        }

        public static string GetSessionDataBase()
        {
            DbConnection conn = AdminData.GetSessionConnection().Connection;
            if (conn == null)
            {
                throw new Exception(AdminData.GetMessageText("No existe ninguna conexión a base de datos para la sesión en curso"));
            }
            return conn.Database;
        }

        /// <summary>
        /// Switching database runs in a fixed order: the choice is stored for the user, the profile
        /// is reloaded and copied into the session token, the application state is rewritten from
        /// the updated token, and the connection is reset to the new database. The profile query
        /// must return a row, since the first row is read directly.
        /// </summary>
        public static TokenInfo SetDataBase(Guid databaseID)
        {
            Session session = SessionManager.GetSession();

            SourceAdminData.ExecuteNonQuerySys("SetDataBase", databaseID, session.TokenInfo.UserID);
            DataTable userProfile = SourceAdminData.ExecuteSys("GetUserProfile", session.TokenInfo.UserID);
            AdminData.CopyLoginData(session.TokenInfo, userProfile.Rows[0]);
            UpdateAppState(session);
            ConnectionManager.ResetCurrentConnection(session.TokenInfo);

            return session.TokenInfo;
        }

        public static DataTable GetUserDataBases()
        {
            TokenInfo sessionInfo = SessionManager.GetSessionInfo();
            return SourceAdminData.ExecuteSys("GetUserDatabases", sessionInfo.UserID);
        }

        public static Boolean ExistsTX()
        {
            return AdminData.GetSessionConnection().Transaction != null;
        }

        public static void BeginTx()
        {
            ConnectionManager.BeginTx();
        }

        public static void CommitTx()
        {
            CommitTx(false);
        }

        /// <summary>
        /// The transaction id is read before the commit call, so listeners receive the id of the
        /// transaction that just ended. Listeners are notified only when ConnectionManager.CommitTx
        /// returns true.
        /// </summary>
        public static void CommitTx(bool forceCommit)
        {
            var transactionId = ConnectionManager.CurrentTansactionId;
            if (ConnectionManager.CommitTx(forceCommit))
            {
                NotifyTransactionEnd(transactionId, true);
            }
        }

        /// <summary>
        /// Rollback notifies listeners every time, using the id read beforehand; with no current
        /// transaction the id is null and no listener is called.
        /// </summary>
        public static void RollBackTx()
        {
            var transactionId = ConnectionManager.CurrentTansactionId;
            ConnectionManager.RollBackTx();
            NotifyTransactionEnd(transactionId, false);
        }

        private static void NotifyTransactionEnd(Guid? transactionID, bool commit)
        {
            if (transactionID.HasValue)
            {
                for (int i = 0; i < s_transactionEndNotifyList.Count; i++)
				{
                    s_transactionEndNotifyList[i](transactionID.Value, commit);
                }
            }
        }

        [Obsolete("El método RollBackTx siempre ejecuta el rollback de la transacción, por lo que esta sobrecarga carece de utilidad")]
        public static void RollBackTx(Boolean forceRollBack)
        {
            AdminData.RollBackTx();
        }

        /// <summary>
        /// Builds an OR of per-row AND groups over the given key columns. For two rows with Id 1
        /// and Id 2 it gives (Id = 1) OR (Id = 2). A null or empty collection returns
        /// FilterItem.Empty.
        /// </summary>
        private static IFilter BuildWhereCondition(DataRowCollection sources, TableColumn[] primaryKeys)
        {
            if (sources == null || sources.Count == 0)
            {
                return FilterItem.Empty;
            }

            Filter filter = new Filter(FilterUnionOperator.Or);
            foreach (DataRow source in sources)
            {
                Filter subFilter = new Filter();
                foreach (TableColumn column in primaryKeys)
                {
                    subFilter.Add(column.ColumnName, FilterOperator.Equal, source[column.ColumnName], column.DataType);
                }
                filter.Add(subFilter);
            }

            return filter;
        }

        /// <summary>
        /// Like the key version but uses every column of each row's table and returns the condition
        /// already composed as text by the provider.
        /// </summary>
        private static string BuildWhereCondition(DataRowCollection sources)
        {
            Filter filter = new Filter(FilterUnionOperator.Or);
            foreach (DataRow source in sources)
            {
                Filter subFilter = new Filter();
                foreach (DataColumn column in source.Table.Columns)
                {
                    subFilter.Add(column.ColumnName, FilterOperator.Equal, source[column.ColumnName], column.DataType);
                }
                filter.Add(subFilter);
            }

            return AdminData.ComposeFilter(filter);
        }

        public static string ComposeFilter(IFilter filter)
        {
            return SourceAdminData.ComposeFilter(filter);
        }

        /// <summary>
        /// Empties all four caches. Each is refilled on its next use.
        /// </summary>
        public static void ClearSystemCache()
        {
            ApplicationEntityCache.Clear();
            s_ApplicationTableSchemaCache.Clear();
            s_SystemTableSchemaCache.Clear();
            s_SystemDataBaseCacheByID.Clear(); 
        }

        /// <summary>
        /// Uses the language of the current session when there is one; without a session the
        /// language id keeps its default value.
        /// </summary>
        public static String GetMessageText(String message)
        {
            Session session = SessionManager.GetSession(false);
            Guid tokenLanguageId = Guid.Empty;
            if (session != null && session.TokenInfo != null)
            {
                tokenLanguageId = session.TokenInfo.LanguageId;
            }
            return GetMessageText(message, tokenLanguageId);
        }


        /// <summary>
        /// Translations are keyed by a 32-bit hash of the message text plus the language id, so any
        /// change to the text, even whitespace, misses the translation. When no row matches, or the
        /// text is empty, the original text is returned.
        /// </summary>
        public static String GetMessageText(String message, Guid languageID)
        {
            if (!string.IsNullOrEmpty(message))
            {
                Filter filter = new Filter();
                filter.Add(new NumberFilterItem("IDMessage",  StringExtensions.GetHashCode32(message)));
                filter.Add(new GuidFilterItem("IDIdioma", languageID));

                var messages = GetListOf<Messages>(filter, system: true).FirstOrDefault();
                if (messages != null)
                {
                    return messages.Traduccion;
                }
            }

            return message;
        }

        /// <summary>
        /// A null program is stored as DBNull.Value, which clears the user's initial program.
        /// </summary>
        public static void SetInitialProgram(Guid? programID)
        {
            TokenInfo sessionInfo = AdminData.GetSessionInfo();
            if (programID != null)
            {
                SourceAdminData.ExecuteNonQuerySys("SetInitialProgram", sessionInfo.UserID, programID);
            }
            else
            {
                SourceAdminData.ExecuteNonQuerySys("SetInitialProgram", sessionInfo.UserID, DBNull.Value);
            }
        }

        public static void UpdateAppState(Guid token)
        {
            SourceAdminData.ExecuteNonQuerySys("DeleteAppState", token);
        }

        /// <summary>
        /// Stores the whole session state for this token in the system database. Token, database,
        /// group and enterprise must be set, as they are dereferenced here.
        /// </summary>
        private static void UpdateAppState(Session session)
        {
           SourceAdminData.ExecuteNonQuerySys("SetAppState",
                session.TokenInfo.Token,
                session.TokenInfo.ProductId,
                session.TokenInfo.UserName,
                session.TokenInfo.UserID,
                session.TokenInfo.Machine,
                session.TokenInfo.DataBase.DataBaseID,
                session.TokenInfo.LoginDate,
                session.TokenInfo.LanguageId,
                session.TokenInfo.Group.GroupId,
                session.TokenInfo.Enterprise.EnterpriseID,
                session.TokenInfo.IDMenu,
                session.TokenInfo.ApplicationName);
        }

        static AppConfig sAppConfig;

        /// <summary>
        /// Created once on first use; RefreshAppConfig resets the same instance instead of creating
        /// a new one.
        /// </summary>
        public static AppConfig GetAppConfig()
        {
            if (sAppConfig == null)
            {
                sAppConfig = new AppConfig();
            }
            return sAppConfig;
        }
        
        public static void RefreshAppConfig()
        {
            GetAppConfig().Reset();
        }

        public static DataTable GetEnums()
        {
            Guid languageID = AdminData.GetSessionInfo().LanguageId;
            return SourceAdminData.ExecuteSys("GetUserEnumerates", languageID);
        }

        /// <summary>
        /// Expands rows with several copies before the bulk copy: a row with NumberOfCopies 3 is
        /// set to 1 and two new rows with 2 and 3 are appended. The count is read before the loop,
        /// so appended rows are not expanded again. NumberOfCopies must be an int column, because
        /// the value is cast directly.
        /// </summary>
        public static void InsertAssistantTable(DataTable table)
        {
            if ((table != null) && (table.Rows.Count > 0))
            {
                int numberOfCopiesColumnPosition = table.Columns["NumberOfCopies"].Ordinal;
                int count = table.Rows.Count;
                for (int j = 0; j < count; j++)
                {
                    DataRow row = table.Rows[j];
                    int copies = (int)row[numberOfCopiesColumnPosition];
                    if (copies > 1)
                    {
                        row[numberOfCopiesColumnPosition] = 1;
                        object[] values = row.ItemArray;
                        for (int i = 2; i <= copies; i++)
                        {
                            values[numberOfCopiesColumnPosition] = i;
                            table.Rows.Add(values);
                        }
                    }
                }

                // The bulk copy target is taken from the table name, so the name is set here
                // regardless of what the caller used.
                table.TableName = "xPrintingAuxiliarTable";
                SourceAdminData.BulkCopy(table);
            }
        }

        public static void DeleteAssistantTable(Guid processGUID)
        {
            if (!processGUID.Equals(Guid.Empty))
            {
                AdminData.Execute("sp_DeleteImpresionAuxiliar", false, processGUID);
            }
        }

        /// <summary>
        /// Sets the Forze flag on the job row in the system database; the job id is written into
        /// the SQL text in quotes.
        /// </summary>
        public static void AsynchronousJobForze(Guid jobId)
        {
            string request = "Update xJob set Forze = 1 where IDJob = " + Global.Quoted(jobId.ToString());
            AdminData.Execute(request, useSystemDB:true);
        }

        /// <summary>
        /// Builds the job and its schedule from the request. When no assembly is given, the
        /// entity's assembly path is reduced to its file name without extension, for example
        /// "C:\bin\Ventas.dll" becomes "Ventas"; when no class is given, the entity's full name is
        /// used. User, database, authentication and enterprise come from the session when the
        /// request has no user id. Both rows are saved in one transaction, and the method returns
        /// true or throws.
        /// </summary>
        public static bool AddAsynchronousJob(JobRequest jobRequest)
        {
            SystemDataObjects.Job job = new SystemDataObjects.Job();
            job.IDJob = jobRequest.Job.IdJob;
            job.Method = jobRequest.Job.MethodName;
            job.JobDesc = jobRequest.Job.JobDesc;
            job.Priority = (int)jobRequest.Job.Priority;

            if (jobRequest.Assembly != null)
            {
                job.Assembly = jobRequest.Assembly;
            }
            else
            {
                string entityAssembly = GetEntityInfo(jobRequest.Job.Entity).Assembly;
                if (entityAssembly == null)
                {
                    throw new Exception(Global.ParseFormatString(
                        AdminData.GetMessageText(
                            "No existe información del ensamblado asociado a la entidad |. Revisar la información asociada a dicha entidad."),
                        jobRequest.Job.Entity));
                }
                else
                {
                    job.Assembly = Path.GetFileNameWithoutExtension(Path.GetFileName(entityAssembly));
                }
            }

            if (jobRequest.Class != null)
            {
                job.Class = jobRequest.Class;
            }
            else
            {
                job.Class = AdminData.GetEntityInfo(jobRequest.Job.Entity).FullName;
            }

            job.JobState = 0;

            if (jobRequest.UserID == Guid.Empty)
            {
                job.IDUsuario = AdminData.GetSessionInfo().UserID;
                job.IDDataBase = AdminData.GetSessionInfo().DataBase.DataBaseID;
                job.IDAutentication = (int)AdminData.GetSessionInfo().Authentication;
                job.IDEnterprise = AdminData.GetSessionInfo().Enterprise.EnterpriseID;
            }
            else
            {
                job.IDUsuario = jobRequest.UserID;
                job.IDDataBase = jobRequest.DataBaseID;
                job.IDAutentication = (int)jobRequest.Authentication.Authentication;
                job.IDEnterprise = jobRequest.Authentication.EnterpriseID;
            }
            job.Parameter = (byte[])Global.SerializeParam(jobRequest.Job.Parameters);

            SystemDataObjects.JobSchedule schedule = new SystemDataObjects.JobSchedule();
            schedule.ID = Guid.NewGuid();
            schedule.IdJob = jobRequest.Job.IdJob;
            if (jobRequest.Schedule.Name == null)
            {
                // A missing schedule name is set from the job description on the request object
                // itself, so the caller sees the change.
                jobRequest.Schedule.Name = job.JobDesc;
            }
            schedule.ScheduleName = jobRequest.Schedule.Name;
            schedule.ScheduleType = (int)jobRequest.Schedule.Type;
            schedule.Occurs = (int)jobRequest.Schedule.Occurs;
            schedule.Daily = jobRequest.Schedule.OccursDaily;
            schedule.WeeklyEvery = jobRequest.Schedule.OccursWeeklyEvery;
            schedule.WeeKlyDay = (int)jobRequest.Schedule.OccursWeeklyDay;
            schedule.ExecDate = jobRequest.Schedule.ExecDate;
            schedule.Priority = (int) jobRequest.Schedule.Priority;

            AdminData.BeginTx();
            try
            {
                AdminData.SetData(job);
                AdminData.SetData(schedule);
                AdminData.CommitTx();
            }

            catch
            {
                AdminData.RollBackTx();
                throw;
            }

            return true;
        }

        /// <summary>
        /// Creates a view named from a new GUID plus the view name in brackets, for example
        /// "vVentas" gives "[&lt;guid&gt;vVentas]". The profile criteria may return a source name
        /// or a full select; a bare source is turned into "select * from". The bracketed name is
        /// returned for DropReportHorizontalFilterView.
        /// </summary>
        public static string CreateReportHorizontalFilterView(string viewName, ProfileFilter profile)
        {
            string guid = "[" + Guid.NewGuid().ToString() + viewName + "]";
            string sentence = SourceAdminData.SetProfileCriteria(viewName, profile);
            if (!sentence.TrimStart().StartsWith("select ", StringComparison.InvariantCultureIgnoreCase))
            {
                sentence = "select * from " + sentence;
            }

            sentence = "CREATE VIEW " + guid + "\r\n AS\r\n" + sentence;
            AdminData.Execute(sentence, ExecuteCommand.ExecuteNonQuery, false);
            return guid;
        }

        public static void DropReportHorizontalFilterView(string viewName)
        {
            AdminData.Execute("Drop View " + viewName, ExecuteCommand.ExecuteNonQuery, false);
        }

        /// <summary>
        /// Loads the configured assembly file and class on each call and uses it as ICryptoService.
        /// If either setting is empty, the value is returned unchanged. In design mode the file is
        /// looked up in the registry folder instead of the server path. A class that does not
        /// implement ICryptoService throws.
        /// </summary>
        public static string Encrypt(string value )
        {
            string className = SystemConfiguration.CryptoAssembly.Value;
            string methodName = SystemConfiguration.CryptoClass.Value;

            // Si no están creadas las variables para la encriptación devolvemos
            // el valor sin encriptar
            if (string.IsNullOrEmpty(className) || string.IsNullOrEmpty(methodName))
            {
                return value;
            }

            var serverPath = Global.GetServerAppPath();
            if (AdminData.DesignMode)
            {
                serverPath = AdminData.GetDesigntimeFolder();
            }

            var assembly = Global.LoadAssembly(Path.Combine(serverPath, className));
            var result = assembly.CreateInstance(methodName, true) as ICryptoService;
            if (result != null) return result.Encrypt(value);

            throw new Exception(@"El objeto proveedor de encriptación no implementa la interface esperada.");
        }

        public static void RegisterBadLogin(Guid userID)
        {
            SourceAdminData.ExecuteNonQuerySys("SetBadLogin", userID);
        }

        public static void ClearBadLogins(Guid userID)
        {
            SourceAdminData.ExecuteNonQuerySys("ClearBadLogins", userID);
        }

        /// <summary>
        /// The new password is encrypted first so it can be compared with the stored history, whose
        /// values are trimmed before comparison. Reuse of any past password throws; otherwise the
        /// encrypted password is stored with today's date.
        /// </summary>
        public static void SetUserPassword(Guid userID, String newPassword)
        {
            newPassword = Encrypt(newPassword);

            // Comprobación pass usadas en el pasado
            DataTable passwords = AdminData.GetData("xUserPassword", new GuidFilterItem("IDUsuario", userID), useSystemDB: true);
            foreach (DataRow dr in passwords.Rows)
            {
                if (newPassword.CompareTo(dr["Pwd"].ToString().Trim()) == 0)
                {
                    throw new Exception("Se está intentando utilizar una contraseña que ya ha sido utilizada en el pasado.");
                }
            }

            SourceAdminData.ExecuteNonQuerySys("SetUserPassword", userID, newPassword, DateTime.Today);
        }

        /// <summary>
        /// Reading consumes the value: it is removed after being read, and a missing key returns
        /// null because the Hashtable indexer returns null for unknown keys.
        /// </summary>
        public static object GetSessionData(object key)
        {
            Session session = SessionManager.GetSession();
            if (session.SessionData != null)
            {
                object result = session.SessionData[key];
                session.SessionData.Remove(key);
                return result;
            }
            return null;
        }

        /// <summary>
        /// Creates the session store on first use. Hashtable.Add throws when the key already
        /// exists, so a value must be read through GetSessionData before the same key is set again.
        /// </summary>
        public static void SetSessionData(object key, object value)
        {
            Session session = SessionManager.GetSession();
            if (session.SessionData == null)
                session.SessionData = new System.Collections.Hashtable();
            session.SessionData.Add(key, value);
        }

        /// <summary>
        /// Replaces nulls with 0 in the ten quantity columns before the bulk copy. All ten columns
        /// must exist, since a missing name makes the Columns indexer return null and reading
        /// Ordinal then throws.
        /// </summary>
        public static void SaveServerChecks(DataTable checks)
        {
            int ixMarc1 = checks.Columns["CantidadMarca1"].Ordinal;
            int ixMarc2 = checks.Columns["CantidadMarca2"].Ordinal;
            int ixMarc3 = checks.Columns["CantidadMarca3"].Ordinal;
            int ixMarc4 = checks.Columns["CantidadMarca4"].Ordinal;
            int ixMarc5 = checks.Columns["CantidadMarca5"].Ordinal;
            int ixMarc6 = checks.Columns["CantidadMarca6"].Ordinal;
            int ixMarc7 = checks.Columns["CantidadMarca7"].Ordinal;
            int ixMarc8 = checks.Columns["CantidadMarca8"].Ordinal;
            int ixMarc9 = checks.Columns["CantidadMarca9"].Ordinal;
            int ixMarc10 = checks.Columns["CantidadMarca10"].Ordinal;

            for (int i = 0; i < checks.Rows.Count; i++)
            {
                DataRow row = checks.Rows[i];

                if (row.IsNull(ixMarc1)) row[ixMarc1] = 0;
                if (row.IsNull(ixMarc2)) row[ixMarc2] = 0;
                if (row.IsNull(ixMarc3)) row[ixMarc3] = 0;
                if (row.IsNull(ixMarc4)) row[ixMarc4] = 0;
                if (row.IsNull(ixMarc5)) row[ixMarc5] = 0;
                if (row.IsNull(ixMarc6)) row[ixMarc6] = 0;
                if (row.IsNull(ixMarc7)) row[ixMarc7] = 0;
                if (row.IsNull(ixMarc8)) row[ixMarc8] = 0;
                if (row.IsNull(ixMarc9)) row[ixMarc9] = 0;
                if (row.IsNull(ixMarc10)) row[ixMarc10] = 0;
            }

            SourceAdminData.BulkCopy(checks);
        }

        public static void DeleteServerChecks(Guid processId, FilterType type)
        {
            SourceAdminData.DeleteServerChecks(processId, type);
        }

        public static IList<DBField> GetDBFields()
        {
            return SourceAdminData.GetDBFields();
        }

        public static IList<DBRelation> GetDBRelations()
        {
            return SourceAdminData.GetDBRelations();
        }

        public static TDataObject GetSystemDataObject<TDataObject>(IFilter filter) where TDataObject : IDataObject
        {
            return AdminData.GetListOf<TDataObject>(filter, system: true).FirstOrDefault();
        }

        public static List<T> GetListOf<T>(bool system = false) where T : IDataObject
        {
            return AdminData.GetListOf<T>(filter: null, system: system);
        }

        public static List<T> GetListOf<T>(IFilter filter, string orderBy = null, bool system = false) where T : IDataObject
        {
            return AdminData.GetListOf(typeof(T), filter, orderBy, system) as List<T>;
        }

        /// <summary>
        /// Builds a select from the type's cached column list and table name, adds the filter's
        /// parameters to the command, and reads the rows into a typed list. The select list and the
        /// fill delegate come from the same cached ReadProperties, so column positions line up.
        /// </summary>
        public static IList GetListOf(Type tp, IFilter filter, string orderBy = null, bool system = false)
        {
            ReadProperties readerProperties = GetReadProperties(tp);
            FillMethod fillMethod = readerProperties.FillMethod;
            SelectBuilder builder = SourceAdminData.GetSelectBuilder();
            builder.Filter = filter;
            builder.TableView = readerProperties.Table;
            if (!string.IsNullOrEmpty(orderBy))
            {
                builder.AddMultipleOrderByItems(orderBy);
            }
            builder.AddMultipleSelectItems(readerProperties.SelectSql);
            using (DbCommand cmd = AdminData.GetCommand())
            {
                cmd.CommandText = builder.GenerateSentence();
                builder.AddParameters(cmd.Parameters);
                return GetListOf(tp, fillMethod, cmd, system);
            }
        }

        public static List<T> GetListOfFromSp<T>(String storedProc, bool system, params object[] parameters) where T : IDataObject
        {
            return AdminData.GetListOfFromSp(typeof(T), storedProc, system, parameters) as List<T>;
        }

        public static IList GetListOfFromSp(Type tp,String storedProc, bool system, params object[] parameters)
        {
            ReadProperties readerProperties = GetReadProperties(tp);
            FillMethod fillMethod = readerProperties.FillMethod;

            using (DbCommand cmd = SourceAdminData.GetCommand(storedProc, 1, parameters))
            {
                return GetListOf(tp, fillMethod, cmd, system);
            }
        }

        /// <summary>
        /// Creates a List of the given type at runtime, which lets GetListOf&lt;T&gt; cast the
        /// result to List&lt;T&gt;. The command is bound to the current connection and transaction
        /// for the chosen database, opened if closed, and given a timeout of 0, which ADO.NET
        /// treats as no limit. Each object is marked Unchanged so SetData skips it until it is
        /// edited.
        /// </summary>
        private static IList GetListOf(Type tp, FillMethod fillMethod, DbCommand command, bool system)
        {
            var genericList = typeof(List<>);
            var genericType = genericList.MakeGenericType(new Type[] { tp });
            IList result = (IList)Activator.CreateInstance(genericType);

            SessionConnection conn = ConnectionManager.GetConnection(system);
            command.Connection = conn.Connection;
            command.Transaction = conn.Transaction;
            command.CommandTimeout = 0;
            if (command.Connection.State == ConnectionState.Closed)
            {
                command.Connection.Open();
            }

            using (DbDataReader reader = command.ExecuteReader())
            {
                while (reader.Read())
                {
                    IDataObject dataObject = (IDataObject)fillMethod(reader);
                    dataObject.SetState(DataObjectState.Unchanged);
                    result.Add(dataObject);
                }
            }
            return result;
        }

        /// <summary>
        /// Builds the fill delegate, select list and table name for a type once, under a lock, and
        /// reuses them; properties are read once so all three use the same property order.
        /// </summary>
        private static ReadProperties GetReadProperties(Type tp)
        {
            ReadProperties readerProperties = null;
            lock (fillMethodDict)
            {
                if (!fillMethodDict.TryGetValue(tp, out readerProperties))
                {
                    readerProperties = new ReadProperties();

                    var dbProps = tp.GetProperties(PropertyBindingFlags);
                    readerProperties.FillMethod = BuildFillMethod(tp, dbProps);
                    readerProperties.SelectSql = BuildSelectSQL(tp, dbProps);
                    readerProperties.Table = DataObjectTableName(tp);
                    fillMethodDict.Add(tp, readerProperties);
                }
            }
            return readerProperties;
        }

        /// <summary>
        /// Same rules as the DataRow version but values come from properties that have a
        /// ColumnAttribute, and originals from GetOriginal(). For a deleted object without an
        /// original copy, the current key values are used. Audit columns are added only when
        /// something changed and the object is not being deleted.
        /// </summary>
        private static UpdateInfo GetUpdateInfo(IDataObject data)
        {
            var dataType = data.GetType();
            UpdateInfo updateInfo = new UpdateInfo(AdminData.DataObjectTableName(dataType), data.State);
            UpdateInfoList auditUpdateList = new UpdateInfoList();

            foreach (PropertyInfo prop in dataType.GetProperties(PropertyBindingFlags))
            {
                ColumnAttribute columnAttribute = GetColumnAttribute(prop);
                if (columnAttribute != null)
                {
                    if (AuditFields.IsAuditField(columnAttribute.ColumnName))
                    {
                        AddAuditField(auditUpdateList, columnAttribute.ColumnName, updateInfo.State);
                    }
                    else
                    {
                        var propertyValue = CleanValue(prop.GetValue(data, null));

                        switch (data.State)
                        {
                            case DataObjectState.Modified:
                                var originalValue = prop.GetValue(data.GetOriginal(), null);
                                if (Global.AreDifferents(propertyValue, originalValue))
                                {
                                    updateInfo.NewValues.Add(columnAttribute.ColumnName, propertyValue);
                                    if (!columnAttribute.IsPrimaryKey && columnAttribute.IsComparable)
                                    {
                                        updateInfo.OldValues.Add(columnAttribute.ColumnName, originalValue);
                                    }
                                }

                                if (columnAttribute.IsPrimaryKey)
                                {
                                    updateInfo.KeyValues.Add(columnAttribute.ColumnName, originalValue);
                                }
                                break;
                            case DataObjectState.New:
                                if (propertyValue != null)
                                {
                                    updateInfo.NewValues.Add(columnAttribute.ColumnName, propertyValue);
                                }
                                break;
                            case DataObjectState.Deleted:
                                if (columnAttribute.IsPrimaryKey)
                                {
                                    if (data.GetOriginal() != null)
                                    {
                                        updateInfo.KeyValues.Add(columnAttribute.ColumnName, prop.GetValue(data.GetOriginal(), null));
                                    }
                                    else
                                    {
                                        updateInfo.KeyValues.Add(columnAttribute.ColumnName, propertyValue);
                                    }
                                }
                                break;
                            default:
                                throw new InvalidOperationException();
                        }
                    }
                }
            }

            if ((updateInfo.State != DataObjectState.Deleted) && (updateInfo.NewValues.Count > 0))
            {
                foreach (UpdateInfoItem item in auditUpdateList)
                {
                    updateInfo.NewValues.Add(item);
                }
            }

            return updateInfo;
        }

        /// <summary>
        /// Maps a property type to the name of a static reader method. The provider's extractor
        /// type is searched first and DefaultExtractor is used when it is null or lacks the method.
        /// Types outside the list, such as char or an enum, throw ArgumentOutOfRangeException.
        /// </summary>
        static MethodInfo GetMethodInfo(Type propertyType)
        {
            string methodName = null;
            if (propertyType == typeof(bool))
            {
                methodName = ExtractorMethodNames.GetBooleanMethodName;
            }
            else if (propertyType == typeof(byte))
            {
                methodName = ExtractorMethodNames.GetByteMethodName;
            }
            else if (propertyType == typeof(byte[]))
            {
                methodName = ExtractorMethodNames.GetBytesMethodName;
            }
			else if (propertyType == typeof(DateTime))
            {
                methodName = ExtractorMethodNames.GetDateTimeMethodName;
            }
			else if (propertyType == typeof(Decimal))
            {
                methodName = ExtractorMethodNames.GetDecimalMethodName;
            }
			else if (propertyType == typeof(Double))
            {
                methodName = ExtractorMethodNames.GetDoubleMethodName;
            }
			else if (propertyType == typeof(float))
            {
                methodName = ExtractorMethodNames.GetFloatMethodName;
            }
            else if (propertyType == typeof(Guid))
            {
                methodName = ExtractorMethodNames.GetGuidMethodName;
            }
			else if (propertyType == typeof(Int16))
            {
                methodName = ExtractorMethodNames.GetInt16MethodName;
            }
			else if (propertyType == typeof(Int32))
            {
                methodName = ExtractorMethodNames.GetInt32MethodName;
            }
			else if (propertyType == typeof(Int64))
            {
                methodName = ExtractorMethodNames.GetInt64MethodName;
            }
			else if (propertyType == typeof(string))
            {
                methodName = ExtractorMethodNames.GetStringMethodName;
            }
            else if (propertyType == typeof(bool?))
            {
                methodName = ExtractorMethodNames.GetNullableBooleanMethodName;
            }
            else if (propertyType == typeof(Byte?))
            {
                methodName = ExtractorMethodNames.GetNullableByteMethodName;
            }
            else if (propertyType == typeof(DateTime?))
            {
                methodName = ExtractorMethodNames.GetNullableDateTimeMethodName;
            }
            else if (propertyType == typeof(Decimal?))
            {
                methodName = ExtractorMethodNames.GetNullableDecimalMethodName;
            }
            else if (propertyType == typeof(Double?))
            {
                methodName = ExtractorMethodNames.GetNullableDoubleMethodName;
            }
            else if (propertyType == typeof(float?))
            {
                methodName = ExtractorMethodNames.GetNullableFloatMethodName;
            }
            else if (propertyType == typeof(Guid?))
            {
                methodName = ExtractorMethodNames.GetNullableGuidMethodName;
            }
            else if (propertyType == typeof(Int16?))
            {
                methodName = ExtractorMethodNames.GetNullableInt16MethodName;
            }
            else if (propertyType == typeof(Int32?))
            {
                methodName = ExtractorMethodNames.GetNullableInt32MethodName;
            }
            else if (propertyType == typeof(Int64?))
            {
                methodName = ExtractorMethodNames.GetNullableInt64MethodName;
            }
            else
            {
                throw new ArgumentOutOfRangeException(
                    string.Format("No se encontró un nombre de método de extracción para el tipo {0}.", propertyType.Name));
            }

            Type extractorType = SourceAdminData.GetExtractorType();
            MethodInfo methodInfo = null;

            if (extractorType != null)
            {
                methodInfo = extractorType.GetMethod(methodName, BindingFlags.Static | BindingFlags.Public);
            }

            if (methodInfo == null)
            {
                methodInfo = typeof(DefaultExtractor).GetMethod(methodName, BindingFlags.Static | BindingFlags.Public);
            }

            return methodInfo;
        }

        /// <summary>
        /// Emits a delegate that creates the object with its parameterless constructor, public or
        /// not, and for each mapped property reads reader column n only when it is not null. The
        /// value is stored in the field named "m_" plus the property name, matched ignoring case. n
        /// counts mapped properties only, so with A mapped, B unmapped and C mapped, A reads column
        /// 0 and C column 1, matching the "A, C" list from BuildSelectSQL.
        /// </summary>
        private static FillMethod BuildFillMethod(Type tp, PropertyInfo[] props)
        {
            DynamicMethod dynamicMethod = new DynamicMethod("Fill", tp, new Type[] { typeof(DbDataReader) }, tp);
            ILGenerator generator = dynamicMethod.GetILGenerator();
            LocalBuilder result = generator.DeclareLocal(tp);
            ConstructorInfo constructorInfo = tp.GetConstructor(
                BindingFlags.Public | BindingFlags.NonPublic | BindingFlags.Instance,
                null, Type.EmptyTypes, null);
            generator.Emit(OpCodes.Newobj, constructorInfo);
            generator.Emit(OpCodes.Stloc, result.LocalIndex);

            var isNullMethodInfo = typeof(DbDataReader).GetMethod("IsDBNull");

            int fieldCount = 0;
            foreach (PropertyInfo prop in props)
            {
                ColumnAttribute columnAttribute = AdminData.GetColumnAttribute(prop);
                if (columnAttribute != null)
                {
                    generator.Emit(OpCodes.Ldarg_0);
                    generator.Emit(OpCodes.Ldc_I4, fieldCount);
                    generator.Emit(OpCodes.Callvirt, isNullMethodInfo);
                    Label labelIsNull = generator.DefineLabel();

                    generator.Emit(OpCodes.Brtrue_S, labelIsNull);
                    generator.Emit(OpCodes.Ldloc, result.LocalIndex);
                    generator.Emit(OpCodes.Ldarg_0);
                    generator.Emit(OpCodes.Ldc_I4, fieldCount);
                    MethodInfo info = GetMethodInfo(prop.PropertyType);
                    generator.Emit(OpCodes.Call, info);
                    generator.Emit(OpCodes.Stfld, tp.GetField("m_" + prop.Name, BindingFlags.NonPublic | BindingFlags.Instance | BindingFlags.IgnoreCase));
                    generator.MarkLabel(labelIsNull);
                    fieldCount++;
                }
            }
            generator.Emit(OpCodes.Ldloc, result.LocalIndex);
            generator.Emit(OpCodes.Ret);

            return (FillMethod)dynamicMethod.CreateDelegate(typeof(FillMethod));
        }

        /// <summary>
        /// The table is the one named by TableAttribute when present, otherwise the type name
        /// itself.
        /// </summary>
        private static string DataObjectTableName(Type tp)
        {
            string result = tp.Name;
            object[] atributes = tp.GetCustomAttributes(typeof(TableAttribute), true);
            if (atributes.Length > 0)
            {
                result = ((TableAttribute)atributes[0]).TableName;
            }
            return result;
        }

        /// <summary>
        /// Joins the provider's form of each mapped column name with ", " in property order; this
        /// order must match the one BuildFillMethod uses for reader positions.
        /// </summary>
        private static string BuildSelectSQL(Type tp, PropertyInfo[] props)
        {
            StringBuilder selectSentence = new StringBuilder();
            foreach (PropertyInfo prop in props)
            {
                ColumnAttribute columnAttribute = GetColumnAttribute(prop);
                if (columnAttribute != null)
                {
                    string columnName = columnAttribute.ColumnName;
                    columnName = SourceAdminData.GetColumnName(columnName);

                    if (selectSentence.Length > 0)
                    {
                        selectSentence.Append(", ");
                    }
                    selectSentence.Append(columnName);
                }
            }
            return selectSentence.ToString();
        }

        /// <summary>
        /// Saves each object separately, with no transaction of its own, so callers that need all
        /// or nothing must open one first.
        /// </summary>
        public static void SetData<T>(IEnumerable<T> data, bool system = false) where T : IDataObject
        {
            foreach (IDataObject d in data)
            {
                AdminData.SetData(d, system);
            }
        }

        /// <summary>
        /// Unchanged objects are skipped. CommitChanges runs only after the write succeeds, so a
        /// failed save leaves the object's changes in place to retry.
        /// </summary>
        public static void SetData(IDataObject data, bool system = false)
        {
            if (data.State == DataObjectState.Unchanged) return;

            var updateInfo = GetUpdateInfo(data);
            AdminData.SetDataInternal(updateInfo, system);
            data.CommitChanges();
        }
        
        /// <summary>
        /// A modified record without key values throws, and one with no changed values returns
        /// without touching the database. Otherwise the provider builds the command, which runs on
        /// the current connection and transaction. Zero affected rows, for insert, update or delete
        /// alike, throws DBConcurrencyException, because a where clause built from old or key
        /// values then matched no row.
        /// </summary>
        static void SetDataInternal(UpdateInfo updateInfo, bool system)
        {
            if (updateInfo.State == DataObjectState.Modified)
            {
                if (updateInfo.KeyValues.Count == 0)
                {
                    throw new InvalidOperationException("Se ha intentado actualizar una tabla sin una especificación de clave primaria");
                }

                if (updateInfo.NewValues.Count == 0)
                {
                    return;
                }
            }

            using (DbCommand cmd = SourceAdminData.GetCommandForUpdate(updateInfo))
            {
                SessionConnection conn = ConnectionManager.GetConnection(system);
                cmd.Connection = conn.Connection;
                cmd.Transaction = conn.Transaction;

                if (cmd.Connection.State == ConnectionState.Closed)
                {
                    cmd.Connection.Open();
                }

                int registry = SourceAdminData.ExecuteNonQuery(cmd);
                if (registry == 0)
                {
                    string message = @"Error de concurrencia en actualización. Los datos de la entidad {0} han sido modificados por otro usuario.";
                    throw new DBConcurrencyException(string.Format(message, updateInfo.TableName));
                }
            }
        }

        private static ColumnAttribute GetColumnAttribute(PropertyInfo pi)
        {
            object[] atributes = pi.GetCustomAttributes(typeof(ColumnAttribute), true);
            
            if (atributes.Length > 0)
            {
                return (ColumnAttribute)atributes[0];
            }
            
            return null;
        }

        /// <summary>
        /// Loads every entity from the system database on first access or after a clear, filling
        /// satellite tables from a single TableInfoCache. Entries are set with the indexer, so if
        /// two entities share a name the later one wins.
        /// </summary>
        private static Dictionary<string, EntityInfo> ApplicationEntityCache
        {
            get
            {
                lock (s_applicationEntityCache)
                {

                    if (s_applicationEntityCache.Count == 0)
                    {
                        TableInfoCache tableInfoCache = new TableInfoCache();

                        var entities = GetListOf<Entity>(system: true);
                        foreach (Entity entity in entities)
                        {
                            var entityInfo = new EntityInfo(entity);
                            LoadEntityInfoSatellites(entityInfo, tableInfoCache);
                            s_applicationEntityCache[entityInfo.Name] = entityInfo;
                        }
                    }
                }
                return s_applicationEntityCache;
            }
        }

        public static int GetSynchronousSessionCount(bool developmentRequest, Guid productId, Guid? counterId = null)
        {
            return SessionManager.GetSynchronousSessionCount(developmentRequest, productId, counterId);
        }

        private static Session AddToSessionCacheInternal(TokenInfo token)
        {
            Session session = new Session(token);
            SessionManager.AddToken(session);
            return session;
        }

        public static void AddToSessionCache(TokenInfo token)
        {
            AddToSessionCacheInternal(token);
        }

        /// <summary>
        /// Adds the session to the cache and also writes its application state to the system
        /// database; AddToSessionCache only does the first step.
        /// </summary>
        public static void AddToSessionCacheAndUpdate(TokenInfo token)
        {
            Session session = AddToSessionCacheInternal(token);
            UpdateAppState(session);
        }

        public static void DeleteFromSessionCache(Guid token)
        {
            SessionManager.RemoveToken(token);
        }

        /// <summary>
        /// Replaces the token only for a session already in the cache; an unknown token is ignored.
        /// </summary>
        public static void UpdateSessionCache(TokenInfo token)
        {
            Session session = SessionManager.GetSession(token.Token, false);
            if (session != null)
            {
                session.TokenInfo = token;
            }
        }

        public static KeyValuePair<Guid, DateTime>[] SessionCacheLastUsedTimes()
        {
            return SessionManager.GetLastUsedTimes();
        }

        /// <summary>
        /// Flags are tested by bit, so one call can clear several caches. DBStructure clears both
        /// the entity cache and the application table schemas, ApplicationEntity clears only
        /// entities, and SystemDatabase clears the connection cache.
        /// </summary>
        public static void ResetCache(CacheType cacheType)
        {
            if ((cacheType & CacheType.ApplicationEntity) != 0 || (cacheType & CacheType.DBStructure) != 0)
            {
                lock (s_applicationEntityCache)
                {
                    s_applicationEntityCache.Clear();
                }

            }
            if ((cacheType & CacheType.SystemDatabase) != 0)
            {
                lock (s_SystemDataBaseCacheByID)
                {
                    s_SystemDataBaseCacheByID.Clear();
                }
            }
            if ((cacheType & CacheType.DBStructure) != 0)
            {
                lock (s_ApplicationTableSchemaCache)
                {
                    s_ApplicationTableSchemaCache.Clear();
                }
            }
        }

        #endregion

    }
}

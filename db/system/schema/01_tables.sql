-- Generated from the Table/Column attributes of 090's SystemDataObjects (one table per data object).
-- Names are written in their own case and quoted; db/setup.sh folds them to lower case afterwards and
-- records the case so that the SQL Server stand-in gives the columns back under these names.

-- AccessLog (SystemDataObjects/AccessLog.cs)
CREATE TABLE "xAccessLog" (
    "IDAccess" uuid NOT NULL,
    "ProductId" uuid,
    "UserName" varchar,
    "Machine" varchar,
    "ApplicationName" varchar,
    "LoginTime" timestamp,
    "Status" integer,
    "SessionID" uuid,
    "LogoutTime" timestamp,
    PRIMARY KEY ("IDAccess")
);

-- Action (SystemDataObjects/Action.cs)
CREATE TABLE "xAction" (
    "IDAction" uuid NOT NULL,
    "DescAction" varchar,
    "Assembly" varchar,
    "Class" varchar,
    "ActionProgramType" integer,
    "Imagen" varchar,
    "GroupIndex" integer,
    "OrderInGroup" integer,
    PRIMARY KEY ("IDAction")
);

-- ActionGroup (SystemDataObjects/ActionGroup.cs)
CREATE TABLE "xActionGroup" (
    "IDAction" uuid NOT NULL,
    "IDGrupo" uuid NOT NULL,
    PRIMARY KEY ("IDAction", "IDGrupo")
);

-- ActionProgram (SystemDataObjects/ActionProgram.cs)
CREATE TABLE "xActionProgram" (
    "IDAction" uuid NOT NULL,
    "IDPrograma" uuid NOT NULL,
    PRIMARY KEY ("IDAction", "IDPrograma")
);

-- ActionTraslation (SystemDataObjects/ActionTraslation.cs)
CREATE TABLE "xActionTraslation" (
    "IDAction" uuid NOT NULL,
    "IDIdioma" uuid NOT NULL,
    "Traduccion" varchar,
    PRIMARY KEY ("IDAction", "IDIdioma")
);

-- Alert (SystemDataObjects/Alert.cs)
CREATE TABLE "xAlert" (
    "IdAlert" uuid NOT NULL,
    "Description" varchar,
    "AlertType" integer,
    "ActionTrigger" integer,
    "IdBaseDatos" uuid,
    "IdEntidad" uuid,
    "IdUsuario" uuid,
    "Recipient" varchar,
    "RecipientComposer" varchar,
    "FilterFrom" varchar,
    "FilterWhere" varchar,
    "MessageText" varchar,
    "MessageComposer" varchar,
    "LastExecutedTime" timestamp,
    "ExecuteAtMinuteOfDay" integer,
    "AssemblyName" varchar,
    "ClassFullName" varchar,
    PRIMARY KEY ("IdAlert")
);

-- AlertMessage (SystemDataObjects/AlertMessage.cs)
CREATE TABLE "xAlertMessage" (
    "IdAlertMessage" uuid NOT NULL,
    "IdUsuario" uuid,
    "Message" varchar,
    "IdAlert" uuid,
    "SendDate" timestamp,
    "Checked" boolean,
    "IdRecord" varchar,
    -- Not in the data object: the data database the message arose in (AlertMsgInsert receives
    -- it), which viewAlertMessage shows.
    "IDBaseDatos" uuid,
    PRIMARY KEY ("IdAlertMessage")
);

-- Application (SystemDataObjects/Application.cs)
CREATE TABLE "xApplication" (
    "IDAutentication" integer NOT NULL,
    "AssemblyPath" varchar,
    "ReportPath" varchar,
    "HostPort" integer,
    "HostChannel" integer,
    "UseReportService" integer,
    "DictionaryVersion" timestamp,
    "ProfileClass" varchar,
    "ProfileAssembly" varchar,
    "SecurityMode" integer,
    "IconsPath" varchar,
    "SessionLifeTime" integer,
    "LoginActionClass" varchar,
    "LoginActionAssembly" varchar,
    "SessionIdleTimeout" integer,
    "DBActionClass" varchar,
    "DBActionAssembly" varchar,
    "CryptoClass" varchar,
    "CryptoAssembly" varchar,
    "AllowChangePwd" boolean,
    "PwdExpireDays" integer,
    "PwdHistoryCount" integer,
    "LoginAttempts" integer,
    "ReportExecutionMode" integer,
    "ViewSmallMenuIcon" boolean,
    "OverrideProcesses" boolean,
    "PwdValidateExp" varchar,
    "PwdValidateDesc" varchar,
    "MailServer" varchar,
    "MailServerPort" integer,
    "MailServerUser" varchar,
    "MailServerPassword" varchar,
    "MailServerSSL" boolean,
    "AlertEmailFrom" varchar,
    "UseFastData" boolean,
    "FastDataPort" integer,
    PRIMARY KEY ("IDAutentication")
);

-- Business (SystemDataObjects/Business.cs)
CREATE TABLE "xBusiness" (
    "Assembly" varchar NOT NULL,
    PRIMARY KEY ("Assembly")
);

-- FlowControlType (SystemDataObjects/FlowControlType.cs)
CREATE TABLE "xFlowControlType" (
    "FlowControlTypeID" uuid NOT NULL,
    "ClassFullName" varchar,
    "AssemblyName" varchar,
    PRIMARY KEY ("FlowControlTypeID")
);

-- Forbidden (SystemDataObjects/Forbidden.cs)
CREATE TABLE "xForbidden" (
    "Class" varchar NOT NULL,
    PRIMARY KEY ("Class")
);

-- GlobalLayout (SystemDataObjects/GlobalLayout.cs)
CREATE TABLE "xGlobalLayout" (
    "IdLayout" uuid NOT NULL,
    "Programa" uuid,
    "Grid" varchar,
    "Layout" varchar,
    PRIMARY KEY ("IdLayout")
);

-- Group (SystemDataObjects/Group.cs)
CREATE TABLE "xGroup" (
    "IDGrupo" uuid NOT NULL,
    "DescGrupo" varchar,
    "IDEmpresa" uuid,
    "Admin" boolean,
    "IDMenu" uuid,
    "CounterID" uuid,
    PRIMARY KEY ("IDGrupo")
);

-- GroupEntity (SystemDataObjects/GroupEntity.cs)
CREATE TABLE "xGroupEntity" (
    "IDGrupo" uuid NOT NULL,
    "IDEntidad" uuid NOT NULL,
    "Restriccion" integer,
    PRIMARY KEY ("IDGrupo", "IDEntidad")
);

-- GroupField (SystemDataObjects/GroupField.cs)
CREATE TABLE "xGroupField" (
    "IDGrupo" uuid NOT NULL,
    "IdCampo" uuid NOT NULL,
    "IDSeguridad" integer,
    PRIMARY KEY ("IDGrupo", "IdCampo")
);

-- GroupProgram (SystemDataObjects/GroupProgram.cs)
CREATE TABLE "xGroupProgram" (
    "IDGrupo" uuid NOT NULL,
    "IDPrograma" uuid NOT NULL,
    PRIMARY KEY ("IDGrupo", "IDPrograma")
);

-- GroupReport (SystemDataObjects/GroupReport.cs)
CREATE TABLE "xGroupReport" (
    "IDGrupo" uuid NOT NULL,
    "IDInforme" uuid NOT NULL,
    PRIMARY KEY ("IDGrupo", "IDInforme")
);

-- GroupUser (SystemDataObjects/GroupUser.cs)
CREATE TABLE "xGroupUser" (
    "IDGrupo" uuid NOT NULL,
    "IDUsuario" uuid NOT NULL,
    PRIMARY KEY ("IDGrupo", "IDUsuario")
);

-- Help (SystemDataObjects/Help.cs)
CREATE TABLE "xHelp" (
    "IDHelp" uuid NOT NULL,
    "Alias" varchar,
    "DescHelp" varchar,
    "FileHelp" varchar,
    "HelpType" integer,
    "OrdenHelp" integer,
    "XmlText" varchar,
    PRIMARY KEY ("IDHelp")
);

-- Job (SystemDataObjects/Job.cs)
CREATE TABLE "xJob" (
    "IDJob" uuid NOT NULL,
    "JobDesc" varchar,
    "Method" varchar,
    "Class" varchar,
    "Assembly" varchar,
    "IDUsuario" uuid,
    "IDDataBase" uuid,
    "IDAutentication" integer,
    "IDEnterprise" uuid,
    "LastUsedDate" timestamp,
    "JobState" integer,
    "CreationDate" timestamp,
    "Enabled" boolean,
    "Forze" boolean,
    "Priority" integer,
    "Parameter" bytea,
    PRIMARY KEY ("IDJob")
);

-- JobHistory (SystemDataObjects/JobHistory.cs)
CREATE TABLE "xJobHistory" (
    "ID" uuid NOT NULL,
    "IDJob" uuid,
    "FechaIni" timestamp,
    "FechaFin" timestamp,
    "EndState" integer,
    "Descripcion" varchar,
    PRIMARY KEY ("ID")
);

-- JobSchedule (SystemDataObjects/JobSchedule.cs)
CREATE TABLE "xJobSchedule" (
    "ID" uuid NOT NULL,
    "IdJob" uuid,
    "ScheduleName" varchar,
    "ScheduleType" integer,
    "Occurs" integer,
    "Daily" integer,
    "WeeklyEvery" integer,
    "WeeKlyDay" integer,
    "Priority" integer,
    "ExecDate" timestamp,
    PRIMARY KEY ("ID")
);

-- Language (SystemDataObjects/Language.cs)
CREATE TABLE "xLanguage" (
    "IDIdioma" uuid NOT NULL,
    "DescIdioma" varchar,
    PRIMARY KEY ("IDIdioma")
);

-- LicenseCounter (SystemDataObjects/LicenseCounter.cs)
CREATE TABLE "xLicenseCounter" (
    "CounterId" uuid NOT NULL,
    "CounterDesc" varchar,
    PRIMARY KEY ("CounterId")
);

-- LoadBalance (SystemDataObjects/LoadBalance.cs)
CREATE TABLE "xLoadBalance" (
    "Machine" varchar NOT NULL,
    PRIMARY KEY ("Machine")
);

-- Machine (SystemDataObjects/Machine.cs)
CREATE TABLE "xMachine" (
    "IDMaquina" uuid NOT NULL,
    "DescMaquina" varchar,
    "IDAutentication" integer,
    "IDUsuario" uuid,
    "IDEmpresa" uuid,
    "UseReportService" integer,
    "SessionIdleTimeout" integer,
    "ReportExecutionMode" integer,
    "UseFastData" boolean,
    PRIMARY KEY ("IDMaquina")
);

-- DataBase (SystemDataObjects/MainTables.cs)
CREATE TABLE "xDataBase" (
    "IDBasedatos" uuid NOT NULL,
    "BaseDatos" varchar,
    "ConnectionString" varchar,
    "DescBaseDatos" varchar,
    "Imagen" varchar,
    "IDEmpresa" uuid,
    "IDMenu" uuid,
    "ModoImagen" integer,
    "StatusBarColor" integer,
    "StatusBarIcon" varchar,
    PRIMARY KEY ("IDBasedatos")
);

-- Enterprise (SystemDataObjects/MainTables.cs)
CREATE TABLE "xEnterprise" (
    "IDEmpresa" uuid NOT NULL,
    "DescEmpresa" varchar,
    "Admin" boolean,
    "IDMenu" uuid,
    "CIF" varchar,
    "RegistrationDate" timestamp,
    "TrialExpirationDate" timestamp,
    "ContractDate" timestamp,
    "ExpirationDate" timestamp,
    PRIMARY KEY ("IDEmpresa")
);

-- Entity (SystemDataObjects/MainTables.cs)
CREATE TABLE "xEntity" (
    "IDEntidad" uuid NOT NULL,
    "Tabla" varchar,
    "Entidad" varchar,
    "Clase" varchar,
    "Ensamblado" varchar,
    "SentenciaSelect" varchar,
    "AdvancedSearchSql" varchar,
    "IDPrograma" varchar,
    "Publish" boolean,
    "CampoDescripcion" varchar,
    "AdvSearchAutoRefresh" boolean,
    "LogRequired" boolean,
    "FedSearch" boolean,
    "FedSearchPreviewSql" varchar,
    "FedSearchPreviewXsl" varchar,
    PRIMARY KEY ("IDEntidad")
);

-- EntityAccessLog (SystemDataObjects/MainTables.cs)
CREATE TABLE "xEntityAccessLog" (
    "Entity" varchar,
    "SessionID" uuid,
    "TimeStamp" timestamp,
    "ProgramID" uuid,
    "DatabaseID" uuid,
    "RowID" varchar,
    "Status" integer,
    "Mode" integer
);

-- EntityBusinessRule (SystemDataObjects/MainTables.cs)
CREATE TABLE "xEntityBusinessRule" (
    "EntityID" uuid NOT NULL,
    "Field" varchar NOT NULL,
    "ClassFullName" varchar,
    "AssemblyName" varchar,
    "MethodName" varchar,
    PRIMARY KEY ("EntityID", "Field")
);

-- Enumerate (SystemDataObjects/MainTables.cs)
CREATE TABLE "xEnumerate" (
    "NombEnum" varchar NOT NULL,
    "NombMiembro" varchar NOT NULL,
    "Valor" integer,
    PRIMARY KEY ("NombEnum", "NombMiembro")
);

-- EnumerateTraslation (SystemDataObjects/MainTables.cs)
CREATE TABLE "xEnumerateTraslation" (
    "NombEnum" varchar NOT NULL,
    "NombMiembro" varchar NOT NULL,
    "IDIdioma" uuid NOT NULL,
    "Traduccion" varchar,
    PRIMARY KEY ("NombEnum", "NombMiembro", "IDIdioma")
);

-- Field (SystemDataObjects/MainTables.cs)
CREATE TABLE "xField" (
    "IDCampo" uuid NOT NULL,
    "IDTabla" uuid,
    "DescCampo" varchar,
    "Orden" integer,
    "Comentario" varchar,
    "EsAlias" boolean,
    "EsClavePrimaria" boolean,
    "Obligatorio" boolean,
    "AdvSHidde" boolean,
    "AdvSInDynamicFilter" boolean,
    PRIMARY KEY ("IDCampo")
);

-- FieldSearch (SystemDataObjects/MainTables.cs)
CREATE TABLE "xFieldSearch" (
    "IDEntidad" uuid NOT NULL,
    "IDCampo" uuid NOT NULL,
    "IDRel" uuid NOT NULL,
    PRIMARY KEY ("IDEntidad", "IDCampo", "IDRel")
);

-- FieldTraslation (SystemDataObjects/MainTables.cs)
CREATE TABLE "xFieldTraslation" (
    "IDCampo" uuid NOT NULL,
    "IDIdioma" uuid NOT NULL,
    "Traduccion" varchar,
    PRIMARY KEY ("IDCampo", "IDIdioma")
);

-- FilterCriteria (SystemDataObjects/MainTables.cs)
CREATE TABLE "xFilterCriteria" (
    "IDEntidad" uuid NOT NULL,
    "IDUsuario" uuid NOT NULL,
    "IDCampo" uuid NOT NULL,
    "Orden" integer,
    "Operador" integer,
    PRIMARY KEY ("IDEntidad", "IDUsuario", "IDCampo")
);

-- FilterResult (SystemDataObjects/MainTables.cs)
CREATE TABLE "xFilterResult" (
    "IDEntidad" uuid NOT NULL,
    "IDCampo" uuid NOT NULL,
    "IDUsuario" uuid NOT NULL,
    "Orden" integer,
    "Operador" integer,
    PRIMARY KEY ("IDEntidad", "IDCampo", "IDUsuario")
);

-- ManagerLayout (SystemDataObjects/ManagerLayout.cs)
CREATE TABLE "xManagerLayout" (
    "IDLayout" uuid NOT NULL,
    "IDPrograma" uuid,
    "Grid" varchar,
    "LayoutName" varchar,
    "Layout" varchar,
    PRIMARY KEY ("IDLayout")
);

-- ManagerLayoutTraslation (SystemDataObjects/ManagerLayoutTraslation.cs)
CREATE TABLE "xManagerLayoutTraslation" (
    "IDIdioma" uuid NOT NULL,
    "IDLayout" uuid NOT NULL,
    "Traduccion" varchar,
    PRIMARY KEY ("IDIdioma", "IDLayout")
);

-- MenuItem (SystemDataObjects/MenuItem.cs)
CREATE TABLE "xMenuItem" (
    "MenuItemID" uuid NOT NULL,
    "MenuItemDesc" varchar,
    "BaseMenuItemId" uuid,
    "Type" integer,
    "Image" varchar,
    "DesignDescription" varchar,
    PRIMARY KEY ("MenuItemID")
);

-- MenuItemChildren (SystemDataObjects/MenuItemChildren.cs)
CREATE TABLE "xMenuItemChildren" (
    "MenuItemID" uuid NOT NULL,
    "ChildMenuItemID" uuid NOT NULL,
    "MainMenuItemID" uuid NOT NULL,
    "Order" integer,
    "Hide" boolean,
    PRIMARY KEY ("MenuItemID", "ChildMenuItemID", "MainMenuItemID")
);

-- MenuItemProgram (SystemDataObjects/MenuItemProgram.cs)
CREATE TABLE "xMenuItemProgram" (
    "MenuItemID" uuid NOT NULL,
    "MainMenuItemID" uuid NOT NULL,
    "ProgramID" uuid NOT NULL,
    "Order" integer NOT NULL,
    "Hide" boolean,
    PRIMARY KEY ("MenuItemID", "MainMenuItemID", "ProgramID", "Order")
);

-- MenuItemTraslation (SystemDataObjects/MenuItemTraslation.cs)
CREATE TABLE "xMenuItemTraslation" (
    "MenuItemID" uuid NOT NULL,
    "LanguageID" uuid NOT NULL,
    "Traslation" varchar,
    PRIMARY KEY ("MenuItemID", "LanguageID")
);

-- Messages (SystemDataObjects/Messages.cs)
CREATE TABLE "xMessages" (
    "IDMessage" integer NOT NULL,
    "IDIdioma" uuid NOT NULL,
    "Traduccion" varchar,
    "FechaCreacion" timestamp,
    PRIMARY KEY ("IDMessage", "IDIdioma")
);

-- ProcessData (SystemDataObjects/ProcessData.cs)
CREATE TABLE "xProcess" (
    "ProcessID" varchar NOT NULL,
    "ClassFullName" varchar,
    "AssemblyName" varchar,
    "MethodName" varchar,
    "Disabled" boolean,
    "BeforeTask" varchar,
    "AfterTask" varchar,
    "OverrideClassFullName" varchar,
    "OverrideAssemblyName" varchar,
    "OverrideMethodName" varchar,
    PRIMARY KEY ("ProcessID")
);

-- ProcessTaskChange (SystemDataObjects/ProcessTaskChange.cs)
CREATE TABLE "xProcessTaskChange" (
    "ProcessID" varchar NOT NULL,
    "RelativeTaskID" varchar NOT NULL,
    "RelativeOrder" integer NOT NULL,
    "ChangeType" integer NOT NULL,
    "TaskID" varchar,
    "FlowControlTypeID" uuid,
    "FlowControlTaskID" varchar,
    "FlowControlExceptionBehaviour" integer,
    "ExtraData" varchar,
    PRIMARY KEY ("ProcessID", "RelativeTaskID", "RelativeOrder", "ChangeType")
);

-- Program (SystemDataObjects/Program.cs)
CREATE TABLE "xProgram" (
    "IDPrograma" uuid NOT NULL,
    "Alias" varchar,
    "Caption" varchar,
    "FormCaption" varchar,
    "Imagen" varchar,
    "Tipo" integer,
    "Assembly" varchar,
    "Class" varchar,
    "Url" varchar,
    "Domain" varchar,
    PRIMARY KEY ("IDPrograma")
);

-- ProgramFavorite (SystemDataObjects/ProgramFavorite.cs)
CREATE TABLE "xProgramFavorite" (
    "IDPrograma" uuid NOT NULL,
    "IDUsuario" uuid NOT NULL,
    PRIMARY KEY ("IDPrograma", "IDUsuario")
);

-- ProgramItemHelp (SystemDataObjects/ProgramItemHelp.cs)
CREATE TABLE "xProgramItemHelp" (
    "IDProgramItem" uuid NOT NULL,
    "IDHelp" uuid NOT NULL,
    "Orden" integer,
    "Type" integer,
    "id" integer,
    PRIMARY KEY ("IDProgramItem", "IDHelp")
);

-- ProgramLastUsed (SystemDataObjects/ProgramLastUsed.cs)
CREATE TABLE "xProgramLastUsed" (
    "IDPrograma" uuid NOT NULL,
    "IDUsuario" uuid NOT NULL,
    "Fecha" timestamp,
    PRIMARY KEY ("IDPrograma", "IDUsuario")
);

-- ProgramReport (SystemDataObjects/ProgramReport.cs)
CREATE TABLE "xProgramReport" (
    "IDPrograma" uuid NOT NULL,
    "IDInforme" uuid NOT NULL,
    "Predeterminado" boolean,
    "Order" integer,
    PRIMARY KEY ("IDPrograma", "IDInforme")
);

-- ProgramTraslation (SystemDataObjects/ProgramTraslation.cs)
CREATE TABLE "xProgramTraslation" (
    "IDPrograma" uuid NOT NULL,
    "IDIdioma" uuid NOT NULL,
    "Traduccion" varchar,
    "TraduccionForm" varchar,
    PRIMARY KEY ("IDPrograma", "IDIdioma")
);

-- Relation (SystemDataObjects/Relation.cs)
CREATE TABLE "xRelation" (
    "IDRel" uuid NOT NULL,
    "IDTablaPrim" uuid,
    "IDTablaRel" uuid,
    "Borrar" boolean,
    "Nombre" varchar,
    PRIMARY KEY ("IDRel")
);

-- RelationField (SystemDataObjects/RelationField.cs)
CREATE TABLE "xRelationField" (
    "IDRel" uuid NOT NULL,
    "Orden" integer NOT NULL,
    "IDColPrim" uuid,
    "IDColRel" uuid,
    PRIMARY KEY ("IDRel", "Orden")
);

-- Report (SystemDataObjects/Report.cs)
CREATE TABLE "xReport" (
    "IDInforme" uuid NOT NULL,
    "Alias" varchar,
    "DescInforme" varchar,
    "NombInforme" varchar,
    "IDTipoInforme" integer,
    "Impresora" varchar,
    "LinkField" varchar,
    "IDEntidad" uuid,
    PRIMARY KEY ("IDInforme")
);

-- ReportTraslation (SystemDataObjects/ReportTraslation.cs)
CREATE TABLE "xReportTraslation" (
    "IDInforme" uuid NOT NULL,
    "IDIdioma" uuid NOT NULL,
    "Traduccion" varchar,
    PRIMARY KEY ("IDInforme", "IDIdioma")
);

-- Satelite (SystemDataObjects/Satelite.cs)
CREATE TABLE "xSatelite" (
    "IdTabla" uuid NOT NULL,
    "IdTablaSat" uuid NOT NULL,
    PRIMARY KEY ("IdTabla", "IdTablaSat")
);

-- Table (SystemDataObjects/Table.cs)
CREATE TABLE "xTable" (
    "IdTabla" uuid NOT NULL,
    "Tabla" varchar,
    "Comentario" varchar,
    PRIMARY KEY ("IdTabla")
);

-- Text (SystemDataObjects/Text.cs)
CREATE TABLE "xText" (
    "IDText" uuid NOT NULL,
    "Domain" varchar,
    "Text" varchar,
    "FechaCreacion" timestamp,
    PRIMARY KEY ("IDText")
);

-- TextTraslation (SystemDataObjects/TextTraslation.cs)
CREATE TABLE "xTextTraslation" (
    "IDText" uuid NOT NULL,
    "IDIdioma" uuid NOT NULL,
    "Traduccion" varchar,
    PRIMARY KEY ("IDText", "IDIdioma")
);

-- User (SystemDataObjects/User.cs)
CREATE TABLE "xUser" (
    "IDUsuario" uuid NOT NULL,
    "CUsuario" varchar,
    "IDAutentication" integer,
    "IDIdioma" uuid,
    "IDGrupo" uuid,
    "VerMenuContextualGrid" boolean,
    "IDEmpresa" uuid,
    "IDBaseDatos" uuid,
    "IDMenu" uuid,
    "IDPrograma" uuid,
    "Pwd" varchar,
    "LastPwdChange" timestamp,
    "Locked" boolean,
    "LoginAttempts" integer,
    "ExpirationDate" timestamp,
    "CounterID" uuid,
    PRIMARY KEY ("IDUsuario")
);

-- UserDb (SystemDataObjects/UserDb.cs)
CREATE TABLE "xUserDb" (
    "IdUsuario" uuid NOT NULL,
    "IDBaseDatos" uuid NOT NULL,
    "IDMenu" uuid,
    "IDGrupo" uuid,
    PRIMARY KEY ("IdUsuario", "IDBaseDatos")
);

-- UserPassword (SystemDataObjects/UserPassword.cs)
CREATE TABLE "xUserPassword" (
    "IDUsuario" uuid NOT NULL,
    "Fecha" timestamp NOT NULL,
    "Pwd" varchar,
    PRIMARY KEY ("IDUsuario", "Fecha")
);


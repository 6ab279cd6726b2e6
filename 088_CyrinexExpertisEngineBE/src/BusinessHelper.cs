/*
 * Base business object for one database entity, named by the class just below BusinessHelper in
 * the runtime type's hierarchy; every read, write and rule call goes through AdminData under that
 * name. Reads fetch by filter or primary key. Writes run the entity's add-new, validate, update or
 * delete process, looked up by runtime type. When a process does not flag the work as done on the
 * context object registered in the ServiceProvider, a default save or cascading delete runs
 * instead. Field rules from GetBusinessRules are merged with rules configured in the database,
 * composed once per entity and cached statically, and tables are copied for AlertService when an
 * alert exists for them.
 */
using System;
using System.Data;
using System.Linq;
using System.Collections.Generic;
using System.Reflection;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;
using Cyrinex.Expertis.Engine.DAL;
using Cyrinex.Expertis.Engine.BE.Alerts;
using Cyrinex.Expertis.Engine.SystemDataObjects;

namespace Cyrinex.Expertis.Engine.BE
{
    [CLSCompliant(true)]
    [Transactional]
    public class BusinessHelper : ContextBoundObject
    {
        /// <summary>
        /// Key under which the ServiceProvider is stored in the rule context when a rule class only
        /// has the one-argument Execute, so that such rules can still reach the services.
        /// </summary>
        internal const string contextServicesSlotName = "@@_exp_services";
        #region "Parametros de objeto"
        /// <summary>
        /// Empty result tables per entity name, filled on the first AddNew for each entity and
        /// shared by all instances; keys compare case-insensitively.
        /// </summary>
        static Dictionary<string, DataTable> s_emptyData;
        private string m_entity;

        /// <summary>
        /// Name of the class in the hierarchy whose direct base is BusinessHelper, computed once.
        /// For C deriving from B deriving from A deriving from BusinessHelper, the walk visits C,
        /// B, A and yields "A". It needs an instance of a subclass, since the walk only stops on a
        /// type whose base is BusinessHelper.
        /// </summary>
        public virtual string Entity
        {
            get
            {
                if (m_entity == null)
                {
                    Type myType = GetType();
                    while (myType.BaseType != typeof(BusinessHelper))
                    {
                        myType = myType.BaseType;
                    }

                    m_entity = myType.Name;
                }
                return m_entity;
            }
        }

        private List<string> m_entityNames;
        /// <summary>
        /// Entity first, then the name of every more derived class from the runtime type upward;
        /// for C : B : A : BusinessHelper the list is A, C, B. Update and UpdateInternal use it to
        /// pick the package tables this object handles.
        /// </summary>
        internal List<string> EntityNames
        {
            get
            {
                if (m_entityNames == null)
                {
                    m_entityNames = new List<string>();
                    m_entityNames.Add(Entity);
                    Type myType = GetType();
                    while (myType.BaseType != typeof(BusinessHelper))
                    {
                        if (myType.Name != Entity)
                            m_entityNames.Add(myType.Name);
                        myType = myType.BaseType;
                    }
                }
                return m_entityNames;
            }
        }

        /// <summary>
        /// Table name given to the constructor; only the internal Filter overload reads it, while
        /// every other data call uses Entity.
        /// </summary>
        public string Table { get; private set; }
        #endregion

        #region "Parametros"
        public BusinessHelper(string tableName)
        {
            Table = tableName;
        }
        #endregion

        #region "Metodos de Lectura"
        /// <summary>
        /// The entity's schema is fetched once with an empty filter and cached; callers get a clone
        /// with the columns but no rows, so they cannot alter the cached table.
        /// </summary>
        public virtual DataTable AddNew()
        {
            if (s_emptyData == null)
            {
                s_emptyData = new Dictionary<string, DataTable>(StringComparer.CurrentCultureIgnoreCase);
            }
            DataTable dt;
            if (!s_emptyData.TryGetValue(Entity, out dt))
            {
                dt = AdminData.GetEntityData(Entity, FilterItem.Empty, null, null, false);
                s_emptyData.Add(Entity, dt);
            }
            return dt.Clone();
        }

        /// <summary>
        /// Adds one new row and runs the add-new process on it, so the returned single-row table
        /// already holds whatever values that process sets.
        /// </summary>
        public virtual DataTable AddNewForm()
        {
            DataTable dt = AddNew();
            DataRow dr = dt.NewRow(); dt.Rows.Add(dr);
            Process addnewProcess = GetAddnewProcess();
            addnewProcess.Run(dr);
            return dt;
        }

        /// <summary>
        /// Builds one equality condition per primary key column, reading each value from the column
        /// of the same name in source, so source must carry all those columns.
        /// </summary>
        public virtual DataTable SelOnPrimaryKey(DataRow source)
        {
            Filter criteries = new Filter();

            foreach (TableColumn dc in PrimaryKeyColumns())
            {
                criteries.Add(dc.ColumnName, source[dc.ColumnName]);
            }

            return AdminData.GetEntityData(Entity, criteries, null, null, false);
        }

        /// <summary>
        /// Only the first row is used, so the table must have at least one.
        /// </summary>
        public virtual DataTable SelOnPrimaryKey(DataTable source)
        {
            return SelOnPrimaryKey(source.Rows[0]);
        }

        /// <summary>
        /// Values go by position into a row of the primary key table and must follow its column
        /// order; omitted trailing columns keep their defaults, and extra values throw once the
        /// index passes the last column.
        /// </summary>
        public virtual DataTable SelOnPrimaryKey(params object[] primaryKeyValues)
        {
            DataRow newPK = PrimaryKeyRow();

            for (int i = 0; i <= primaryKeyValues.Length - 1; i++)
            {
                newPK[i] = primaryKeyValues[i];
            }

            return SelOnPrimaryKey(newPK);
        }

        /// <summary>
        /// A miss throws with a localized message naming the entity instead of returning null.
        /// </summary>
        public virtual DataRow GetItemRow(params object[] primaryKeyValues)
        {
            DataTable dt = SelOnPrimaryKey(primaryKeyValues);

            if (dt.Rows.Count > 0)
                return dt.Rows[0];

            throw new Exception(Global.ParseFormatString(AdminData.GetMessageText("No se ha encontrado en la entidad | el registro requerido."), Entity));
        }

        [Obsolete("Deberían usarse siempre filtros")]
        public virtual DataTable Filter(string selectPart = null, string wherePart = null, string orderBy = null)
        {
            return AdminData.GetEntityData(Entity, wherePart, orderBy, selectPart, false);

        }

        /// <summary>
        /// Same entity query as the obsolete string overload, but with a structured filter.
        /// </summary>
        public virtual DataTable Filter(IFilter filterParam, string orderBy = null, string selectPart = null)
        {
            return AdminData.GetEntityData(Entity, filterParam, orderBy, selectPart, false);
        }

        /// <summary>
        /// Queries Table rather than Entity and adds the profile filter on top of filterParam.
        /// </summary>
        internal virtual DataTable Filter(IFilter filterParam, ProfileFilter profileFilter, string orderBy = null)
        {
            return AdminData.GetData(Table, filterParam, null, orderBy, false, false, profileFilter);
        }

        protected void BeginTx()
        {
            AdminData.BeginTx();
        }

        protected void CommitTx(bool forceCommit = false)
        {
            AdminData.CommitTx(forceCommit);
        }

        protected void RollbackTx(bool forceRollBack = false)
        {
            AdminData.RollBackTx(forceRollBack);
        }
        #endregion
        #region "Metodos de Escritura"

        /// <summary>
        /// Empty table whose columns are the entity's primary key; PrimaryKeyRow and the positional
        /// SelOnPrimaryKey build on it.
        /// </summary>
        public virtual DataTable PrimaryKeyTable()
        {
            return AdminData.GetPrimaryKeyTable(Entity);
        }
        public virtual DataRow PrimaryKeyRow()
        {
            DataTable dt = PrimaryKeyTable();
            return dt.NewRow();
        }

        /// <summary>
        /// Applies the rule for each NewData entry in turn and threads the result back into
        /// CurrentData, so each rule sees what earlier ones changed; the entry's value is then
        /// stored if that key exists. With the base implementation, an entity without rules yields
        /// null, so CurrentData becomes null and later entries are passed null.
        /// </summary>
        public BusinessData BusinessRules(BusinessCallData data)
        {
            foreach (System.Collections.DictionaryEntry element in data.NewData)
            {
                data.CurrentData = ApplyBusinessRule((string)element.Key, element.Value, data.CurrentData, data.Context);
                if (data.CurrentData != null && data.CurrentData.ContainsKey(element.Key))
                {
                    data.CurrentData[element.Key] = element.Value;
                }
            }
            return data.CurrentData;
        }

        public DataRow ApplyBusinessRule(
            string columnName,
            object value,
            DataRow row,
            BusinessData context = null)
        {
            return ApplyBusinessRule
            (
                columnName,
                value,
                row,
                context,
                null
            );
        }

        /// <summary>
        /// Wraps the row in an accessor so the rules read and write the row itself; the rule result
        /// is dropped and the same row is returned, also when nothing runs because the column name
        /// is empty or the row is null.
        /// </summary>
        public DataRow ApplyBusinessRule(
            string columnName,
            object value,
            DataRow row,
            BusinessData context,
            ServiceProvider services)
        {
            if (Utils.Len(columnName) > 0 && row != null)
            {
                ApplyBusinessRule
                (
                    columnName,
                    value,
                    new DataRowPropertyAccessor(row),
                    (IPropertyAccessor)context,
                    services
                );
            }
            return row;
        }

        /// <summary>
        /// Both BusinessData overloads pass through as IPropertyAccessor and cast the result back,
        /// so with the base implementation they return null when the entity has no rules.
        /// </summary>
        public BusinessData ApplyBusinessRule
        (
            string columnName,
            object value,
            BusinessData current,
            BusinessData context = null)
        {
            return (BusinessData) ApplyBusinessRule
            (
               columnName,
               value,
               (IPropertyAccessor)current,
               (IPropertyAccessor)context,
               null
            );
        }

        public BusinessData ApplyBusinessRule
        (
            string columnName,
            object value,
            BusinessData current,
            BusinessData context,
            ServiceProvider services
        )
        {
            return (BusinessData) ApplyBusinessRule
            (
               columnName,
               value,
               (IPropertyAccessor)current,
               (IPropertyAccessor)context,
               services
            );
        }


        public virtual BusinessRules GetBusinessRules()
        {
            return null;
        }

        public virtual IPropertyAccessor ApplyBusinessRule(
            string columnName,
            object value,
            IPropertyAccessor current,
            IPropertyAccessor context = null)
        {
            return ApplyBusinessRule(
                columnName,
                value,
                current,
                context,
                null
            );
        }

        /// <summary>
        /// Core of every ApplyBusinessRule overload: gets the composed rules for the entity, runs
        /// them for the column, then writes value into that column, so the caller's value wins over
        /// any change a rule made to the same column. Returns null and changes nothing when the
        /// entity has no rules.
        /// </summary>
        public virtual IPropertyAccessor ApplyBusinessRule(
            string columnName,
            object value,
            IPropertyAccessor current,
            IPropertyAccessor context,
            ServiceProvider services)
        {
            if (String.IsNullOrEmpty(columnName))
            {
                throw new ArgumentNullException("columnName");
            }

            BusinessRules oBR = GetExtendedBusinessRules(this);
            if (oBR != null)
            {
                BusinessRuleData oBRD = new BusinessRuleData(columnName, value, current, context);

                // A rule class with a one-argument Execute runs only through that method;
                // otherwise the two-argument Execute receives the services directly.
                if (!FIXOldMethodInvoked(oBR, oBRD, services)) 
                    { oBR.Execute(oBRD, services); }

                oBRD.Current[columnName] = value;
                return oBRD.Current;
            }

            return null;
        }

        /// <summary>
        /// Looks up a public Execute taking only BusinessRuleData on the runtime rule type and, if
        /// found, invokes it and returns true. That signature cannot take the services, so they are
        /// put in the context under contextServicesSlotName, and a new context is created when
        /// there is none.
        /// </summary>
        private static bool FIXOldMethodInvoked(BusinessRules oBR, BusinessRuleData oBRD, ServiceProvider services)
        {
            MethodInfo OldMethodInfo = oBR.GetType().GetMethod("Execute", new Type[] { typeof(BusinessRuleData) });
            if (OldMethodInfo != null)
            {
                if (oBRD.Context == null)
                {
                    oBRD.Context = new BusinessData();
                }
                oBRD.Context[contextServicesSlotName] = services;
                try
                {
                    OldMethodInfo.Invoke(oBR, new object[] { oBRD });
                }
                catch (Exception ex)
                {
                    // Reflection wraps the rule's exception in a TargetInvocationException;
                    // rethrowing the inner one hands callers the rule's own exception.
                    if (ex.InnerException != null)
                        { throw ex.InnerException; }
                    throw;
                }
                
            }
            return OldMethodInfo != null;
        }

        /// <summary>
        /// Composed rules per entity name, compared case-insensitively. An entity with neither code
        /// rules nor configured rules is cached as null, so it is not composed again.
        /// </summary>
        private static Dictionary<string, BusinessRules> s_composedBusinessRules;
        /// <summary>
        /// Every configured entity rule, loaded together with the map above and filtered per entity
        /// when that entity is first composed.
        /// </summary>
        private static List<EntityBusinessRule> s_extendedBusinessRules;
        /// <summary>
        /// Starts from the object's GetBusinessRules and adds a task for each configured rule of
        /// the entity, built from the class, assembly and method names stored with it. A configured
        /// rule for a field that already has one replaces it. An empty BusinessRules is created
        /// when the code supplies none but configured rules exist.
        /// </summary>
        private static BusinessRules GetExtendedBusinessRules(BusinessHelper businessObject)
        {
            if (s_composedBusinessRules == null)
            {
                s_composedBusinessRules = new Dictionary<string, BusinessRules>(StringComparer.CurrentCultureIgnoreCase);
                s_extendedBusinessRules = AdminData.GetListOf<EntityBusinessRule>(true);
                
            }
            BusinessRules oBR;
            if (!s_composedBusinessRules.TryGetValue(businessObject.Entity, out oBR))
            {
                EntityInfo entityInfo = AdminData.GetEntityInfo(businessObject.Entity);
                List<EntityBusinessRule> extended = s_extendedBusinessRules.Where(delegate(EntityBusinessRule ebr) { return ebr.EntityID.Equals(entityInfo.EntityID); }).ToList();
                oBR = businessObject.GetBusinessRules();
                if (oBR == null && (extended.Count() > 0)) { oBR = new BusinessRules(); }
                
                foreach(EntityBusinessRule oBREvent in extended)
                {
                    Task<BusinessRuleData> oTask = (Task<BusinessRuleData>)ProcessServer.CreateTaskDelegate(oBREvent.ClassFullName, oBREvent.AssemblyName, oBREvent.MethodName);
                    if (oBR.ContainsKey(oBREvent.Field))
                    {
                        oBR[oBREvent.Field] = oTask;
                    }
                    else
                    {
                        oBR.Add(oBREvent.Field, oTask);
                    }
                }

                s_composedBusinessRules.Add(businessObject.Entity, oBR);
            }
            return oBR;
        }

        /// <summary>
        /// Clearing only the composed map reloads both caches, because the next
        /// GetExtendedBusinessRules sees it as null and refetches the configured rule list too.
        /// </summary>
        internal static void ResetCache()
        {
            s_composedBusinessRules = null;
        }

        /// <summary>
        /// Loads the entity's assembly and creates its class by full name, ignoring case. Each
        /// failure becomes an exception with a localized message: a missing file, other load
        /// errors, a constructor or cast failure, and a null instance when the assembly has no type
        /// of that name.
        /// </summary>
        public static BusinessHelper CreateBusinessObject(EntityInfo stcEntityInfo)
        {
            Assembly asm;
            BusinessHelper oBE;
            try
            {
                asm = Global.LoadAssembly(stcEntityInfo.Assembly);
            }
            catch (System.IO.FileNotFoundException ex)
            {
                throw new Exception(Global.ParseFormatString(AdminData.GetMessageText("No se ha encontrado el ensamblado | ."), stcEntityInfo.Assembly), ex);
            }
            catch (Exception ex)
            {
                throw new Exception(Global.ParseFormatString(AdminData.GetMessageText("No se ha podido cargar el ensamblado debido a: | ."), ex.Message));
            }

            try
            {
                oBE = (BusinessHelper)asm.CreateInstance(stcEntityInfo.FullName, true);
            }
            catch (Exception ex)
            {
                throw new Exception(Global.ParseFormatString(AdminData.GetMessageText("No se ha podido crear la instancia del componente de negocio debido a: | . Sugerencias: Compruebe que el nombre de la entidad y el ensamblado que lo contiene sean correctos."), ex.Message));
            }

            if (oBE == null)
            {
                throw new Exception(Global.ParseFormatString(AdminData.GetMessageText("No se pudo encontrar el objeto | en el ensamblado | ."), stcEntityInfo.FullName, stcEntityInfo.Assembly));
            }

            return oBE;
        }

        public static BusinessHelper CreateBusinessObject(string entityName)
        {
            EntityInfo entityInfo = AdminData.GetEntityInfo(entityName);
            return CreateBusinessObject(entityInfo);
        }

        internal void DeleteRelatedEntities(DataRow deleteItem, ServiceProvider services)
        {
            DeleteRelatedEntities(deleteItem, Entity, services);
        }

        /// <summary>
        /// Reads the relation rows of the entity, one row per column pair, grouped by IDRel.
        /// Relations with Borrar = 0 are checked first, and any referencing record aborts with an
        /// exception before anything is deleted. Rows of relations with Borrar = 1 are then deleted
        /// through the related entity's own business object.
        /// </summary>
        internal static void DeleteRelatedEntities(DataRow deleteItem, string entityName, ServiceProvider services)
        {
            DataTable dtRelaciones = (DataTable)AdminData.Execute("GetEntityRelations", true, entityName);
            if (dtRelaciones != null)
            {
                //No se puede borrar hay dependencia por filtro
                foreach (DataRow dr in dtRelaciones.Select("Borrar = 0"))
                {
                    Guid IDRel = (Guid)(dr["IDRel"]);
                    string strTabla = (string)(dr["Tabla"]);
                    Filter dfWhere = new Filter();

                    // Takes every column pair sharing this IDRel, so a composite key adds one
                    // equality per pair, matching the related column against the deleted row's
                    // value.
                    foreach (DataRow dr2 in dtRelaciones.Select("IDRel = '" + IDRel + "'"))
                    {
                        dfWhere.Add((string)(dr2["ColRel"]), FilterOperator.Equal, deleteItem[(string)(dr2["ColPrim"])]);
                    }

                    // Counts instead of fetching rows; a total above zero blocks the delete.
                    DataTable g = AdminData.GetData(strTabla, dfWhere, "Count (*) as Total");

                    if (Convert.ToInt32(g.Rows[0]["Total"]) > 0)
                    {
                        throw (new Exception( Global.ParseFormatString(AdminData.GetMessageText("Existen registros relacionados en la tabla | ."), strTabla)));
                    }
                }

                //se puede borrar hay relacion en cascada
                foreach (DataRow dr in dtRelaciones.Select("Borrar = 1"))
                {

                    Guid IDRel = (Guid)(dr["IDRel"]);
                    string strTabla = (string)(dr["Tabla"]);
                    Filter dfWhere = new Filter();

                    foreach (DataRow dr2 in dtRelaciones.Select("IDRel = '" + IDRel + "'"))
                    {
                        dfWhere.Add((string)(dr2["ColRel"]), FilterOperator.Equal, deleteItem[(string)(dr2["ColPrim"])]);
                    }
                    EntityInfo relatedEntity = AdminData.FindEntity(strTabla);
                    // Tables with no registered entity are skipped.
                    if (relatedEntity != null)
                    {
                        DeleteItemRel(relatedEntity, dfWhere, services);
                    }
                }
                dtRelaciones.Dispose();
            }
        }

        /// <summary>
        /// Deleting through Delete(DataTable, services) runs the related entity's delete process
        /// and its own cascade, so deletion recurses along the relations.
        /// </summary>
        private static void DeleteItemRel(EntityInfo entity, IFilter whereFilter, ServiceProvider services)
        {


            BusinessHelper dbCol = CreateBusinessObject(entity);

            DataTable dt = dbCol.Filter(whereFilter, string.Empty, string.Empty);

            if (dt.Rows.Count > 0)
            {
                dbCol.Delete(dt, services);
            }
        }
        #endregion

        #region "Metodos auxiliares"

        /// <summary>
        /// Looked up by the runtime type, so a derived class gets the processes registered for it.
        /// </summary>
        private Process GetProcess(EntityProcess entityProcess)
        {
            return ProcessServer.GetEntityProcess(GetType(), entityProcess);
        }

        private TableColumn[] PrimaryKeyColumns()
        {
            return AdminData.GetPrimaryKey(Entity);
        }

        protected object GetSessionData(object key)
        {
            return AdminData.GetSessionData(key);
        }

        protected void SetSessionData(object key, object value)
        {
            AdminData.SetSessionData(key, value);
        }
        #endregion

        #region "Common/Frecuently used methods"

        #region "Addnew"
        public Process GetAddnewProcess()
        {
            return GetProcess(EntityProcess.Addnew);
        }

        /// <summary>
        /// Empty by default; overrides can add tasks to the process passed in.
        /// </summary>
        protected internal virtual void RegisterAddnewTasks(Process addnewProcess)
        {
        }
        #endregion

        #region "Validate"
        public Process GetValidateProcess()
        {
            return GetProcess(EntityProcess.Validate);
        }

        protected internal virtual void RegisterValidateTasks(Process validateProcess)
        {
        }
        public void Validate(DataTable data)
        {

            if (data == null)
                return;

            Validate(data, new ServiceProvider());
        }

        /// <summary>
        /// Runs the validate process only on added and modified rows; unchanged and deleted rows
        /// are not validated, and nothing runs when the entity has no validate process.
        /// </summary>
        internal void Validate(DataTable data, ServiceProvider services)
        {
            Process prcValidate = GetValidateProcess();

            foreach (DataRow row in data.Rows)
            {
                if (row.RowState == DataRowState.Modified || row.RowState == DataRowState.Added)
                {
                    if (prcValidate != null)
                    {
                        prcValidate.Run(row, services);
                    }
                }
            }
        }
        #endregion

        #region "Update"
        public Process GetUpdateProcess()
        {
            return GetProcess(EntityProcess.Update);
        }

        protected internal virtual void RegisterUpdateTasks(Process updateProcess)
        {
        }

        /// <summary>
        /// Copies values by ordinal, which relies on newRow coming from a clone of oldRow's table,
        /// then accepts changes so the package row ends Unchanged.
        /// </summary>
        private void CopyNewRowValuesAndState(DataRow newRow, DataRow oldRow)
        {
            for (int i = 0; i < newRow.ItemArray.Length; i++)
            {
                oldRow[i] = newRow[i];
            }
            oldRow.AcceptChanges();
        }

        /// <summary>
        /// Chooses how to call the update process from its input type: once with the whole package,
        /// once per table, or once per row, with UpdateProcessDefaultParamType used when the input
        /// type is none of these. The process shows that it saved the data itself by setting
        /// Updated on the UpdateProcessContext registered for this call; otherwise the default save
        /// runs.
        /// </summary>
        public void Update(UpdatePackage package, ServiceProvider services)
        {
            if (package == null)
                return;


            Process updateProcess = GetUpdateProcess();
            Type updatePMParamType = ProcessServer.GetProcessInputType(updateProcess);

            UpdateProcessParamType updateParamType = UpdateProcessDefaultParamType;

            if (updatePMParamType == typeof(UpdatePackage))
            {
                updateParamType = UpdateProcessParamType.Package;
            }
            else if (updatePMParamType == typeof(DataTable))
            {
                updateParamType = UpdateProcessParamType.DataTable;
            }
            else if (updatePMParamType == typeof(DataRow))
            {
                updateParamType = UpdateProcessParamType.DataRow;
            }

            UpdateProcessContext parentContext;
            // Kept so that an outer caller's context can be registered again at the end, after
            // this call registers its own.
            services.TryGetValue<UpdateProcessContext>(out parentContext);

            UpdateProcessContext context = new UpdateProcessContext();
            services.RegisterService(context);

            if (updateParamType == UpdateProcessParamType.Package)
            {
                updateProcess.Run(package, services);
            }
            else
            {
                DataTable tmpTable;

                if (updateParamType == UpdateProcessParamType.DataTable)
                {
                    foreach (string entityName in EntityNames)
                    {
                        foreach (DataTable table in package[entityName])
                        {
                            updateProcess.Run(table, services);

                        }
                    }
                }
                else if (updateParamType == UpdateProcessParamType.DataRow)
                {
                    foreach (string entityName in EntityNames)
                    {
                        foreach (DataTable table in package[entityName])
                        {
                            foreach (DataRow row in table.Rows)
                            {
                                // Each row is run in a one-row clone of its table, so the process
                                // and the default save see only that row. Updated is reset per row
                                // so one row's flag does not skip the save of the next.
                                tmpTable = table.Clone();
                                tmpTable.ImportRow(row);
                                context.Updated = false;
                                updateProcess.Run(tmpTable.Rows[0], services);
                                if (!context.Updated)// if the context.Update was not called inside the process we are trying to update this row with this action as a default action.
                                {
                                    UpdateInternal(tmpTable);
                                }
                                // Writes the processed values back into the package row and marks
                                // it Unchanged.
                                CopyNewRowValuesAndState(tmpTable.Rows[0], row);
                            }
                        }
                        package.Remove(entityName);
                    }
                }
            }

            // In DataRow mode the entity's tables were already removed above, so this step only
            // acts on what remains. In the package and table modes it either drops the tables the
            // process reported as saved or saves them through UpdateInternal.
            if (context.Updated)// if the context.Update was called we have to remove this package content from the pending-to-update package data
            {
                foreach (string entityName in EntityNames) package.Remove(entityName);
            }
            else
            {
                UpdateInternal(package);
            }
            if (parentContext != null)
                services.RegisterService(parentContext);
        }

        public void Update(UpdatePackage package)
        {
            if (package == null)
                return;

            Update(package, new ServiceProvider());
        }

        /// <summary>
        /// Names the table after the entity so the package files it under a key found in
        /// EntityNames, then returns the same instance.
        /// </summary>
        public DataTable Update(DataTable source)
        {
            if (source == null)
                return null;

            source.TableName = Entity;

            UpdatePackage package = new UpdatePackage(source);
            Update(package);

            return source;
        }

        /// <summary>
        /// Default save for the package: every table under each entity name is written, and the
        /// name is removed so it is not saved again.
        /// </summary>
        private void UpdateInternal(UpdatePackage package)
        {
            foreach (string entityName in EntityNames)
            {
                foreach (DataTable table in package[entityName])
                {
                    UpdateInternal(table);
                }
                package.Remove(entityName);
            }

        }

        /// <summary>
        /// Override point for the row or table save; by default it writes under the entity name and
        /// raises alerts through UpdateTable.
        /// </summary>
        protected virtual void UpdateInternal(DataTable data)
        {
            UpdateTable(Entity, data);
        }

        [Obsolete]
        public virtual void Updated(DataTable data)
        {
        }

        public virtual BusinessHelper UpdateDelegatedOn
        {
            get { return null; }
        }

        /// <summary>
        /// Used when the update process input type is neither UpdatePackage, DataTable nor DataRow.
        /// </summary>
        protected virtual UpdateProcessParamType UpdateProcessDefaultParamType
        {
            get { return UpdateProcessParamType.DataRow; }
        }
        #endregion

        #region "Delete"
        public Process GetDeleteProcess()
        {
            return GetProcess(EntityProcess.Delete);
        }

        protected internal virtual void RegisterDeleteTasks(Process deleteProcess)
        {
        }

        /// <summary>
        /// Each row gets a fresh DeleteProcessContext, and when the delete process does not set
        /// Deleted, the row is removed together with its related records. When an alert exists for
        /// the table, a copy taken before any row is processed is marked deleted afterwards and
        /// handed to the alerts. An outer DeleteProcessContext found at entry is registered again
        /// at the end.
        /// </summary>
        public void Delete(DataTable data, ServiceProvider services)
        {
            if (data == null)
                return;

            DataTable deletedRows = null;
            bool hasAlert = AlertService.PreTestAlert(data.TableName);
            if (hasAlert)
            {
                deletedRows = data.Copy();
            }

            Process prcDelete = GetDeleteProcess();
            DeleteProcessContext basicContext;
            services.TryGetValue<DeleteProcessContext>(out basicContext);

            DeleteProcessContext context;
            foreach (DataRow row in data.Rows)
            {
                context = new DeleteProcessContext();
                services.RegisterService(context);
                if (prcDelete != null)
                {
                    prcDelete.Run(row, services);
                }
                if (!context.Deleted)
                {
                    Delete(row, services);
                }
            }

            if (hasAlert)
            {
                for (int i = 0; i < deletedRows.Rows.Count; i++)
                {
                    deletedRows.Rows[i].Delete();
                }
                AlertService.ExecuteAlertsForUpdatedRows(data.TableName, deletedRows);
            }

            if (basicContext != null)
            {
                services.RegisterService(basicContext);
            }
        }

        public void Delete(DataTable data)
        {
            Delete(data, new ServiceProvider());
        }

        /// <summary>
        /// Opens the transaction, then checks or removes dependents before the row itself, so a
        /// blocking relation throws before the row is deleted.
        /// </summary>
        protected void Delete(DataRow delRow, ServiceProvider services)
        {
            BeginTx();
            DeleteRelatedEntities(delRow, services);
            Delete(delRow);
        }

        protected virtual void Delete(DataRow source)
        {
            AdminData.DeleteData(Entity, source);
        }

        /// <summary>
        /// Static form that needs no business object: the row's table name serves as the entity
        /// name, and no delete process or alerts run.
        /// </summary>
        public static void DeleteRowCascade(DataRow delRow, ServiceProvider services)
        {
            AdminData.BeginTx();
            string tableName = delRow.Table.TableName;
            DeleteRelatedEntities(delRow, tableName, services);
            AdminData.DeleteData(tableName, delRow); 
        }
        #endregion

        #endregion

        // package contains are the pending-to-update tables or rows
        public static void UpdatePackage(UpdatePackage package)
        {
            if (package == null)
                return;

            // Saves every item straight to its table, bypassing the entity processes.
            foreach (UpdatePackageItem item in package)
            {
                UpdateTable(item.EntityName, item.Data);
            }
        }

        /// <summary>
        /// The table name is set because UpdateTable saves by it and raises alerts by it.
        /// </summary>
        public static void UpdateTable(string entityName, DataTable data)
        {
            if (data != null)
            {
                data.TableName = entityName;
                UpdateTable(data);
            }
        }

        public static void UpdateTable(DataTable data)
        {
            if (data != null)
            {
                // The alert copy is taken before SetData and has its audit columns filled, so the
                // alerts receive the rows as submitted.
                DataTable copyRows = CreateDataCopyForAlerts(data);
                AdminData.SetData(data, false);
                if (copyRows != null)
                {
                    AlertService.ExecuteAlertsForUpdatedRows(data.TableName, copyRows);
                }
            }
        }

        /// <summary>
        /// Returns null when no alert is defined for the table, which UpdateTable uses to skip the
        /// alert call.
        /// </summary>
        private static DataTable CreateDataCopyForAlerts(DataTable data)
        {
            DataTable copyRows = null;
            if (AlertService.PreTestAlert(data.TableName))
            {
                copyRows = data.Copy();
                AdminData.SetAuditColumns(copyRows);
            }
            return copyRows;
        }

        
    }
}
